using System;
using System.Collections.Generic;

namespace Ixnovia.Company.Datev.Rewe.Model.V1
{
    /// <summary>
    /// One booking line of a DATEV booking batch (Buchungsstapel).
    /// </summary>
    public class AccountingRecord
    {
        public decimal Amount { get; set; }

        /// <summary>"S" (Soll) or "H" (Haben).</summary>
        public string DebitCreditIdentifier { get; set; }

        public int AccountNo { get; set; }

        public int ContraAccountNo { get; set; }

        public string AccountingTransactionKey { get; set; }

        public DateTime Date { get; set; }

        public string DocumentField1 { get; set; }

        public string Text { get; set; }

        public string Cost1Field { get; set; }

        /// <summary>Written to the columns "Zusatzinformation - Art/Inhalt n".</summary>
        public List<AccountingRecordInfo> AdditionalInfos { get; set; } = new List<AccountingRecordInfo>();
    }
}
