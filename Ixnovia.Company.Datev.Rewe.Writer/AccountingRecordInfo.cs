namespace Ixnovia.Company.Datev.Rewe.Model.V1
{
    /// <summary>
    /// An additional info (Zusatzinformation) of a booking line: its type (Art) and content (Inhalt).
    /// </summary>
    public class AccountingRecordInfo
    {
        public string Type { get; set; }

        public string Content { get; set; }
    }
}
