' Kleiner funktionierender Ersatz für den Teil "Versioning" der Hilfsbibliothek des Herstellers (ixnoviaUniversal).
Namespace ixnoviaUniversal
    Public Module Versioning
        ''' <summary>Wirft bei ungültiger Versionsangabe (z. B. "22.10.1" ist gültig).</summary>
        Public Function ConvertStringToVersion(Value As String) As Version
            Return Version.Parse(Value.Trim)
        End Function

        Public Function ConvertVersionToString(Value As Version) As String
            Return Value.ToString
        End Function
    End Module
End Namespace
