/*
 * Holds the column description that both mapping kinds share. CSVFieldInfo is the flattened form
 * for one format version, and it adds the column's position and value type.
 */
namespace Ixnovia.Company.Datev.Rewe.Writer
{
    internal class CSVFieldInfo: CSVFieldInfoAbstract
    {
        internal int HeaderPosition { get; set; }

        internal DatevCSVFieldType CSVFieldType { get; set; }
    }

    internal abstract class CSVFieldInfoAbstract
    {
        internal string CSVFieldName { get; set; }
        internal bool IsNotSupported { get; set; }

        /// <summary>
        /// Property name as defined in the interface.
        /// </summary>
        internal string ModelPropertyName { get; set; }

        internal bool MustBeSupportedByMethod { get; set; }
    }
}
