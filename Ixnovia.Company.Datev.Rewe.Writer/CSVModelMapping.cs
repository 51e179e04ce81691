/*
 * Describes one CSV column across format versions. The column name and model property come from
 * the constructor, and FieldVersionInfos holds one position and value type per format version.
 */
using System.Collections.Generic;

namespace Ixnovia.Company.Datev.Rewe.Writer
{
    internal class CSVModelMapping : CSVFieldInfoAbstract
    {
        internal List<FieldVersionInfo> FieldVersionInfos { get; set; } = new List<FieldVersionInfo>();

        internal CSVModelMapping(string cSVFieldName, string modelPropertyName)
        {
            CSVFieldName = cSVFieldName;
            ModelPropertyName = modelPropertyName;
        }
    }

    internal class FieldVersionInfo
    {
        internal int HeaderPosition { get; set; }

        internal CSVFormatVersionNumber CSVFormatVersion { get; set; }

        internal DatevCSVFieldType CSVFieldType { get; set; }
    }
}
