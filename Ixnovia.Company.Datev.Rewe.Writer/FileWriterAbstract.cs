using Ixnovia.Company.Datev.Rewe.Writer.Properties;

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.IO;

namespace Ixnovia.Company.Datev.Rewe.Writer
{
    public abstract class FileWriterAbstract
    {
        private const string DatevCSVPrefix = "EXTF";

        /// <summary>
        /// Called from the base constructor to fill CSVModelMappings, for example with
        /// AddFieldVersionInfo and AddCSVInfoFieldMappings. It runs before the derived
        /// constructor's body, so it can rely only on the derived class's field initializers.
        /// </summary>
        protected abstract void InitCSVModelMappings();

        /// <summary>
        /// Its initializer runs before the base constructor body, so the list already exists when
        /// InitCSVModelMappings adds to it.
        /// </summary>
        private protected List<CSVModelMapping> CSVModelMappings { get; set; } = new List<CSVModelMapping>();

        protected FileWriterAbstract()
        {
            this.InitCSVModelMappings();
        }

        /// <summary>
        /// Flattens the mappings into one CSVFieldInfo per column for the given format version,
        /// sorted by HeaderPosition and checked for gaps. Mappings with no entry for that version
        /// are left out, so one mapping list can serve several versions.
        /// </summary>
        private List<CSVFieldInfo> GetCSVFieldInfos(List<CSVModelMapping> cSVModelMappings, CSVFormatVersionNumber cSVFormatVersionNumber)
        {
            List<CSVFieldInfo> cSVFieldInfos = new List<CSVFieldInfo>();

            foreach (CSVModelMapping cSVModelMapping in 
                cSVModelMappings.Where(c => c.FieldVersionInfos.Any(v => v.CSVFormatVersion == cSVFormatVersionNumber)).ToList())
            {
                // If a mapping holds several entries for the same version, only the first one
                // added is used.
                FieldVersionInfo fieldVersionInfo = cSVModelMapping.FieldVersionInfos.Where(f => f.CSVFormatVersion == cSVFormatVersionNumber).First();

                CSVFieldInfo cSVFieldInfo = new CSVFieldInfo
                {
                    CSVFieldName = cSVModelMapping.CSVFieldName,
                    ModelPropertyName = cSVModelMapping.ModelPropertyName,
                    HeaderPosition = fieldVersionInfo.HeaderPosition,
                    CSVFieldType = fieldVersionInfo.CSVFieldType,
                    IsNotSupported = cSVModelMapping.IsNotSupported,
                    MustBeSupportedByMethod = cSVModelMapping.MustBeSupportedByMethod
                };

                cSVFieldInfos.Add(cSVFieldInfo);
            }

            cSVFieldInfos = cSVFieldInfos.OrderBy(h => h.HeaderPosition).ToList();

            // Throws before any line is built if the positions skip a number or repeat one.
            this.CheckCSVFieldInfosForCompleteness(cSVFieldInfos);

            return cSVFieldInfos;
        }

        /// <summary>
        /// Registers the column as Text, so its values end up quoted.
        /// </summary>
        internal void AddFieldVersionInfo(CSVModelMapping cSVModelMapping, CSVFormatVersionNumber cSVFormatVersion, int headerPosition)
        {
            this.AddFieldVersionInfo(cSVModelMapping, cSVFormatVersion, headerPosition, DatevCSVFieldType.Text);
        }

        /// <summary>
        /// No duplicate check is made here. A second entry for the same version is ignored by
        /// GetCSVFieldInfos, and two columns sharing a position make the completeness check throw.
        /// </summary>
        internal void AddFieldVersionInfo(CSVModelMapping cSVModelMapping, CSVFormatVersionNumber cSVFormatVersion, int headerPosition, DatevCSVFieldType cSVFieldType)
        {
            FieldVersionInfo fieldVersionInfo = new FieldVersionInfo
            {
                CSVFormatVersion = cSVFormatVersion,
                HeaderPosition = headerPosition,
                CSVFieldType = cSVFieldType
            };
            cSVModelMapping.FieldVersionInfos.Add(fieldVersionInfo);
        }

        /// <summary>
        /// Registers count pairs of columns, a type column and a content column, named by prefix
        /// plus a running number and placed from startPosition on. Example: startPosition 10 and
        /// count 2 give typePrefix1 at 10, contentPrefix1 at 11, typePrefix2 at 12 and
        /// contentPrefix2 at 13. All new columns share modelPropertyName and are marked
        /// MustBeSupportedByMethod, so HandlePropertyByMethod must produce their values.
        /// </summary>
        protected void AddCSVInfoFieldMappings(
            int startPosition, 
            int count, 
            string typePrefix, 
            string contentPrefix, 
            string modelPropertyName, 
            CSVFormatVersionNumber datevCSVFormatVersion)
        {
            // Starts one below startPosition because each column is preceded by an increment.
            int headerPosition = startPosition - 1;

            for (int i = 1; i <= count; i++)
            {
                headerPosition++;

                string InfoType = typePrefix + i.ToString();

                CSVModelMapping cSVModelMapping000u = null;

                // An existing mapping with the same column name is reused and keeps its model
                // property name. Calling this again for another format version therefore only adds
                // that version's positions.
                cSVModelMapping000u = CSVModelMappings.Cast<CSVModelMapping>().Where(m => m.CSVFieldName == InfoType).FirstOrDefault();

                if (cSVModelMapping000u == null)
                {
                    cSVModelMapping000u = new CSVModelMapping(InfoType, modelPropertyName);
                    cSVModelMapping000u.MustBeSupportedByMethod = true;
                    this.CSVModelMappings.Add(cSVModelMapping000u);
                }

                this.AddFieldVersionInfo(cSVModelMapping000u, datevCSVFormatVersion, headerPosition);

                headerPosition++;

                string InfoContent = contentPrefix + i.ToString();

                CSVModelMapping cSVModelMapping001u = null;

                cSVModelMapping001u = CSVModelMappings.Cast<CSVModelMapping>().Where(m => m.CSVFieldName == InfoContent).FirstOrDefault();

                if (cSVModelMapping001u == null)
                {
                    cSVModelMapping001u = new CSVModelMapping(InfoContent, modelPropertyName);
                    cSVModelMapping001u.MustBeSupportedByMethod = true;
                    this.CSVModelMappings.Add(cSVModelMapping001u);
                }

                this.AddFieldVersionInfo(cSVModelMapping001u, datevCSVFormatVersion, headerPosition);
            }
        }

        /// <summary>
        /// Concatenates the values of the header line 1 into a single string.
        /// </summary>
        /// <returns>Header line 1 with the values from the Model properties the calling object maps from.</returns>
        protected string GetHeaderLine1(FileHeader fileHeader)
        {
            string headerLine1 = "";
            bool forAccountingRecordFile = false;
            // Setting either date marks the header as an accounting-record header. This enables
            // the date range and the other fields that GetHeaderLine1Fields writes only for such
            // files.
            if (fileHeader.DateFrom != null || fileHeader.DateTo != null)
            {
                forAccountingRecordFile = true;
            }

            List<string> fieldValues = this.GetHeaderLine1Fields(fileHeader, forAccountingRecordFile);
            // Fields are joined with semicolons and no trailing separator. Quoting was already
            // applied to each field by GetCSVValue.
            for (int i = 0; i <= fieldValues.Count - 1; i++)
            {
                if (i > 0)
                {
                    headerLine1 += ";";
                }
                headerLine1 += fieldValues[i];
            }
            
            return headerLine1;
        }

        /// <summary>
        /// Gets a list with the fields of the header line 1 the calling object maps.
        /// </summary>
        /// <returns></returns>
        protected List<string> GetHeaderLine1Fields(FileHeader fileHeader, bool forAccountingRecordFile)
        {
            string formatName = "";
            // A null or unlisted category falls into the default branch and throws.
            switch (fileHeader.DataCategoryID)
            {
                case DataCategoryID.AccountsDescriptions:
                    {
                        formatName = "Kontenbeschriftungen";
                        break;
                    }
                case DataCategoryID.Businesspartners:
                    {
                        formatName = "Debitoren/Kreditoren";
                        break;
                    }
                case DataCategoryID.AccountingSequence:
                    {
                        formatName = "Buchungsstapel";
                        break;
                    }
                default:
                    {
                        throw new ApplicationException(
                            "Unhandled Mapping DataCategoryID " + fileHeader.DataCategoryID.ToString() + " to Datev-Formatname.");
                    }
            }

            // Each field's index in this list is its position in the header, so any new field must
            // be inserted at the right place. Example with v7_00 and AccountingSequence: the first
            // four fields join to "EXTF";700;21;"Buchungsstapel". Empty Text fields still give two
            // quote marks, while a null Number, HeaderDate or FormatVersion gives an empty field.
            // The enum casts write numeric values, for example AnnualFinancialStatement as 2 and
            // TaxLaw as 30. The creation timestamp uses local time.
            List<string> headerFields = new List<string>
            {
                // DatevCSVFormat  --> always EXTF
                this.GetCSVValue(FileWriterAbstract.DatevCSVPrefix, DatevCSVFieldType.Text),
                // Format version --> 510 (v5.10) / 700 (v7.00)
                this.GetEnumDescription(fileHeader.CSVFormatVersionNumber),
                // Datacategory
                System.Convert.ToInt32(fileHeader.DataCategoryID).ToString(),
                // Formatname
                this.GetCSVValue(formatName, DatevCSVFieldType.Text)
            };

            // FormatVersion
            headerFields.Add(fileHeader.FormatVersion.ToString());
            // CreatedAt --> Timestamp YYYYMMDDhhmmssfff
            headerFields.Add(DateTime.Now.ToString("yyyyMMddHHmmssfff"));
            // ImportedAt --> always empty
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Number));
            // Origin
            headerFields.Add(this.GetCSVValue(fileHeader.Origin, DatevCSVFieldType.Text));
            // Exported by
            headerFields.Add(this.GetCSVValue(fileHeader.ExportedBy, DatevCSVFieldType.Text));
            // ImportedBy --> always empty
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Text));
            // AdvisorNo
            headerFields.Add(this.GetCSVValue(fileHeader.AdvisorNumber, DatevCSVFieldType.Number));
            // ClientNo
            headerFields.Add(this.GetCSVValue(fileHeader.ClientNumber, DatevCSVFieldType.Number));
            // FiscalYearBegin --> Format YYYYMMDD
            headerFields.Add(this.GetCSVValue(fileHeader.FiscalYearBegin, DatevCSVFieldType.HeaderDate));
            // LedgerAccountsLength --> Length of the account numbers
            headerFields.Add(this.GetCSVValue(fileHeader.LedgerAccountsLength, DatevCSVFieldType.Number));
            // DateFrom --> Format YYYYMMDD
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? (DateTime?)fileHeader.DateFrom : null, DatevCSVFieldType.HeaderDate));
            // DateTo --> Format YYYYMMDD
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? (DateTime?)fileHeader.DateTo : null, DatevCSVFieldType.HeaderDate));
            // Description --> only for Journal-Transactions
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? fileHeader.Description : null, DatevCSVFieldType.Text));
            // always empty
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Text));
            // AccountTransactionType --> for Journal-Transactions 1 -> regular accounting / 2 --> annual financial statement
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? (int?)fileHeader.AccountingTransactionType : null, DatevCSVFieldType.Number));
            // AccountingPurpose --> only for Journal-Transactions
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? (int?)fileHeader.AccountingPurpose : null, DatevCSVFieldType.Number));
            // Committed --> only for Journal-Transactions
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? (int?)fileHeader.Comitted : null, DatevCSVFieldType.Number));
            // CurrencyCode --> only for Journal-Transactions
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? fileHeader.CurrencyCode : null, DatevCSVFieldType.Text));
            // unused fields --> always empty
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Number));
            // Together with the placeholder just above, these eight empty fields put
            // ApplicationInformation at position 31, the last field.
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Text));
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Number));
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Number));
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Text));
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Number));
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Number));
            headerFields.Add(this.GetCSVValue(null, DatevCSVFieldType.Text));
            // ApplicationInformation --> only for Journal-Transactions
            headerFields.Add(this.GetCSVValue(forAccountingRecordFile ? fileHeader.ApplicationInformation : null, DatevCSVFieldType.Text));

            return headerFields;
        }

        /// <summary>
        /// Returns the second line of the datev csv file as a semicolon seperated string.
        /// </summary>
        /// <param name="cSVFieldInfos">List of fieldnames.</param>
        /// <returns>A string with the concatenated fieldnames seperated by semicolons.</returns>
        private protected string GetHeaderLine2(List<CSVFieldInfo> cSVFieldInfos)
        {
            // Column names are joined as they are, without quoting, in the same order as the data
            // lines.
            StringBuilder stringBuilder = new StringBuilder();
            for (int i = 0; i <= cSVFieldInfos.Count - 1; i++)
            {
                CSVFieldInfo cSVFieldInfo = cSVFieldInfos[i];
                if (i > 0 && i < cSVFieldInfos.Count)
                {
                    stringBuilder.Append(";");
                }
                stringBuilder.Append(cSVFieldInfo.CSVFieldName);
            }

            return stringBuilder.ToString();
        }

        /// <summary>
        /// Builds one semicolon-separated line per item, with one value per field in the given
        /// order. Each value comes from one of three sources, checked in this order: an unsupported
        /// field with a blank property name, a field handled by HandlePropertyByMethod, or a public
        /// property read by reflection.
        /// </summary>
        internal List<string> GetCSVLines<T>(List<CSVFieldInfo> cSVFieldInfos, List<T> itemsToWrite)
        {
            List<string> transactionCSVLines = new List<string>();

            foreach (T itemToWrite in itemsToWrite)
            {
                StringBuilder stringBuilder = new StringBuilder();

                for (int k = 0; k <= cSVFieldInfos.Count - 1; k++)
                {
                    CSVFieldInfo cSVFieldInfo = cSVFieldInfos[k];

                    bool fieldValueSet = false;
                    string valueString = "";

                    // An unsupported field with no property name becomes an empty value of its
                    // type, such as two quote marks for Text. Wherever ModelPropertyName is
                    // trimmed, it must not be null.
                    if (cSVFieldInfo.IsNotSupported && cSVFieldInfo.ModelPropertyName.Trim().Length == 0)
                    {
                        valueString = this.GetCSVValue(null, cSVFieldInfo.CSVFieldType);
                        fieldValueSet = true;
                    }

                    // This check comes after the unsupported case, so a method-handled field
                    // always goes to HandlePropertyByMethod and replaces any empty value set
                    // above. The default implementation throws.
                    if (cSVFieldInfo.MustBeSupportedByMethod)
                    {
                        valueString = this.HandlePropertyByMethod(cSVFieldInfo, itemToWrite);
                        fieldValueSet = true;
                    }

                    if (!fieldValueSet)
                    {
                        // A field that is neither unsupported nor method-handled needs a property
                        // name; otherwise the export stops and the error names the column.
                        if (cSVFieldInfo.ModelPropertyName.Trim().Length == 0)
                        {
                            throw new ApplicationException(
                                String.Format(Datev.Rewe.Writer.Properties.Resources.errModelProperytNotMapped, cSVFieldInfo.CSVFieldName));
                        }

                        var propertyValue = GetPropertyValue(itemToWrite, cSVFieldInfo.ModelPropertyName);

                        // A property mapped to an unsupported column must stay null. Any value in
                        // it aborts the export instead of being dropped.
                        if (cSVFieldInfo.IsNotSupported && propertyValue != null)
                        {
                            throw new ApplicationException(
                                String.Format(Datev.Rewe.Writer.Properties.Resources.errNotSupportedPropertyIsNotNull, cSVFieldInfo.ModelPropertyName));
                        }

                        valueString = GetCSVValue(propertyValue, cSVFieldInfo.CSVFieldType);
                        fieldValueSet = true;
                    }

                    if (!fieldValueSet)
                    {
                        throw new
                            ApplicationException(String.Format(Datev.Rewe.Writer.Properties.Resources.errUnhandledCSVFieldInfo, cSVFieldInfo.CSVFieldName));
                    }

                    // A separator goes before every field except the first, so lines have no
                    // trailing semicolon.
                    if (k > 0 && k < cSVFieldInfos.Count)
                    {
                        stringBuilder.Append(";");
                    }

                    stringBuilder.Append(valueString);
                }

                transactionCSVLines.Add(stringBuilder.ToString());
            }

            return transactionCSVLines;
        }

        /// <summary>
        /// You only need to override this method, if the column type is mapped to a model property of which
        /// the name cannot be derived from the CSVFieldInfo itself.
        /// </summary>
        /// <param name="cSVFieldInfo">The cSVFieldInfo, the model property name cannot be derived from.</param>
        /// <param name="propertyToHandle">The model object itself.</param>
        /// <returns>The value of the model object property corresponding to the column type.</returns>
        private protected virtual string HandlePropertyByMethod(CSVFieldInfo cSVFieldInfo, object propertyToHandle)
        {
            // Reached when a field has MustBeSupportedByMethod but the derived class does not
            // override this method. An override receives the whole item and must return the
            // finished field text, because GetCSVLines appends the return value unchanged.
            // GetListItemCSVValue can help build it.
            throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errMethodMustBeOverriden);
        }

        /// <summary>
        /// Picks the list element for a numbered column: the last number in the column name, minus
        /// one, is the index. Example: a column named Type3 reads list[2]. If the list has only two
        /// elements, an empty value of the field's type is written instead. A name without digits,
        /// or whose last number is 0, throws.
        /// </summary>
        private protected string GetListItemCSVValue<T>(List<T> list, CSVFieldInfo cSVFieldInfo)
        {
            string value = "";

            int? endingNumber = this.GetEndingNumber(cSVFieldInfo.CSVFieldName);
            if (endingNumber == null || endingNumber <= 0)
            {
                throw new ApplicationException(String.Format(Datev.Rewe.Writer.Properties.Resources.errFieldInfoNoCouldNotBeExtracted, cSVFieldInfo.CSVFieldName));
            }

            int index = Convert.ToInt32(endingNumber) - 1;

            if (list.Count - 1 >= index)
            {
                value = GetCSVValue(list[index], cSVFieldInfo.CSVFieldType);
            }
            else
            {
                value = GetCSVValue(null, cSVFieldInfo.CSVFieldType);
            }

            return value;
        }

        /// <summary>
        /// Checks the file name and the items, builds every line in memory, and only then creates
        /// or overwrites the file. A mapping or formatting error therefore creates no file and
        /// leaves any existing one untouched. The mappings passed in decide the columns, and the
        /// header's format version selects their positions. Returns the number of data lines, not
        /// counting the two header lines.
        /// </summary>
        internal int WriteFile<T>(string path, string fileName, FileHeader fileHeader, List<CSVModelMapping> cSVModelMappings, List<T> itemsToWrite)
        {
            int writtenBytes = -1;

            // Only the file name is checked, not the path, and the comparison is case-sensitive.
            if (!fileName.StartsWith(FileWriterAbstract.DatevCSVPrefix))
            {
                throw new ArgumentException(String.Format(Datev.Rewe.Writer.Properties.Resources.errInvalidFileNamePrefix, FileWriterAbstract.DatevCSVPrefix));
            }

            if (itemsToWrite == null || itemsToWrite.Count == 0)
            {
                throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errNoAccountingRecords);
            }

            string headerLine1 = this.GetHeaderLine1(fileHeader);

            List<CSVFieldInfo> cSVFieldInfos = this.GetCSVFieldInfos(cSVModelMappings, fileHeader.CSVFormatVersionNumber);

            string headerLine2 = this.GetHeaderLine2(cSVFieldInfos);

            List<string> csvLines = this.GetCSVLines(cSVFieldInfos, itemsToWrite);

            string fullName = path + "\\" + fileName;

            // Code page 1252 is not built into .NET Core and later. Registering this provider
            // makes Encoding.GetEncoding(1252) available.
            Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);

            // Opened with append set to false, so an existing file of that name is replaced.
            // Characters the code page lacks are written as replacement characters.
            using (StreamWriter writer = new StreamWriter(fullName, false, Encoding.GetEncoding(1252)))
            {
                writer.WriteLine(headerLine1);

                writer.WriteLine(headerLine2);

                foreach (var csvLine in csvLines)
                {
                    writer.WriteLine(csvLine);
                }
                writtenBytes = csvLines.Count;
            }

            return writtenBytes;
        }

        /// <summary>
        /// Turns one value into its field text according to the field type. A null value gives an
        /// empty string for every type, and Text then wraps it in quotes. Number, decimal, date and
        /// boolean values go through Convert, so a value that cannot be converted throws.
        /// </summary>
        internal string GetCSVValue(object value, DatevCSVFieldType datevCSVFieldType)
        {
            string valueString = "";

            if (value != null)
            {
                decimal decimalValue;
                DateTime dateTimeValue;

                switch (datevCSVFieldType)
                {
                    case DatevCSVFieldType.Text:
                        {
                            valueString = value.ToString().Trim();
                            break;
                        }
                    case DatevCSVFieldType.Number:
                        {
                            // Convert.ToInt32 accepts enums and rounds fractional values to the
                            // nearest whole number, with halves going to even. For example, 2.5
                            // gives 2 and 3.5 gives 4.
                            valueString = Convert.ToInt32(value).ToString().Trim();
                            break;
                        }
                    case DatevCSVFieldType.Decimal_2DPs:
                        {
                            // The decimal separator follows the current culture, and the value is
                            // rounded to the given number of places. For example, 12.5 gives 12,50
                            // under a German culture and 12.50 under an English one.
                            decimalValue = Convert.ToDecimal(value);
                            valueString = decimalValue.ToString("0.00");
                            break;
                        }
                    case DatevCSVFieldType.Decimal_4DPs:
                        {
                            decimalValue = Convert.ToDecimal(value);
                            valueString = decimalValue.ToString("0.0000");
                            break;
                        }
                    case DatevCSVFieldType.Decimal_6DPs:
                        {
                            decimalValue = Convert.ToDecimal(value);
                            valueString = decimalValue.ToString("0.000000");
                            break;
                        }
                    case DatevCSVFieldType.Date:
                        {
                            dateTimeValue = Convert.ToDateTime(value);
                            // Date format for Datev 
                            valueString = dateTimeValue.ToString("ddMMyyyy");
                            break;
                        }
                    case DatevCSVFieldType.HeaderDate:
                        {
                            dateTimeValue = Convert.ToDateTime(value);
                            valueString = dateTimeValue.ToString("yyyyMMdd");
                            break;
                        }
                    case DatevCSVFieldType.BookingDate:
                        {
                            // Booking dates keep only day and month, so the 5th of March gives
                            // 0503. Date writes the same digits followed by the four-digit year,
                            // and HeaderDate puts the year first.
                            dateTimeValue = Convert.ToDateTime(value);
                            valueString = dateTimeValue.ToString("ddMM");
                            break;
                        }
                    case DatevCSVFieldType.Boolean:
                        {
                            bool boolValue = Convert.ToBoolean(value);
                            valueString = "0";
                            if (boolValue)
                            {
                                valueString = "1";
                            }
                            break;
                        }
                }
            }

            // Text is always quoted, even when empty, and inner quotes are doubled, so a"b becomes
            // "a""b". Other types stay unquoted.
            if (datevCSVFieldType == DatevCSVFieldType.Text)
            {
                valueString = "\"" + valueString.Replace("\"", "\"\"") + "\"";
            }

            return valueString;
        }

        /// <summary>
        /// Reads a public property by name through reflection. The item's runtime type is searched,
        /// so properties of derived item types are found. A name the type lacks throws
        /// ArgumentException naming the property.
        /// </summary>
        internal static object GetPropertyValue(object @object, string propertyName)
        {
            object propertyValue = null;

            var property = @object.GetType().GetProperty(propertyName);

            if (property != null)
            {
                propertyValue = property.GetValue(@object);
            }
            else
            {
                throw new ArgumentException("Property " + propertyName + " does not exist!");
            }

            return propertyValue;
        }

        internal string GetEnumDescription(Enum value)
        {
            string description = "";

            DescriptionAttribute[] attributes = (DescriptionAttribute[])value.GetType().GetField(value.ToString()).GetCustomAttributes(typeof(DescriptionAttribute), false);
            if (attributes != null && attributes.Length != 0)
            {
                description = attributes[0].Description;
            }

            return description;
        }
        /// <summary>
        /// Searching right to left finds the last run of digits wherever it sits, so Type12 gives
        /// 12 and A1B gives 1. A name with no digits gives null, and a run too long for an int
        /// throws.
        /// </summary>
        internal int? GetEndingNumber(string value)
        {
            int? retVal = null;
            Regex rx = new Regex(@"[0-9]+", RegexOptions.RightToLeft);
            Match match = rx.Match(value);
            if (match.Success)
            {
                retVal = Convert.ToInt32(match.Value);
            }

            return retVal;
        }

        /// <summary>
        /// Rejects a zero advisor or client number. With validateDateRange, the transaction type,
        /// Comitted and both dates must be set, and the range must run forward within one calendar
        /// year. AccountingPurpose is not checked.
        /// </summary>
        private protected virtual void Validate(FileHeader fileHeader, bool validateDateRange)
        {
            if (fileHeader.AdvisorNumber == 0)
            {
                throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errAdvisorNoMissing);
            }

            if (fileHeader.ClientNumber == 0)
            {
                throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errClientNoMissing);
            }

            if (validateDateRange)
            {
                if (fileHeader.AccountingTransactionType == null)
                {
                    throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errAccountingTransactionTypeMissing);
                }

                if (fileHeader.Comitted == null)
                {
                    throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errCommittedMissing);
                }

                if (fileHeader.DateFrom == null)
                {
                    throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errDateFromMissing);
                }

                if (fileHeader.DateTo == null)
                {
                    throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errDateToMissing);
                }

                if (fileHeader.DateFrom > fileHeader.DateTo)
                {
                    throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errDateFromBehindDateTo);
                }

                // Convert.ToDateTime unwraps the nullable dates, which are known to be set at this
                // point. A range from December to January of the next year is rejected here.
                if (Convert.ToDateTime(fileHeader.DateFrom).Year != Convert.ToDateTime(fileHeader.DateTo).Year)
                {
                    throw new ArgumentException(Datev.Rewe.Writer.Properties.Resources.errDateFromAndDateToNotInTheSameYear);
                }
            }
        }

        /// <summary>
        /// Requires each HeaderPosition to be exactly one above the previous one, so both gaps and
        /// duplicates throw, naming the position just before the break. Example: positions 1, 2, 4
        /// throw at 2. The first position itself is not checked, and lists with zero or one entry
        /// pass.
        /// </summary>
        private void CheckCSVFieldInfosForCompleteness(List<CSVFieldInfo> cSVFieldInfos)
        {
            for (int i = 0; i <= cSVFieldInfos.Count - 2; i++)
            {
                var positionA = cSVFieldInfos[i].HeaderPosition;
                var positionB = cSVFieldInfos[i + 1].HeaderPosition;
                if (((positionA) + 1) != positionB)
                {
                    throw new ApplicationException(String.Format(Datev.Rewe.Writer.Properties.Resources.errCSVFieldInfosIncomplete, positionA.ToString()));
                }
            }
        }
    }
}
