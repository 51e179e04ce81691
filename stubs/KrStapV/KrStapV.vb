' Stand-in for the host program DATEV Rewe's KrStapV.exe: takes over EXTF booking batches for IsZaltevex.
' Checks each -d file (names joined by ";") in the -p folder: line 1 starts with EXTF, line 2 holds the column names,
' every further line has as many fields as line 2. Writes the protocol KRSVPROT.HTM into the -l folder.
Module KrStapV

    Function Main(args() As String) As Integer
        Dim BatchFolder As String = ""
        Dim ProtocolFolder As String = ""
        Dim BatchFiles As New List(Of String)
        For Each Arg In args
            Dim Value As String = Arg.Substring(Math.Min(2, Arg.Length)).Trim(""""c)
            Select Case Left(Arg, 2).ToLower
                Case "-p"
                    BatchFolder = Value
                Case "-l"
                    ProtocolFolder = Value
                Case "-d"
                    For Each FileName In Value.Split(";"c)
                        BatchFiles.Add(FileName.Trim(""""c))
                    Next
            End Select
        Next
        If BatchFolder.Length = 0 OrElse ProtocolFolder.Length = 0 OrElse BatchFiles.Count = 0 Then
            Console.Error.WriteLine("KrStapV: Aufruf KrStapV.exe -p<Ordner> -l<Protokollordner> -d<Datei>[;<Datei>]")
            Return 2
        End If

        Dim AllProcessed As Boolean = True
        Dim Protocol As New StringBuilder
        Protocol.AppendLine("<html><head><title>KrStapV Protokoll</title></head><body><table>")
        Protocol.AppendLine("<tr><th>Datei</th><th>Verarbeitungsstatus</th></tr>")
        For Each BatchFile In BatchFiles
            Dim Status As String = CheckBatchFile(Path.Combine(BatchFolder, BatchFile))
            If Status.Length > 0 Then
                AllProcessed = False
                Status = "nicht verarbeitet: " & Status
            Else
                Status = "wurde verarbeitet"
            End If
            Protocol.AppendLine("<tr><td>" & BatchFile & "</td>")
            Protocol.AppendLine("<td>" & Status & "</td></tr>")
        Next
        Protocol.AppendLine("</table></body></html>")
        File.WriteAllText(Path.Combine(ProtocolFolder, "KRSVPROT.HTM"), Protocol.ToString, Encoding.GetEncoding(1252))

        Return If(AllProcessed, 0, 1)
    End Function

    ''' <summary>
    ''' Returns "" for a valid batch, otherwise the reason (without the file name).
    ''' </summary>
    Private Function CheckBatchFile(FilePath As String) As String
        If Not File.Exists(FilePath) Then
            Return "Datei nicht gefunden"
        End If
        Try
            Using Parser As New FileIO.TextFieldParser(FilePath, Encoding.GetEncoding(1252))
                Parser.HasFieldsEnclosedInQuotes = True
                Parser.Delimiters = New String() {";"}
                Dim Header() As String = Parser.ReadFields()
                If Header Is Nothing OrElse Header(0) <> "EXTF" Then
                    Return "Zeile 1 beginnt nicht mit EXTF"
                End If
                Dim ColumnNames() As String = Parser.ReadFields()
                If ColumnNames Is Nothing Then
                    Return "Zeile 2 (Spaltenüberschriften) fehlt"
                End If
                Do Until Parser.EndOfData
                    Dim LineNo As Long = Parser.LineNumber
                    Dim Fields() As String = Parser.ReadFields()
                    If Fields IsNot Nothing AndAlso Fields.Length <> ColumnNames.Length Then
                        Return "Zeile " & LineNo.ToString & " hat " & Fields.Length.ToString & " Felder statt " & ColumnNames.Length.ToString
                    End If
                Loop
            End Using
        Catch ex As FileIO.MalformedLineException
            Return "Zeile " & ex.LineNumber.ToString & " ist fehlerhaft"
        End Try
        Return ""
    End Function

End Module
