Partial Friend Class PriretroReader

    ''' <summary>
    ''' VAT rates found for one invoice (GetVatTypes): one full and one reduced rate, NoVAT where
    ''' none was found.
    ''' </summary>
    Private Class InvoiceVATInfo
        Friend Property VATTypeFullVat As VATType = IsZaltevex.VATType.NoVAT
        Friend Property VATTypeReducedVat As VATType = IsZaltevex.VATType.NoVAT
    End Class

End Class
