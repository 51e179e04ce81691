using System;

namespace Ixnovia.Company.Datev.Rewe.Writer
{
    public class FileHeader
    {
        /// <summary>
        /// Defaults to v7_00 and selects which column positions the writer uses.
        /// </summary>
        public CSVFormatVersionNumber CSVFormatVersionNumber { get; set; } = CSVFormatVersionNumber.v7_00;

        public AccountingPurpose? AccountingPurpose { get; set; }

        public AccountingTransactionType? AccountingTransactionType { get; set; }

        public int AdvisorNumber { get; set; }

        public string ApplicationInformation { get; set; }

        public int ClientNumber { get; set; }

        public int? Comitted { get; set; }

        public string CurrencyCode { get; set; }

        public DataCategoryID? DataCategoryID { get; set; }

        public DateTime? DateFrom { get; set; }

        public DateTime? DateTo { get; set; }

        public string Description { get; set; }

        public string ExportedBy { get; set; }

        public DateTime? FiscalYearBegin { get; set; }

        public int? FormatVersion { get; set; }

        public int LedgerAccountsLength { get; set; }

        public string Origin { get; set; }
    }
}
