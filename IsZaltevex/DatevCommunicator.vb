' Drives two exchanges with external accounting executables that are started through Shell:
' fetching open items, and handing a booking file over for import. GetDatevOps runs Krexport.exe
' through GetDatevOpFile, which writes a semicolon-separated file into the work folder.
' ReadDatevOpFile then parses that file into the session's tabDatevOP table and keeps only rows
' inside the configured creditor account range. AutoExportToDatev runs KrStapV.exe on a
' settlement's booking file, checks the HTML protocol with ValidateAutoExportProtocol and archives
' the protocols in the settlement's folder. Settings, logging, progress events and the target
' table all come from the session given to the constructor, and detected failures are logged there
' before one of the two nested exception types is raised.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Threading
Imports ixnoviaUniversal.Files

''' <summary>
''' Holds no state besides the session reference, so one instance can serve several calls in
''' sequence.
''' </summary>
Friend Class DatevCommunicator
    Implements IDisposable

#Region "Public Constants"
    ''' <summary>
    ''' AutoExportToDatev also strips ".exe" from this name to look up still-running processes by
    ''' name.
    ''' </summary>
    Friend Const DATEVKRSTAPVEXEFILENAME As String = "KrStapV.exe"
    ''' <summary>
    ''' Protocol written by KrStapV into the export folder; it must exist after the run and is
    ''' archived under a prefixed name.
    ''' </summary>
    Friend Const DATEVAUTOEXPORTPROTFILENAME As String = "KRSVPROT.HTM"
    ''' <summary>
    ''' Second protocol from the transfer; it is optional and is archived only when the run produced
    ''' it.
    ''' </summary>
    Friend Const DATEVIMPORTPROTFILENAME As String = "IMPORT_PROT.HTM"
    Friend Const DATEVKREXPORTFILENAME As String = "Krexport.exe"
    ''' <summary>
    ''' Suffix of the open-items output file; the full name is prefixed with adviser and mandate
    ''' numbers, e.g. 1234_56_OPExport.csv.
    ''' </summary>
    Friend Const DATEVOPFILENAME As String = "OPExport.csv"
#End Region

#Region "Attributes"
    ''' <summary>
    ''' Source of every setting, the log, the progress events and the tabDatevOP table; it is set
    ''' once by the constructor.
    ''' </summary>
    Private _IsZaltevexSession As IsZaltevexSession = Nothing
#End Region

#Region "Constructors"
    Friend Sub New(Session As IsZaltevexSession)
        _IsZaltevexSession = Session
    End Sub
#End Region

#Region "Properties"
    Friend ReadOnly Property Parent As IsZaltevexSession
        Get
            Return _IsZaltevexSession
        End Get
    End Property
#End Region

#Region "Public Interface"
    ''' <summary>
    ''' Returns the number of rows loaded into tabDatevOP; throws DatevOPCallException if the export
    ''' run fails, and if parsing fails midway, rows added before the failure stay in the table.
    ''' </summary>
    Friend Function GetDatevOps() As Integer
        Dim DatevOPFile As String = GetDatevOpFile()
        Return ReadDatevOpFile(DatevOPFile)
    End Function


#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Runs the export executable synchronously and returns the full path of the file it wrote; the
    ''' command line uses the same creditor range that ReadDatevOpFile later filters on.
    ''' </summary>
    Private Function GetDatevOpFile() As String
        Dim DatevSettings = _IsZaltevexSession.DatevSettings.DatevSettingsRow
        Dim AccountSettings = _IsZaltevexSession.AccountSettings.AccountSettingsRow
        Dim ExecutableFilename As String = _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevProgFolder & "\" & DATEVKREXPORTFILENAME
        Dim DatevOPFileName As String = _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevBeraterNo.ToString & "_" & _IsZaltevexSession.DatevSettings.DatevSettingsRow.MandateNo.ToString & "_" & DatevCommunicator.DATEVOPFILENAME
        Dim DatevOPFilePath As String = DatevSettings.WorkFolder & "\" & DatevOPFileName

        ' Values that may contain spaces (format, target folder, target file) are wrapped in
        ' quotes; the fiscal-year start comes from GetDatevCallFiscalYearBegin as yyyyMMdd.
        ExecutableFilename &= " -Berater:" & DatevSettings.DatevBeraterNo.ToString.Trim() &
                              " -Mandant:" & DatevSettings.MandateNo.ToString.Trim() &
                              " -WJBeginn:" & GetDatevCallFiscalYearBegin() &
                              " -DatenkategorieId:" & DatevSettings.DatevOPDataCategoryID.ToString.Trim() &
                              " ""-Format:IsZaltevexOP""" &
                              " -Formatversion:" & DatevSettings.DatevOPFormatVersion.ToString() &
                              " ""-Zieldatenpfad:" & DatevSettings.WorkFolder & """" &
                              " ""-Zieldatei:" & DatevOPFileName & """" &
                              " -ExportZusammenfassen:Ja" &
                              " -KontoVon:" & AccountSettings.CreditorsNoCircleStart.ToString.Trim() &
                              " -KontoBis:" & AccountSettings.CreditorsNoCircleEnd.ToString.Trim() &
                              " -Sortierungsmodus:0" &
                              " -Raffung:Nein"

        ' The data path argument is appended only when a non-blank folder is configured; otherwise
        ' the command line omits it.
        If DatevSettings.DatevDataFolder.Trim.Length > 0 Then
            ExecutableFilename &= " ""-Datenpfad:" & DatevSettings.DatevDataFolder.Trim() & """"
        End If
        ExecutableFilename &= " -SprachId:de-DE"

        If _IsZaltevexSession.LogDatevCalls = True Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Debug-Information. Aufruf Datev Krexport.exeerfolgt mit folgenden Parametern:" & vbNewLine & ExecutableFilename)
        End If

        ' Removing an earlier export first means the existence check after Shell can only succeed
        ' on a file written by this run.
        If File.Exists(DatevOPFilePath) = True Then
            File.Delete(DatevOPFilePath)
        End If

        Try
            ' Shell waits for the process for at most DatevKrExportTimeout milliseconds; its
            ' return value is not examined, so a run that ends without output is reported by the
            ' file check below rather than here.
            Shell(ExecutableFilename, AppWinStyle.Hide, True, DatevSettings.DatevKrExportTimeout)
        Catch ex As Exception
            ' The original message goes to the log only; callers always receive
            ' DatevOPCallException.
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler beim Abruf der offene Posten aus Datev:" & ex.Message)
            Throw New DatevOPCallException("Fehler beim Abruf der offenen Posten aus Datev")
        End Try

        If File.Exists(DatevOPFilePath) = False Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Die Datev-Export-Datei " & vbNewLine & DatevOPFileName & vbNewLine & " wurde von Datev-Rewe nicht zurückgeliefert." & vbNewLine & " Bitte prüfen Sie die Einstellungen und ob ein Jahresvortrag der Personenkonten durchgeführt wurde!")
            Throw New DatevOPCallException("Fehler beim Abruf der offenen Posten aus Datev")
        End If

        Return DatevOPFilePath
    End Function

    ''' <summary>
    ''' Reloads tabDatevOP from the export file and returns the row count; lines with a wrong field
    ''' count or unconvertible values abort the import, while lines outside the account range or
    ''' without an invoice number are skipped silently.
    ''' </summary>
    Private Function ReadDatevOpFile(DatevOPFileName As String) As Integer
        Dim CurrentLinenumber As Integer = 0
        Dim AccounatSettings As dtsIsZaltevexSession.tabAccountSettingsRow = _IsZaltevexSession.AccountSettings.AccountSettingsRow
        Dim CurrentCreditorsNoCircleStart As Integer = AccounatSettings.CreditorsNoCircleStart
        Dim CurrentCreditorsNoCircleEnd As Integer = AccounatSettings.CreditorsNoCircleEnd

        Dim TextFieldParser As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing
        ' Windows-1252 is used, matching how ValidateAutoExportProtocol reads the protocol.
        Dim CodepageBase As Integer = 1252
        Dim TextEncoding As Encoding = Encoding.GetEncoding(CodepageBase)

        ' Clearing and then accepting leaves the table empty with no pending deletions, so the
        ' returned Count reflects only this file.
        With _IsZaltevexSession.DataSet.tabDatevOP
            .Clear()
            .AcceptChanges()
        End With

        Try
            TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(DatevOPFileName, TextEncoding)
            With TextFieldParser
                ' Quoted fields may contain semicolons; the parser removes the surrounding quotes.
                .HasFieldsEnclosedInQuotes = True
                .Delimiters = New String() {";"}
            End With
            ' The first record is a header and is discarded unread.
            TextFieldParser.ReadFields()

            Do While TextFieldParser.EndOfData = False
                Dim ColumnCells() As String = TextFieldParser.ReadFields()
                ' Counts data records, with 1 being the first record after the header; used in the
                ' field-count message.
                CurrentLinenumber += 1
                If ColumnCells IsNot Nothing AndAlso ColumnCells.Length > 0 Then
                    ' Any record that does not have exactly 15 fields aborts the whole import, not
                    ' just that record.
                    If ColumnCells.Length <> 15 Then
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler beim Einlesen der Datev-OP-Date,  Zeile:" & CurrentLinenumber.ToString & vbNewLine & "Die Zeile hat " & ColumnCells.Length.ToString & "Felder, statt der erwarteten 15 Felder!")
                        Throw New DatevOPCallException("Ungültige Feldanzahl in Datev-OP-Datei")
                    End If

                    Dim IsValid As Boolean = True

                    'Kontonummer muss im richtigen Bereich liegen
                    If IsValid Then
                        Dim CurrentKontoNr As Integer = 0
                        Try
                            ' A non-numeric account leaves 0, so the row is dropped unless the
                            ' range starts at or below 0; e.g. with range 70000–99999, both 65000
                            ' and "abc" are skipped.
                            CurrentKontoNr = Convert.ToInt32(ColumnCells(0))
                        Catch ex As Exception
                        End Try
                        If CurrentKontoNr < CurrentCreditorsNoCircleStart Or CurrentKontoNr > CurrentCreditorsNoCircleEnd Then
                            IsValid = False
                        End If
                    End If

                    'RgNr muss gefüllt sein!
                    If IsValid Then
                        ' Column 2 is the invoice number; rows without one are dropped, not
                        ' reported.
                        If ColumnCells(2).Trim().Length = 0 Then
                            IsValid = False
                        End If
                    End If

                    If IsValid Then
                        ' GetDatevOpRow throws on unconvertible values, which lands in the catch
                        ' below and is reported as a parse error.
                        Dim NewRow As dtsIsZaltevexSession.tabDatevOPRow = GetDatevOpRow(ColumnCells)
                        If NewRow IsNot Nothing Then
                            _IsZaltevexSession.DataSet.tabDatevOP.AddtabDatevOPRow(NewRow)
                            ' Accepting each row immediately keeps the table free of pending
                            ' additions.
                            NewRow.AcceptChanges()
                        End If
                    End If
                End If
            Loop
            TextFieldParser.Close()
            TextFieldParser.Dispose()
        Catch ex As Exception
            If TextFieldParser IsNot Nothing Then
                ' The parser's position replaces the record counter: LineNumber is the next
                ' physical line to read, or -1 once input is exhausted, and ErrorLineNumber, when
                ' not -1, is the line that failed to parse.
                CurrentLinenumber = TextFieldParser.LineNumber
                If TextFieldParser.ErrorLineNumber >= 0 Then
                    CurrentLinenumber = TextFieldParser.ErrorLineNumber
                End If

                TextFieldParser.Close()
                TextFieldParser.Dispose()
            End If
            ' The field-count exception was already logged and is rethrown unchanged; any other
            ' exception is logged with its stack trace and wrapped.
            If TypeOf ex Is DatevOPCallException Then
                Throw
            Else
                If CurrentLinenumber > 0 Then
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Unerwarteter Fehler beim Einlesen der Datev-OP-Datei, Zeile " & CurrentLinenumber.ToString & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
                Else
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Unerwarteter Fehler beim Einlesen der Datev-OP-Datei." & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
                End If
                Throw New DatevOPCallException("Fehler beim Parsen der Datev-OP-Datei")
            End If
        End Try

        Return _IsZaltevexSession.DataSet.tabDatevOP.Count
    End Function

    ''' <summary>
    ''' Maps columns 0 to 13 by position into a new row that is not yet added to the table; column
    ''' 14 is not read. Columns 0 and 7 must hold integers and column 3 a date, so empty or
    ''' malformed values there throw, while the optional numeric columns default to zero when empty.
    ''' </summary>
    Private Function GetDatevOpRow(pColumns() As String) As dtsIsZaltevexSession.tabDatevOPRow
        Dim DatevOpRow As dtsIsZaltevexSession.tabDatevOPRow = _IsZaltevexSession.DataSet.tabDatevOP.NewtabDatevOPRow
        With DatevOpRow
            .OPKtoNr = Convert.ToInt32(pColumns(0).Trim)

            .Betrag = Decimal.Zero
            If pColumns(1).Length > 0 Then
                .Betrag = Convert.ToDecimal(pColumns(1).Trim)
            End If

            .RGNr = pColumns(2).Trim

            Dim Rgdatum As String = pColumns(3).Trim
            ' The date arrives as digits in DDMMYYYY order; a 7-character value gets a leading
            ' zero so it can be cut at offsets 0, 2 and 4 into DD.MM.YYYY, which
            ' Convert.ToDateTime reads with the current culture.
            If Rgdatum.Length = 7 Then
                Rgdatum = "0" & Rgdatum
            End If
            .RgDatum = Convert.ToDateTime(Rgdatum.Substring(0, 2) & "." & Rgdatum.Substring(2, 2) & "." & Rgdatum.Substring(4, 4))

            ' The currency code is stored untrimmed, unlike the other text columns.
            .WKZEingabebetrag = pColumns(4)

            .EingabeBetrag = Decimal.Zero
            If pColumns(5).Trim.Length > 0 Then
                .EingabeBetrag = Convert.ToDecimal(pColumns(5).Trim)
            End If

            .Kurs = Decimal.Zero
            If pColumns(6).Trim.Length > 0 Then
                .Kurs = Convert.ToDecimal(pColumns(6).Trim)
            End If

            .Gegenkonto = Convert.ToInt32(pColumns(7).Trim)
            .Kz = pColumns(8).Trim
            .Buchungstext = pColumns(9).Trim

            .UstProzent = Decimal.Zero
            If pColumns(10).Trim.Length > 0 Then
                .UstProzent = Convert.ToDecimal(pColumns(10).Trim)
            End If

            .StapelNr = pColumns(11).Trim

            .BSNr = 0
            If pColumns(12).Trim.Length > 0 Then
                .BSNr = Convert.ToInt32(pColumns(12).Trim)
            End If

            .GUKennzeichen = ""
            If pColumns(13).Trim.Length > 0 Then
                .GUKennzeichen = pColumns(13).Trim
            End If

        End With
        Return DatevOpRow
    End Function
    ''' <summary>
    ''' Hands the settlement's booking file to KrStapV.exe, checks its protocol, and moves the
    ''' protocols into the settlement's archive folder, recording their file names on the settlement
    ''' row. Progress is reported over 2 steps, completion is signalled only on success, and each
    ''' failure detected here is logged and raised as AutoExportToDatevException.
    ''' </summary>
    Friend Sub AutoExportToDatev(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow)
        Dim DatevKrStapVProtFileName As String = ""
        Dim DatevImportProtFileName As String = ""
        Dim IsCanceled As Boolean = False

        'Get current settings
        Dim DatevSettings As dtsIsZaltevexSession.tabDatevSettingsRow = _IsZaltevexSession.DatevSettings.DatevSettingsRow
        ' Only the body of the ZIP file name is used, as part of the archived protocol names.
        Dim ZIPFileNameParts As SplitFileNameResult = SplitFileName(Settlement.ZIPFileName)
        Dim ExportFiles As New List(Of String)
        ' The list holds one file here, but the command-line loop and ValidateAutoExportProtocol
        ' handle any number of files.
        ExportFiles.Add(Settlement.ArchiveFolder & "\" & Settlement.DatevFileName)

        _IsZaltevexSession.OnProcessInit("Übertragen der Daten an Datev-Rewe ...", 0, 2, IsCanceled)

        ' A KrStapV process still running aborts the export before anything is deleted or started;
        ' GetProcessesByName expects the name without its extension.
        Dim OldKrStapvProcesses = Process.GetProcessesByName(DATEVKRSTAPVEXEFILENAME.Replace(".exe", ""))
        If OldKrStapvProcesses IsNot Nothing AndAlso OldKrStapvProcesses.Count > 0 Then
            'Stop process here, cancel export
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler bei Kommunikation mit Datev-Rewe." & vbNewLine & "Die Datev-Komponente für den automatischen Datenübertrag nach Datev läuft noch.")
            Throw New AutoExportToDatevException("KrStapV konnte nicht beendet werden.")
        End If

        Dim DatevExportFilesForCommandline As String = ""
        ' Joins each file's FileNameWithExtension in quotes, separated by semicolons, for the -d
        ' argument.
        For Each CurrentFile In ExportFiles
            Dim CurrentFileParts As SplitFileNameResult = SplitFileName(CurrentFile)
            If DatevExportFilesForCommandline.Length > 0 Then
                DatevExportFilesForCommandline &= ";"
            End If
            DatevExportFilesForCommandline &= """" & CurrentFileParts.FileNameWithExtension & """"
        Next

        'Set protoocol file-Names
        Dim ExportFolder As String = DatevSettings.ExportFolder
        ' Both protocols land in the export folder, which is also passed to KrStapV through -p and
        ' -l.
        DatevKrStapVProtFileName = ExportFolder & "\" & DATEVAUTOEXPORTPROTFILENAME
        DatevImportProtFileName = ExportFolder & "\" & DATEVIMPORTPROTFILENAME

        'Delete old Protocol file
        If File.Exists(DatevKrStapVProtFileName) = True Then
            File.Delete(DatevKrStapVProtFileName)
        End If
        If File.Exists(DatevImportProtFileName) = True Then
            File.Delete(DatevImportProtFileName)
        End If

        Dim DatevKrStapVExecutable As String = DatevSettings.DatevProgFolder & "\" & DATEVKRSTAPVEXEFILENAME
        Dim KrStapvCall As String = DatevKrStapVExecutable & " -p""" & ExportFolder & """ -l""" & ExportFolder & """ -d" & DatevExportFilesForCommandline
        If _IsZaltevexSession.LogDatevCalls = True Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Debug-Information. Aufruf Datev KrStapV.exeerfolgt mit folgenden Parametern:" & vbNewLine & KrStapvCall)
        End If

        Try
            _IsZaltevexSession.OnProcessProgress(1, "Übertragen der Daten an Datev-Rewe ...", IsCanceled)
            ' Waits at most DatevKrStapVTimeout milliseconds; as with the export call, only the
            ' protocol check below detects a run that produced nothing.
            Shell(KrStapvCall, vbHide, True, DatevSettings.DatevKrStapVTimeout)
        Catch ex As Exception
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler bei der Übergabe von Buchungen nach Datev-Rewe:" & ex.Message & "Die Übergabekomponente KrStapV.exe hat einen unerwarteten Fehler verursacht.")
            Throw New AutoExportToDatevException("Fehler bei der Übergabe - KrStpaV.exe verursacht Exception")
        End Try

        If File.Exists(DatevKrStapVProtFileName) = False Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler bei der Übergabe von Buchungen nach Datev-Rewe:" & vbNewLine & "Die Protokolldatei '" & DatevKrStapVProtFileName & "' wurde nicht erzeugt!")
            Throw New AutoExportToDatevException("Fehler bei der Übergabe - Protokolldatei wurde nicht erzeugt.")
        End If

        ' The result is acted on only after the protocols are archived, so a rejected file still
        ' leaves its protocols in the archive; a file missing from the protocol makes the
        ' validator throw before that point.
        Dim IsValid As Boolean = ValidateAutoExportProtocol(ExportFiles, DatevKrStapVProtFileName)


        'Rename, Move the file
        Dim NewKrStapvProtpath As String = ""
        Dim NewKrStapvProtFileName As String = ""
        Dim NewKrStapVProtFilePath As String = ""
        NewKrStapvProtpath = Settlement.ArchiveFolder
        ' Archive name pattern, e.g. 1234_56_<zip body>_KRSVPROT.HTM, so protocols of different
        ' settlements do not collide.
        NewKrStapvProtFileName = DatevSettings.DatevBeraterNo.ToString & "_" & DatevSettings.MandateNo.ToString & "_" & ZIPFileNameParts.FileNameBody & "_" & DATEVAUTOEXPORTPROTFILENAME
        NewKrStapVProtFilePath = NewKrStapvProtpath & "\" & NewKrStapvProtFileName
        ' File.Move fails if the target exists, so an earlier archived protocol of the same name
        ' is replaced.
        If File.Exists(NewKrStapVProtFilePath) = True Then
            File.Delete(NewKrStapVProtFilePath)
        End If
        File.Move(DatevKrStapVProtFileName, NewKrStapVProtFilePath)
        ' Only the file name is stored; its folder is the settlement's ArchiveFolder.
        Settlement.DatevKrStapVProtocol = NewKrStapvProtFileName
        DatevImportProtFileName = ExportFolder & "\" & DATEVIMPORTPROTFILENAME
        ' The import protocol is optional, so its absence is not an error.
        If File.Exists(DatevImportProtFileName) Then
            Dim NewImportProtFileName As String = DatevSettings.DatevBeraterNo.ToString & "_" & DatevSettings.MandateNo.ToString & "_" & ZIPFileNameParts.FileNameBody & "_" & DATEVIMPORTPROTFILENAME
            Dim NewImporProtFilePath As String = NewKrStapvProtpath & "\" & NewImportProtFileName
            If File.Exists(NewImporProtFilePath) Then
                File.Delete(NewImporProtFilePath)
            End If
            File.Move(DatevImportProtFileName, NewImporProtFilePath)
            Settlement.DatevImportProtocol = NewImportProtFileName
        End If

        If IsValid = False Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Die automatische Übergabe der Buchungsdatei an Datev-Rewe ist fehlgeschlagen.")
            Throw New AutoExportToDatevException("Autoexport fehlgeschlagen.")
        Else
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Die Buchungsdatei wurde erfolgreich an Datev-Rewe übergeben.")

            _IsZaltevexSession.OnProcessProgress(2, "Übertragen der Daten an Datev-Rewe abgeschlossen", IsCanceled)
            Thread.Sleep(250)
            _IsZaltevexSession.OnProcessComplete()
        End If
    End Sub
    ''' <summary>
    ''' Scans the protocol line by line; from the first line containing "Verarbeitungsstatus"
    ''' onward, each line naming one of the files (name.extension, case-insensitive) counts as an
    ''' entry, and the line after it must contain "wurde verarbeitet". Returns False if any entry
    ''' lacks that status, and throws if the number of entries differs from Files.Count.
    ''' </summary>
    Friend Function ValidateAutoExportProtocol(Files As List(Of String), ProtFileName As String) As Boolean
        Dim IsValid As Boolean = True
        Dim StreamReader As StreamReader = Nothing
        Dim CodepageBase As Integer = 1252
        Dim TextEncoding As Encoding = Encoding.GetEncoding(CodepageBase)
        Dim RowsFound As Integer = 0

        Try
            StreamReader = New StreamReader(ProtFileName, TextEncoding)
            Dim StartCheck As Boolean = False
            Do Until StreamReader.EndOfStream
                Dim CurrentLine As String = StreamReader.ReadLine
                ' Once set, StartCheck stays true, and the header line itself is also matched
                ' against the file names.
                If CurrentLine.Contains("Verarbeitungsstatus") Then
                    StartCheck = True
                End If

                'Wenn die Kopfzeile (Verarbeitungsstatus) gefunden wurde, beginnt die Prüfung
                If StartCheck = True Then
                    For Each CurrentFile In Files
                        Dim FileNameParts As SplitFileNameResult = SplitFileName(CurrentFile)
                        Dim FileToSearch As String = (FileNameParts.FileName & "." & FileNameParts.Extension).ToUpper
                        If CurrentLine.ToUpper.Contains(FileToSearch) Then
                            RowsFound += 1
                            ' This ReadLine consumes the status line, so that line is never
                            ' matched against file names; at end of file it returns Nothing and
                            ' Trim throws, which the catch rethrows after closing the reader.
                            If StreamReader.ReadLine.Trim.ToLower.Contains("wurde verarbeitet") = False Then
                                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Die Datei " & CurrentFile & " konnte nicht nach Datev-Rewe eingelesen werden.")
                                IsValid = False
                            End If
                        End If
                    Next
                End If
            Loop
            ' Each matching line counts, so with one file named on two lines, 2 differs from 1 and
            ' the check throws.
            If Files.Count <> RowsFound Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, Files.Count.ToString & " Dateien wurden an Datev übergeben, aber nur " & RowsFound.ToString & " Dateien sind im Protokoll aufgeführt!")
                Throw New AutoExportToDatevException("Datev Übernahmeprotokoll enthält nicht alle Dateien!")
            End If

            StreamReader.Close()
            StreamReader.Dispose()
            StreamReader = Nothing
        Catch ex As Exception
            ' Closes the reader on any failure and rethrows the original exception unchanged.
            If StreamReader IsNot Nothing Then
                StreamReader.Close()
                StreamReader.Dispose()
                StreamReader = Nothing
            End If
            Throw
        End Try

        Return IsValid
    End Function
    ''' <summary>
    ''' Builds the -WJBeginn value: FiscalYearBeginDayAndMonth such as "01.07" gets a trailing dot
    ''' if missing plus the year, giving "01.07.&lt;year&gt;", which CDate parses with the current
    ''' culture and Format turns into yyyyMMdd.
    ''' </summary>
    Friend Function GetDatevCallFiscalYearBegin() As String
        Dim DatevSettings As dtsIsZaltevexSession.tabDatevSettingsRow = _IsZaltevexSession.DatevSettings.DatevSettingsRow
        Dim FyBegin As String = DatevSettings.FiscalYearBeginDayAndMonth
        If Not FyBegin.EndsWith(".") Then
            FyBegin &= "."
        End If
        FyBegin &= DatevSettings.FiscalYear.ToString
        FyBegin = Format(CDate(FyBegin), "yyyyMMdd")
        Return FyBegin
    End Function

#End Region

#Region "IDisposable Support"
    Private _DisposedValue As Boolean = False

    ''' <summary>
    ''' Releases nothing and only sets the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me._DisposedValue Then
        End If
        Me._DisposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub

    ''' <summary>
    ''' Raised on the open-items path only after the cause has been logged, so callers can report it
    ''' without logging again.
    ''' </summary>
    Friend Class DatevOPCallException
        Inherits ApplicationException

        Friend Sub New(Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    ''' <summary>
    ''' Raised by the transfer path only after the cause has been logged, including by
    ''' ValidateAutoExportProtocol when files are missing from the protocol.
    ''' </summary>
    Friend Class AutoExportToDatevException
        Inherits ApplicationException

        Friend Sub New(Message As String)
            MyBase.New(Message)
        End Sub
    End Class

#End Region
End Class
