/*
 * Turns a list of booking lines into a DATEV booking batch file. WriteFile checks the header, then
 * passes the column mappings and the records to the base writer, which returns the number of lines
 * written. InitCSVModelMappings fills CSVModelMappings with 116 columns in DATEV order, numbered
 * from 1, and expands the two info blocks into Art/Inhalt pairs. Columns whose property name is
 * empty or AdditionalInfos are resolved by HandlePropertyByMethod, which writes an empty value or
 * picks an entry from the record's AdditionalInfos.
 */
using Ixnovia.Company.Datev.Rewe.Model.V1;
using Ixnovia.Company.Datev.Rewe.Writer.Properties;

using System;
using System.Collections.Generic;
using System.Linq;
using static Ixnovia.Company.Datev.Rewe.Writer.DatevCSVFieldType;

namespace Ixnovia.Company.Datev.Rewe.Writer
{
    /// <summary>
    /// Writes a DATEV booking batch (Buchungsstapel, data category 21) in format 510, format version 7.
    /// </summary>
    public class AccountingFileWriter : FileWriterAbstract
    {
        /// <summary>
        /// Every Map and MapInfos call registers its column under this one format version.
        /// </summary>
        private const CSVFormatVersionNumber FormatVersion = CSVFormatVersionNumber.v5_10;

        /// <summary>
        /// Must equal "Zusatzinformation" plus the " - Art " that MapInfos appends;
        /// HandlePropertyByMethod uses it to tell type columns from content columns, and if the two
        /// strings drifted apart every additional-info column would receive the content.
        /// </summary>
        private const string AdditionalInfoTypePrefix = "Zusatzinformation - Art ";

        /// <summary>
        /// Validates the header (with its date range) and writes the records.
        /// </summary>
        /// <returns>The number of booking lines written.</returns>
        public int WriteFile(string path, string fileName, FileHeader fileHeader, List<AccountingRecord> accountingRecords)
        {
            // The true argument makes the date range part of the check, so a period that runs into
            // the next fiscal year is rejected before any record is written.
            this.Validate(fileHeader, true);

            // Uses the mappings built by InitCSVModelMappings and passes the base writer's count
            // of booking lines through unchanged.
            return this.WriteFile(path, fileName, fileHeader, this.CSVModelMappings, accountingRecords);
        }

        /// <summary>
        /// Maps the columns of the booking batch in DATEV's order. Columns without a model property are written empty.
        /// </summary>
        protected override void InitCSVModelMappings()
        {
            // Running 1-based column number: Map pre-increments it, so the first column gets
            // position 1, and MapInfos moves it past the pairs it adds.
            int position = 0;

            void Map(string cSVFieldName, DatevCSVFieldType cSVFieldType, string modelPropertyName = null)
            {
                // A null property name marks the column as unsupported and stores an empty name,
                // the case HandlePropertyByMethod answers with an empty value.
                CSVModelMapping cSVModelMapping = new CSVModelMapping(cSVFieldName, modelPropertyName ?? "") { IsNotSupported = modelPropertyName == null };
                this.AddFieldVersionInfo(cSVModelMapping, FormatVersion, ++position, cSVFieldType);
                this.CSVModelMappings.Add(cSVModelMapping);
            }

            void MapInfos(string prefix, int count, string modelPropertyName)
            {
                // The block starts at the next free position; Beleginfo with count 8 starts at 21
                // and fills columns 21 to 36 as eight Art/Inhalt pairs.
                this.AddCSVInfoFieldMappings(position + 1, count, prefix + " - Art ", prefix + " - Inhalt ", modelPropertyName, FormatVersion);
                // Each pair takes two columns, so the counter moves by 2 * count; without this the
                // next Map call would reuse a position inside the block.
                position += 2 * count;
            }

            // Positions come only from call order, so inserting or moving a call shifts every
            // later column, e.g. Zusatzinformation - Art 1 sits at position 48, which the tests
            // check as index 47.
            Map("Umsatz (ohne Soll/Haben-Kz)", Decimal_2DPs, nameof(AccountingRecord.Amount));
            Map("Soll/Haben-Kennzeichen", Text, nameof(AccountingRecord.DebitCreditIdentifier));
            Map("WKZ Umsatz", Text);
            Map("Kurs", Decimal_6DPs);
            Map("Basis-Umsatz", Decimal_2DPs);
            Map("WKZ Basis-Umsatz", Text);
            Map("Konto", Number, nameof(AccountingRecord.AccountNo));
            Map("Gegenkonto (ohne BU-Schlüssel)", Number, nameof(AccountingRecord.ContraAccountNo));
            Map("BU-Schlüssel", Text, nameof(AccountingRecord.AccountingTransactionKey));
            Map("Belegdatum", BookingDate, nameof(AccountingRecord.Date));
            Map("Belegfeld 1", Text, nameof(AccountingRecord.DocumentField1));
            Map("Belegfeld 2", Text);
            Map("Skonto", Decimal_2DPs);
            Map("Buchungstext", Text, nameof(AccountingRecord.Text));
            Map("Postensperre", Number);
            Map("Diverse Adressnummer", Text);
            Map("Geschäftspartnerbank", Number);
            Map("Sachverhalt", Number);
            Map("Zinssperre", Number);
            Map("Beleglink", Text);
            // Beleginfo is not carried by the model: HandlePropertyByMethod writes it empty.
            MapInfos("Beleginfo", 8, "");
            Map("KOST1 - Kostenstelle", Text, nameof(AccountingRecord.Cost1Field));
            Map("KOST2 - Kostenstelle", Text);
            Map("Kost-Menge", Decimal_4DPs);
            Map("EU-Land u. UStID", Text);
            Map("EU-Steuersatz", Decimal_2DPs);
            Map("Abw. Versteuerungsart", Text);
            Map("Sachverhalt L+L", Number);
            Map("Funktionsergänzung L+L", Number);
            Map("BU 49 Hauptfunktionstyp", Number);
            Map("BU 49 Hauptfunktionsnummer", Number);
            Map("BU 49 Funktionsergänzung", Number);
            // Twenty pairs fill positions 48 to 87, all read from AdditionalInfos through
            // HandlePropertyByMethod.
            MapInfos("Zusatzinformation", 20, nameof(AccountingRecord.AdditionalInfos));
            Map("Stück", Number);
            Map("Gewicht", Decimal_2DPs);
            Map("Zahlweise", Number);
            Map("Forderungsart", Text);
            Map("Veranlagungsjahr", Number);
            Map("Zugeordnete Fälligkeit", Date);
            Map("Skontotyp", Number);
            Map("Auftragsnummer", Text);
            Map("Buchungstyp", Text);
            Map("USt-Schlüssel (Anzahlungen)", Number);
            Map("EU-Land (Anzahlungen)", Text);
            Map("Sachverhalt L+L (Anzahlungen)", Number);
            Map("EU-Steuersatz (Anzahlungen)", Decimal_2DPs);
            Map("Erlöskonto (Anzahlungen)", Number);
            Map("Herkunft-Kz", Text);
            Map("Buchungs GUID", Text);
            Map("KOST-Datum", Date);
            Map("SEPA-Mandatsreferenz", Text);
            Map("Skontosperre", Number);
            Map("Gesellschaftername", Text);
            Map("Beteiligtennummer", Number);
            Map("Identifikationsnummer", Text);
            Map("Zeichnernummer", Text);
            Map("Postensperre bis", Date);
            Map("Bezeichnung SoBil-Sachverhalt", Text);
            Map("Kennzeichen SoBil-Buchung", Number);
            Map("Festschreibung", Number);
            Map("Leistungsdatum", Date);
            // Column 116, the last one the tests expect.
            Map("Datum Zuord. Steuerperiode", Date);
        }

        private protected override string HandlePropertyByMethod(CSVFieldInfo cSVFieldInfo, object propertyToHandle)
        {
            // Columns are dispatched by their model property name; only the empty name and
            // AdditionalInfos are handled here.
            switch (cSVFieldInfo.ModelPropertyName)
            {
                case "":
                    // Unmapped columns and the Beleginfo pairs yield the empty value for their
                    // field type, which the tests see as an empty quoted text.
                    return this.GetCSVValue(null, cSVFieldInfo.CSVFieldType);
                case nameof(AccountingRecord.AdditionalInfos):
                    // The column name decides which half of each info is wanted:
                    // "Zusatzinformation - Art 3" takes Type, "Zusatzinformation - Inhalt 3" takes
                    // Content.
                    bool isType = cSVFieldInfo.CSVFieldName.StartsWith(AdditionalInfoTypePrefix);
                    List<string> values = ((AccountingRecord)propertyToHandle).AdditionalInfos.Select(i => isType ? i.Type : i.Content).ToList();
                    // GetListItemCSVValue picks this column's entry from the list; a record with
                    // no infos, like the credit line in the tests, gets empty quoted values.
                    return this.GetListItemCSVValue(values, cSVFieldInfo);
                default:
                    // Any other property name routed here has no handler and fails the write.
                    throw new ApplicationException(Resources.errMissingPropertyHandlingMethod);
            }
        }
    }
}
