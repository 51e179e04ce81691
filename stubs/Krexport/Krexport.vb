' Stand-in for the host program DATEV Rewe's Krexport.exe: exports a client's open items for IsZaltevex.
' Reads <Datenpfad>\OPOS_<Berater>_<Mandant>.csv (UTF-8, ";", line 1 a header; without -Datenpfad the folder of this program)
' with the columns Konto;Betrag;RgNr;RgDatum;Gegenkonto;USt;Buchungstext, e.g. 70001;-119,00;RE-2023-0815;01.02.2023;3400;19,00;Muster Lieferant,
' and writes <Zieldatenpfad>\<Zieldatei> (cp1252, 15 fields a row) with the items of the accounts -KontoVon to -KontoBis.
Module Krexport

    Private ReadOnly German As New CultureInfo("de-DE")

    Function Main(args() As String) As Integer
        Dim Parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each Arg In args
            Dim ColonPos As Integer = Arg.IndexOf(":"c)
            If Arg.StartsWith("-") AndAlso ColonPos > 1 Then
                Parameters(Arg.Substring(1, ColonPos - 1)) = Arg.Substring(ColonPos + 1)
            End If
        Next

        Dim TargetFile As String = ""
        Try
            TargetFile = Path.Combine(Parameters("Zieldatenpfad"), Parameters("Zieldatei"))
            ' Ein altes Ergebnis darf nach einem Fehler nicht liegen bleiben.
            If File.Exists(TargetFile) Then
                File.Delete(TargetFile)
            End If

            ' Mono nimmt den mit "\" gebildeten Programmpfad wörtlich, daher erst die Trenner angleichen.
            Dim DataFolder As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
            If Parameters.ContainsKey("Datenpfad") Then
                DataFolder = Parameters("Datenpfad")
            End If
            Dim SourceFile As String = Path.Combine(DataFolder, "OPOS_" & Parameters("Berater") & "_" & Parameters("Mandant") & ".csv")
            Dim KontoVon As Integer = Integer.Parse(Parameters("KontoVon"))
            Dim KontoBis As Integer = Integer.Parse(Parameters("KontoBis"))

            Dim Lines As New List(Of String)
            Lines.Add("""Konto"";""Betrag"";""RgNr"";""RgDatum"";""WKZ"";""EingBetrag"";""Kurs"";""Gegenkonto"";""KZ"";""Text"";""USt"";""Stapel"";""BSNr"";""GU"";""OPNr""")
            Dim SourceLines() As String = File.ReadAllLines(SourceFile)
            For LineNo As Integer = 2 To SourceLines.Length
                If SourceLines(LineNo - 1).Trim.Length = 0 Then
                    Continue For
                End If
                Dim Cells() As String = SourceLines(LineNo - 1).Split(";"c)
                If Cells.Length <> 7 Then
                    Throw New FormatException("Zeile " & LineNo.ToString & " hat " & Cells.Length.ToString & " Felder statt 7.")
                End If

                Dim Konto As Integer = Integer.Parse(Cells(0).Trim)
                Dim Betrag As Decimal = Decimal.Parse(Cells(1).Trim, German)
                Dim RgDatum As Date = Date.ParseExact(Cells(3).Trim, "dd.MM.yyyy", German)
                Dim Gegenkonto As Integer = Integer.Parse(Cells(4).Trim)
                Dim USt As String = ""
                If Cells(5).Trim.Length > 0 Then
                    USt = Decimal.Parse(Cells(5).Trim, German).ToString("0.00", German)
                End If

                If Konto >= KontoVon AndAlso Konto <= KontoBis Then
                    ' BSNr und OPNr sind die Zeilennummer in der OP-Datei.
                    Lines.Add(String.Join(";", Konto.ToString, Betrag.ToString("0.00", German), Quoted(Cells(2)), RgDatum.ToString("ddMMyyyy"),
                                          Quoted("EUR"), "", "", Gegenkonto.ToString, Quoted(""), Quoted(Cells(6)), USt,
                                          Quoted(""), (LineNo - 1).ToString, Quoted(""), Quoted((LineNo - 1).ToString)))
                End If
            Next

            File.WriteAllLines(TargetFile, Lines, Encoding.GetEncoding(1252))
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("Krexport: Export abgebrochen. " & ex.Message)
            Return 1
        End Try
    End Function

    Private Function Quoted(Value As String) As String
        Return """" & Value.Trim.Replace("""", """""") & """"
    End Function

End Module
