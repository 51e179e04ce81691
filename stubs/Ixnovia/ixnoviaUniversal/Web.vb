' Kleiner funktionierender Ersatz für den Teil "Web" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' steht für den Lizenz- und Abrechnungsserver des Herstellers. Er verweigert jede Anmeldung und jede neue Mandanten-ID;
' Abrechnungen gelten als unbezahlt (Ausnahme).
Namespace ixnoviaUniversal.Web
    Public Class WebServices
        Private Const REFUSED As String = "Der ixnovia-Lizenzserver verweigert die Anfrage (Ersatz ohne Lizenzserver)."
        Private Const UNPAID As String = "Abrechnung abgelehnt: Lizenz nicht bezahlt (Ersatz ohne Abrechnungsserver)."

        Public Structure AuthentificateCustomerResult
            Public ServerDateTime As Date
            Public CurrentProductVersion As String
            Public CurrentProductVersionDate As Date
            Public UpdateIsPossible As Boolean
            Public UpdateIsNecessary As Boolean
            Public UpdateIsImpossible As Boolean
            Public LastSupportedProductVersion As String
            Public LastSupportedProductVersionDate As Date
            Public ValidToVersion As String
            Public UnKnown As Boolean
            Public ValidToDate As Date
            Public ValidToDateExceeded As Boolean
            Public ValidToVersionExceeded As Boolean
        End Structure

        Public Sub New(CustomerNo As Integer, SerialNo As String, ProgramVersion As String, User As String, Password As String,
                       Proxy As System.Net.WebProxy, Timeout As Integer)
        End Sub

        Public Function AuthentificateCustomer() As AuthentificateCustomerResult
            Throw New System.Net.WebException(REFUSED)
        End Function

        Public Function GetNewMandateID() As Integer
            Throw New System.Net.WebException(REFUSED)
        End Function

        Public Function GetBillingInfo(Year As Integer, Month As Integer, MandateID As Integer, DataObjectID As Integer) As List(Of BillingInfo)
            Throw New System.Net.WebException(UNPAID)
        End Function

        Public Sub WriteBillingInfo(Infos As List(Of BillingInfo))
            Throw New System.Net.WebException(UNPAID)
        End Sub
    End Class

    Public Class BillingInfo
        ''' <param name="Reserved">wird immer mit 0 übergeben.</param>
        Public Sub New(MandateID As Integer, DataObjectID As Integer, Year As Integer, Month As Integer, BookingDate As Date, Reserved As Integer, BillingBookings As Integer)
            Me.MandateID = MandateID
            Me.BookingDate = BookingDate
            Me.BillingBookings = BillingBookings
        End Sub

        Public ReadOnly Property MandateID As Integer
        Public ReadOnly Property BookingDate As Date
        Public ReadOnly Property BillingBookings As Integer
    End Class
End Namespace
