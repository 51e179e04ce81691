' Kleiner funktionierender Ersatz für den Teil "DateTime" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' Datumsliterale für DataView.RowFilter.
Imports System.Globalization

Namespace ixnoviaUniversal
    Public Module DateTime
        ''' <summary>Liefert z. B. #01/31/2023# (invariant); WithTime = True hängt die Uhrzeit an.</summary>
        Public Function SqlDate(Value As Date, WithTime As Boolean) As String
            Return "#" & Value.ToString(If(WithTime, "MM/dd/yyyy HH:mm:ss", "MM/dd/yyyy"), CultureInfo.InvariantCulture) & "#"
        End Function
    End Module
End Namespace
