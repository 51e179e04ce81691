''' <summary>
''' Application exception holding just a caller-supplied message, with no inner exception or other
''' data.
''' </summary>
Friend Class SettlementReportReadException
    Inherits ApplicationException

    Friend Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub


End Class
