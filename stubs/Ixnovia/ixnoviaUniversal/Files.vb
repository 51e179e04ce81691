' Kleiner funktionierender Ersatz für den Teil "Files" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' zerlegt einen Dateinamen (Trenner "\" oder "/").
Namespace ixnoviaUniversal
    Public Class Files
        Public Class SplitFileNameResult
            ''' <summary>Verzeichnis ohne abschließenden Trenner ("" ohne Verzeichnis).</summary>
            Public Property Path As String
            ''' <summary>Name ohne Erweiterung.</summary>
            Public Property FileName As String
            ''' <summary>Name ohne Erweiterung.</summary>
            Public Property FileNameBody As String
            ''' <summary>Erweiterung ohne Punkt ("" ohne Erweiterung).</summary>
            Public Property Extension As String
            Public Property FileNameWithExtension As String
        End Class

        Public Shared Function SplitFileName(FullFileName As String) As SplitFileNameResult
            Dim Result As New SplitFileNameResult
            Dim Separator = FullFileName.LastIndexOfAny({"\"c, "/"c})
            Result.Path = If(Separator >= 0, FullFileName.Substring(0, Separator), "")
            Result.FileNameWithExtension = FullFileName.Substring(Separator + 1)
            Dim Dot = Result.FileNameWithExtension.LastIndexOf("."c)
            If Dot >= 0 Then
                Result.FileNameBody = Result.FileNameWithExtension.Substring(0, Dot)
                Result.Extension = Result.FileNameWithExtension.Substring(Dot + 1)
            Else
                Result.FileNameBody = Result.FileNameWithExtension
                Result.Extension = ""
            End If
            Result.FileName = Result.FileNameBody
            Return Result
        End Function
    End Class
End Namespace
