/*
 * Checks the booking batch writer end to end. Each test instance writes into its own temporary
 * folder under a German culture, and Dispose removes that folder with its contents. One test
 * writes two booking lines, reads the file back as Windows-1252 and checks the header line, the
 * 116 column names and selected values of both records by splitting on semicolons. The other tests
 * pass an invalid header or a file name without the EXTF prefix and expect an ArgumentException
 * with a given message.
 */
using Ixnovia.Company.Datev.Rewe.Model.V1;
using Ixnovia.Company.Datev.Rewe.Writer;

using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using Xunit;

namespace Writer.Tests
{
    public class AccountingFileWriterTests : IDisposable
    {
        /// <summary>
        /// A fresh GUID per test instance keeps tests from sharing files.
        /// </summary>
        private readonly string folder = Path.Combine(Path.GetTempPath(), "WriterTests_" + Guid.NewGuid().ToString("N"));

        public AccountingFileWriterTests()
        {
            // The expected amounts "116,62" and "50,00" need a comma as decimal separator, which
            // de-DE supplies.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
            Directory.CreateDirectory(folder);
        }

        /// <summary>
        /// Recursive delete removes the written CSV file along with the folder.
        /// </summary>
        public void Dispose() => Directory.Delete(folder, true);

        /// <summary>
        /// A valid header whose period covers a single day inside the fiscal year that begins at
        /// FiscalYearBegin; the tests change single fields to make it invalid.
        /// </summary>
        private static FileHeader Header() => new FileHeader
        {
            CSVFormatVersionNumber = CSVFormatVersionNumber.v5_10,
            DataCategoryID = DataCategoryID.AccountingSequence,
            FormatVersion = 7,
            Origin = "DK",
            AdvisorNumber = 1001,
            ClientNumber = 12345,
            FiscalYearBegin = new DateTime(2024, 1, 1),
            ExportedBy = "Test",
            Comitted = 0,
            LedgerAccountsLength = 4,
            DateFrom = new DateTime(2024, 3, 5),
            DateTo = new DateTime(2024, 3, 5),
            Description = "Zahlungsavis 4711",
            AccountingTransactionType = AccountingTransactionType.RegularAccounting,
            AccountingPurpose = AccountingPurpose.IndependentFromAccounting,
        };

        private static List<AccountingRecord> Records()
        {
            // Debit line with a transaction key, a cost centre and one additional info, so those
            // columns carry values.
            AccountingRecord debit = new AccountingRecord
            {
                Amount = 116.62m, DebitCreditIdentifier = "S", AccountNo = 70001, ContraAccountNo = 1200,
                AccountingTransactionKey = "9", DocumentField1 = "RE4711", Cost1Field = "KST1",
                Date = new DateTime(2024, 3, 5), Text = "Zahlung Rechnung 4711",
            };
            debit.AdditionalInfos.Add(new AccountingRecordInfo { Type = "Herkunft", Content = "Avis 4711" });
            // Credit line without a transaction key or infos and with quotes in its text, to check
            // empty quoted values and quote doubling.
            AccountingRecord credit = new AccountingRecord
            {
                Amount = 50m, DebitCreditIdentifier = "H", AccountNo = 70002, ContraAccountNo = 1200,
                DocumentField1 = "GS0815", Date = new DateTime(2024, 3, 5), Text = "Gutschrift \"Muster\" 0815",
            };
            return new List<AccountingRecord> { debit, credit };
        }

        [Fact]
        public void WritesBookingBatchAndReadsItBack()
        {
            // The return value counts booking lines only, not the header or column-name lines.
            int written = new AccountingFileWriter().WriteFile(folder, "EXTF_Buchungen.csv", Header(), Records());

            Assert.Equal(2, written);
            string[] lines = File.ReadAllLines(Path.Combine(folder, "EXTF_Buchungen.csv"), Encoding.GetEncoding(1252));
            // One header line, one column-name line, then one line per record.
            Assert.Equal(4, lines.Length);

            string[] header = lines[0].Split(';');
            // Format 510, data category 21 and format version 7 lead the header line.
            Assert.StartsWith("\"EXTF\";510;21;\"Buchungsstapel\";7;", lines[0]);
            // Header fields 10 to 16: advisor, client, fiscal year begin as yyyyMMdd, ledger
            // account length, date from, date to and the quoted description.
            Assert.Equal(new[] { "1001", "12345", "20240101", "4", "20240305", "20240305", "\"Zahlungsavis 4711\"" }, header.Skip(10).Take(7));

            // Splitting on semicolons works only because no value here contains one.
            string[] columns = lines[1].Split(';');
            Assert.Equal(116, columns.Length);
            Assert.Equal("Umsatz (ohne Soll/Haben-Kz)", columns[0]);
            Assert.Equal("Datum Zuord. Steuerperiode", columns[115]);
            int art1 = Array.IndexOf(columns, "Zusatzinformation - Art 1");
            int inhalt1 = Array.IndexOf(columns, "Zusatzinformation - Inhalt 1");
            // Twenty leading columns, the 16 Beleginfo columns and 11 more put Zusatzinformation -
            // Art 1 at index 47.
            Assert.Equal(new[] { 47, 48 }, new[] { art1, inhalt1 });

            string[] debit = lines[2].Split(';');
            string[] credit = lines[3].Split(';');
            Assert.Equal(columns.Length, debit.Length);
            Assert.Equal(columns.Length, credit.Length);
            Assert.Equal(new[] { "116,62", "\"S\"" }, debit.Take(2));
            // The booking date is written as day and month only, "0503" for the record date.
            Assert.Equal(new[] { "70001", "1200", "\"9\"", "0503", "\"RE4711\"" }, debit.Skip(6).Take(5));
            Assert.Equal("\"Zahlung Rechnung 4711\"", debit[13]);
            Assert.Equal("\"KST1\"", debit[Array.IndexOf(columns, "KOST1 - Kostenstelle")]);
            Assert.Equal(new[] { "\"Herkunft\"", "\"Avis 4711\"" }, new[] { debit[art1], debit[inhalt1] });
            Assert.Equal(new[] { "50,00", "\"H\"" }, credit.Take(2));
            // A null transaction key comes out as an empty quoted text.
            Assert.Equal("\"\"", credit[8]);
            // Embedded quotes are doubled inside the quoted field.
            Assert.Equal("\"Gutschrift \"\"Muster\"\" 0815\"", credit[13]);
            // With no infos, the first info pair is written as empty quoted values.
            Assert.Equal(new[] { "\"\"", "\"\"" }, new[] { credit[art1], credit[inhalt1] });
        }

        [Theory]
        [InlineData(0, 2024, "Advisor number must be set in the file header class.")]
        [InlineData(1001, 2025, "Datev does not support a period which spans multiple fiscal years.")]
        public void RejectsInvalidHeader(int advisorNumber, int yearTo, string message)
        {
            FileHeader header = Header();
            header.AdvisorNumber = advisorNumber;
            // Both cases move the period end to the last day of a year; with 2024 only the advisor
            // number is wrong, with 2025 the period crosses into the next fiscal year.
            header.DateTo = new DateTime(yearTo, 12, 31);

            ArgumentException e = Assert.Throws<ArgumentException>(() => new AccountingFileWriter().WriteFile(folder, "EXTF_Buchungen.csv", header, Records()));
            Assert.Equal(message, e.Message);
        }

        [Fact]
        public void RejectsFileNameWithoutExtfPrefix()
        {
            ArgumentException e = Assert.Throws<ArgumentException>(() => new AccountingFileWriter().WriteFile(folder, "Buchungen.csv", Header(), Records()));
            Assert.Equal("Invalid filename. The prefix for a datev csv file must be EXTF.", e.Message);
            // The name check must fail before any file is created.
            Assert.Empty(Directory.GetFiles(folder));
        }
    }
}
