using System.ComponentModel;

namespace Ixnovia.Company.Datev.Rewe.Writer
{
    /// <summary>
    /// Version of the Datev csv format.
    /// </summary>
    public enum CSVFormatVersionNumber
    {
        [Description("510")]
        v5_10,
        [Description("700")]
        v7_00,
    }

    /// <summary>
    /// Datenkategorie: 16 = Debitoren/Kreditoren / 20 = Kontenbeschriftungen / 21 = Buchungsstapel
    /// </summary>
    public enum DataCategoryID
    {
        Businesspartners = 16, /*Debitorenkreditoren*/
        AccountsDescriptions = 20,  /*Kontenbeschriftungbe*/
        AccountingSequence = 21, /*Buchungsstapel*/
    }

    public enum AccountingTransactionType
    {
        RegularAccounting = 1,
        AnnualFinancialStatement = 2,
    }

    public enum AccountingPurpose
    {
        IndependentFromAccounting = 0,
        CommercialLaw = 50,
        TaxLaw = 30,
        IFRS = 64,
        Calculation = 40,
    }

    /// <summary>
    /// Selects the formatting branch in GetCSVValue. Only Text values are wrapped in quotes; the
    /// others are written bare.
    /// </summary>
    internal enum DatevCSVFieldType
    {
        Text = 0,
        HeaderDate = 1,
        Date = 2,
        BookingDate = 4,
        Number = 5,
        Decimal_2DPs = 6,
        Decimal_4DPs = 7,
        Decimal_6DPs = 8,
        Boolean = 9,
    }
}
