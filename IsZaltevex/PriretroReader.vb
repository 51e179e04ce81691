' Imports payment-advice ZIP files into the session's typed DataSet. Each ZIP holds one
' semicolon-separated ASC data file and one ABR PDF, and the import checks the discount sums of
' the data file against those printed in the PDF. Files arrive by FTP or from a debug folder
' (GetSettlementReports), from a file dialog (ReadSettlementZIPFileManually) or again from the
' archive (ReadSettlementFromArchive), and every route ends in ReadSettlementZIPFile. That method
' unzips into the temp work folder, parses the PDF, and then writes one settlement row plus its
' file-header, header and discount-info rows. After reading, ArchiveSettlementZIPFiles moves the
' ZIP of each non-deleted row without an archive folder into a year/month tree, and on the FTP
' route the downloaded files are then removed from the server. The FTP and dialog routes call
' ClearForImport and AcceptChanges before reading and RejectChanges on failure, so a failed batch
' discards all rows it added.
Imports ixnoviaUniversal
Imports Ixnovia.Formats.PDF.Reader
Imports Ixnovia.Web.Ftp
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.IO.Compression

''' <summary>
''' IDisposable is implemented, but Dispose releases nothing; the PDF readers and streams are
''' created and closed inside the methods that use them.
''' </summary>
Friend Class PriretroReader : Implements IDisposable

#Region "Declarations"

    ''' <summary>
    ''' Only these two versions are accepted: IsFileHeaderValid rejects any other trimmed
    ''' DateiVersion, and the K-record branch picks GetKopfDaten_V_1_3 or GetKopfDaten_V_1_5 by
    ''' exact string match, so a header reading '1.50' is refused.
    ''' </summary>
    Private Const RAWFileVersion_1_3 As String = "1.3"
    Private Const RAWFileVersion_1_5 As String = "1.5"
    Private Const RAWSATZART_Dateikopf As String = "D"
    Private Const RAWSATZART_Kopfdaten As String = "K"

    'Quelle des Zahlungsavis-Imports
    Friend Const IMPORT_FTP As String = "FTP"
    ''' <summary>
    ''' Like IMPORT_FTP, these values are written into the ImportSource column of every settlement
    ''' row that ReadSettlementZIPFile creates; IMPORT_MANUAL marks the file-dialog import and
    ''' IMPORT_Archiv a re-read from the archive.
    ''' </summary>
    Friend Const IMPORT_Archiv As String = "Archiv"
    Friend Const IMPORT_MANUAL As String = "Manuell"

    Private _IsZaltevexBase As IsZaltevexBase = Nothing
    Private _IsZaltevexSession As IsZaltevexSession = Nothing
    ''' <summary>
    ''' Captured once at construction and used by CreateFtpClient for the proxy data only; server,
    ''' login and port come from the settings row handed to that method.
    ''' </summary>
    Private _PriretroSettings As PriretroSettings = Nothing
    Private _Messenger As Messenger = Nothing
    Private _DisposedValue As Boolean = False 'To detect redundant calls
    ''' <summary>
    ''' Paths of the extracted entries in the unzip folder; an empty string means the ZIP held no
    ''' ASC entry or no ABR PDF, and ReadSettlementZIPFile treats an empty AscFileName as fatal.
    ''' </summary>
    Friend Structure UnzipSettlementFileResult
        Dim AscFileName As String
        Dim PDFFileName As String
    End Structure

#End Region

#Region "Konstruktur / Destructor"
    ''' <summary>
    ''' IsZaltevexSession.Parent must be set, and the settings object is captured once here.
    ''' </summary>
    Friend Sub New(ByVal IsZaltevexSession As IsZaltevexSession)
        _IsZaltevexSession = IsZaltevexSession
        _IsZaltevexBase = IsZaltevexSession.Parent
        ' The messenger shows numbered dialogs; GetSettlementReports uses messages 943 and 944
        ' with the debug folder path.
        _Messenger = _IsZaltevexSession.Parent.Messenger
        _PriretroSettings = _IsZaltevexSession.PriretroSettings
    End Sub
#End Region

#Region "Friend für Import von abrechnungen per FTP"

    ''' <summary>
    ''' Returns True only when CreateFtpClient hands back an instance without throwing; any
    ''' exception inside the Try is swallowed and reported as False. The settings are read from the
    ''' first tabPriretroSettings row before the Try, so an empty table throws instead of returning
    ''' False.
    ''' </summary>
    Friend Function TestConnection() As Boolean
        'Teste Verfügbarkeit des priretro-Servers
        Dim Result As Boolean = False
        Dim Settings As dtsIsZaltevexSession.tabPriretroSettingsRow = _IsZaltevexSession.DataSet.tabPriretroSettings.Rows(0)
        Try
            'Ftp-Client instanziieren. Gleichzeitig testet die Funktion CreateFTPClient ob eine Verbindung zum RAW-Server hergestellt werden kann.
            If CreateFtpClient(Settings) IsNot Nothing Then
                Result = True
            End If
        Catch ex As Exception
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Returns the number of ZIP files read, or 0 when the server listed nothing usable or the
    ''' debug folder held no RA*.ZIP. Connection, listing, download, read and archive errors all end
    ''' in the outer Catch, which discards the DataSet changes of this run and rethrows.
    ''' </summary>
    Friend Function GetSettlementReports() As Integer
        'Abrufen der Zahlungsavise vom FTP-Server

        Dim Result As Integer = 0
        Dim Settings As dtsIsZaltevexSession.tabPriretroSettingsRow = _IsZaltevexSession.DataSet.tabPriretroSettings.Rows(0)

        Dim FtpClient As FtpClient = Nothing
        Dim FTPFilesAll As List(Of String) = Nothing
        Dim FtpFiles_RA As List(Of String) = Nothing

        Dim DownloadedFiles As New List(Of String)

        'Debug (Manueller Import aus Pfad)
        Dim DoDebugImport As Boolean = False
        Dim GoOn As Boolean = True

        Try
            _IsZaltevexSession.OnProcessInit("Ermittle die verfügbaren Zahlungsavise", 0, 0, False)
            ' AcceptChanges commits the cleanup done by ClearForImport, so the RejectChanges in
            ' the Catch block undoes only what this run adds and does not bring the removed rows
            ' back.
            _IsZaltevexSession.ClearForImport() 'Datensätze löschen, die bereits übertragen wurden
            _IsZaltevexSession.DataSet.AcceptChanges()

            'Gibt es einen Pfad für Debug-Importe?
            If _IsZaltevexSession.MandateSettings.DebugImportFolder.Trim.Length > 0 Then
                'Gibt es das Pfadfür den Debug-Import?
                If Directory.Exists(_IsZaltevexSession.MandateSettings.DebugImportFolder) Then
                    'Test Flag für Debug-Import setzen
                    DoDebugImport = True
                    ' From here on DoDebugImport makes the run use local files only: no FTP
                    ' connection below, and no archiving and no server deletion at the end. A
                    ' folder that is set but missing aborts the run before anything is read.
                    _Messenger.Message(943).Show(_IsZaltevexSession.MandateSettings.DebugImportFolder)
                Else
                    Throw New ApplicationException("Das Verzeichniss für den manuellen Datenimport ist ungültig! " & vbNewLine & _IsZaltevexSession.MandateSettings.DebugImportFolder)
                End If
            End If

            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Abruf von Zahlungsavisen von RAW-Server")
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Datum / Uhrzeit: " & Format(Now, "dd.MM.yyyy HH:mm"))

            'Vrbindung mit RAW-Server nur Herstellen, wenn kein Debug-Import aktiri ist
            If Not DoDebugImport Then
                'Ftp-Client instanziieren
                Try
                    ' Exceptions from CreateFtpClient are swallowed so that every failed
                    ' connection takes the single path below that logs the failure and throws
                    ' FTPException.
                    FtpClient = CreateFtpClient(Settings)
                Catch ex As Exception
                End Try
                'Test, ob Verbindung hergestellt werden konnte
                If FtpClient Is Nothing Then
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Verbindung zum FTP-Server konnte nicht hergestellt werden.")
                    Throw New FTPException("Verbindung zum FTP-Server konnte nicht hergestellt werden.")
                End If

                'FTP-Verzeichnis auslesen
                Try
                    ' An empty or missing listing is not an error: GoOn turns False and the run
                    ' ends with Result 0 and nothing read, archived or deleted.
                    FTPFilesAll = FtpClient.GetDirectoryContent
                    If FTPFilesAll Is Nothing OrElse FTPFilesAll.Count = 0 Then
                        GoOn = False
                    End If
                Catch ex As Exception
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "FTP-Verzeichnis konnte nicht ausgelesen werden." & vbNewLine & ex.ToString)
                    Throw New FTPException("FTP-Verzeichnis konnte nicht ausgelesen werden.")
                End Try

                If GoOn Then
                    'Aus den FTP-Files die Zahlungsavise filtern
                    FtpFiles_RA = GetSettlementZIPFiles(Settings.PriretroCustomerNo, FTPFilesAll)
                    ' Only names that GetSettlementZIPFiles accepts for the configured customer
                    ' number remain; if none do, the run stops the same way as for an empty
                    ' listing.
                    If FtpFiles_RA Is Nothing OrElse FtpFiles_RA.Count = 0 Then
                        GoOn = False
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Keine neuen Zahlungsavise auf dem FTP-Server verfügbar.")
                    Else
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Auf dem FTP-Server stehen " & FtpFiles_RA.Count.ToString & " Zahlungsavise zumn Abruf bereit.")
                    End If
                End If

                ' The listing progress is closed before the download progress is opened, also when
                ' GoOn is already False.
                _IsZaltevexSession.OnProcessComplete()

                'Dateien vom FTP-Server downloaden lokal zwischenspeichern, Name des lokalen Paths merken
                If GoOn Then
                    Dim DownloadCount As Integer = FtpFiles_RA.Count
                    Dim DownLoadCounter As Integer = 0
                    Dim DoAbort As Boolean = False


                    _IsZaltevexSession.OnProcessInit("Abruf von neuen Zahlungsavisen", 0, DownloadCount, True)
                    Try
                        ' Files are fetched in listing order into the work folder under their
                        ' server names, and a local path is added to DownloadedFiles only after
                        ' DownLoadFile returned without error.
                        For Each FtpFile As String In FtpFiles_RA
                            DownLoadCounter += 1
                            _IsZaltevexSession.OnProcessProgress(DownLoadCounter, "Abruf neue Zahlungsavise " & DownLoadCounter.ToString & " von " & DownloadCount.ToString, DoAbort)
                            ' A user abort leaves DownloadedFiles holding only the files fetched
                            ' so far, in listing order; the server deletion at the end depends on
                            ' that prefix order.
                            If DoAbort Then Exit For
                            Dim LocalRAFile As String = _IsZaltevexSession.DatevSettings.WorkFolder & "\" & FtpFile
                            FtpClient.DownLoadFile(FtpFile, LocalRAFile)
                            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Erfolgreicher Abruf der Datei " & FtpFile & "(" & DownLoadCounter.ToString & " von " & DownloadCount.ToString & ")")
                            'Und selbigen zu den eingelesenen Dateien hinzufügen
                            DownloadedFiles.Add(LocalRAFile)
                        Next
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, DownloadCount.ToString & " Zahlungsavise erfolgreich vom FTP-Server heruntergeladen.")
                        _IsZaltevexSession.OnProcessComplete()
                    Catch ex As Exception
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler beim Download der Zahlungsavise. DownloadCounter = " & DownLoadCounter.ToString & vbNewLine & "Details:" & vbNewLine _
                                                    & ex.ToString)
                        ' Any download failure becomes a SettlementReportReadException; the outer
                        ' Catch then rejects the DataSet changes and rethrows, so no file of this
                        ' batch is read or deleted on the server.
                        Throw New SettlementReportReadException("Fehler in Methode PriretroReader.GetSettlementReports " & ex.Message)
                    End Try
                End If
            End If

            'Einlesen der Debug Importfiles ausfüren
            If DoDebugImport Then
                ' In debug mode DownloadedFiles is replaced by work-folder copies of the RA*.ZIP
                ' files from the debug folder; the originals stay where they are.
                DownloadedFiles = ReadDebugImportFiles()

                If DownloadedFiles Is Nothing OrElse DownloadedFiles.Count = 0 Then
                    'keine Dateien gefunden
                    _Messenger.Message(944).Show(_IsZaltevexSession.MandateSettings.DebugImportFolder)
                    ' Message 944 is shown and GoOn turns False, so nothing is read and Result
                    ' stays 0.
                    GoOn = False
                End If
            End If

            'Einlesen der Dateien (Zahlungsavise)
            If GoOn Then
                ' The debug route is also read with IMPORT_FTP as source. ReadSettlementZIPFiles
                ' throws at the first failing file, which lands in the outer Catch.
                Result = ReadSettlementZIPFiles(DownloadedFiles, IMPORT_FTP)
            End If

            'Archivieren der Dateien (Nur wenn kein Debug-Import geredet wird)
            If Not DoDebugImport Then
                ' Archiving moves the read ZIPs out of the work folder into the archive tree and
                ' shortens each row's ZIPFileName to the bare file name.
                If GoOn Then ArchiveSettlementZIPFiles()
            End If

            'Löschen der Dateien auf dem FTP-Server (Nur, wenn kein Debug-Import aktiv ist)
            'Der Löschvorgang wird vor allem 2x nicht ausgeführt:
            '1. Es gab einen Abruf-Fehler: Dann werden GAR KEINE Files gelöscht
            '2. Option DonotDeleteFTPFiles=True (wenn ein IsZaltevexSession im DebugLogFile-Modus, also im Modus zur Analyse ist)
            If Not DoDebugImport Then
                ' GetRange takes as many server names as files were downloaded, in the same order,
                ' so after a user abort only the files actually fetched and read are removed; for
                ' example, with 5 files listed and an abort after 3 downloads, the first 3 are
                ' deleted.
                If GoOn AndAlso Not _IsZaltevexSession.Parent.DoNoDeleteFTPFiles Then
                    'FTP-Files entfernen
                    DeleteFTPFiles(FtpFiles_RA.GetRange(0, DownloadedFiles.Count))
                End If
            End If
        Catch ex As Exception
            ' DataSet.RejectChanges discards every row added or changed since the AcceptChanges at
            ' the start of the run, so a failed batch leaves no partial import; the original
            ' exception is then rethrown unchanged.
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler beim Abruf, der Verarbeitung oder der Archivierung neuer Zahlungsavise." & vbNewLine _
                                            & "Alle eingelesenen Daten werden verworfen.")
            _IsZaltevexSession.Log.AcceptChanges()
            _IsZaltevexSession.OnProcessFailed()
            _IsZaltevexSession.DataSet.RejectChanges()
            Throw 'Reraise Exception
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Keeps a name when, after Trim and ToUpper, it starts with RA, ends with .ZIP and is at least
    ''' 14 characters long, so that Substring(5, 9), which covers indexes 5 to 13, cannot run past
    ''' the end. The returned list holds the original, untrimmed names.
    ''' </summary>
    Private Function GetSettlementZIPFiles(ByVal CustomerNo As Integer, ByVal FTPFiles As List(Of String)) As List(Of String)
        'aus die Input FTPFiles die RA- Zip-Dateien filtern. Es werden NUR die ZIP-Dateien zurückgegeben, die der übergebenen Mitgliedsnummer entpsrechen.

        Dim ResultList As New List(Of String)

        If FTPFiles IsNot Nothing AndAlso FTPFiles.Count > 0 Then
            For Each FTPFile As String In FTPFiles
                Dim GoOn As Boolean = True
                'Gehört die Datei zu einer Avisdatei?
                Dim TestFtpFile As String = FTPFile.Trim.ToUpper
                If Not TestFtpFile.StartsWith("RA") Then GoOn = False
                If GoOn AndAlso Not TestFtpFile.EndsWith(".ZIP") Then GoOn = False
                If GoOn AndAlso TestFtpFile.Length <= 13 Then GoOn = False

                'Es gibt Avisdateien ohne Mitlgiedsnummer. Das sind Fehlsuchversuche, sie dürfen ignoriert werden.
                'Gehören die FTP-Dateien zu dem angemeldeten Kunden?
                If GoOn Then
                    ' Example: if characters 5 to 13 of the uppercased name read '   12345 ', they
                    ' trim to '12345' and parse to 12345, and the file is kept only when
                    ' CustomerNo is 12345. A blank or non-numeric slot leaves GoOn True, so such
                    ' files are kept whatever the customer number.
                    Dim FileCustomerNo As String = TestFtpFile.Substring(5, 9).Trim
                    If FileCustomerNo.Length > 0 Then
                        Dim iFileCustomerNo As Integer = 0
                        If Int32.TryParse(FileCustomerNo, iFileCustomerNo) Then
                            'Nur Übertragen, wenn die Mitgliedsnummer übereinstimmen
                            If iFileCustomerNo <> CustomerNo Then
                                GoOn = False
                            End If
                        End If
                    End If
                End If

                'Zahlungsavisdatei in Ergebnisliste aufnehmen?
                If GoOn Then ResultList.Add(FTPFile)
            Next
        End If

        Return ResultList
    End Function

    ''' <summary>
    ''' Copies each file of the debug folder whose name body starts with RA and whose extension is
    ''' ZIP (both compared uppercased) into the work folder and returns the work-folder paths;
    ''' copies from earlier runs are overwritten. Unlike the FTP filter, there is no length or
    ''' customer-number check, and subfolders are not searched because Directory.GetFiles is called
    ''' without a search option.
    ''' </summary>
    Private Function ReadDebugImportFiles() As List(Of String)
        'Einlesen der Zahlungsavisdateien aus dem Debugverzeichnis für in das Temp.-Arbeitsverzeichnis
        Dim ResultFiles As New List(Of String)

        'Dateien des Debugverzeichnisses ermitteln
        Dim RawFiles() As String = Directory.GetFiles(_IsZaltevexSession.MandateSettings.DebugImportFolder)

        If RawFiles IsNot Nothing AndAlso RawFiles.Count > 0 Then
            For Each rawFile As String In RawFiles
                Dim FileNameParts As Files.SplitFileNameResult = Files.SplitFileName(rawFile)
                If FileNameParts.FileNameBody.ToUpper.StartsWith("RA") AndAlso FileNameParts.Extension.ToUpper = "ZIP" Then
                    'Dateien in das Arbeitverzeichnis kopieren
                    Dim WorkFileFullName As String = _IsZaltevexSession.DatevSettings.WorkFolder & "\" & FileNameParts.FileNameWithExtension
                    File.Copy(rawFile, WorkFileFullName, True)
                    'Dateien in Output-Datei-Liste aufnehmen
                    ResultFiles.Add(WorkFileFullName)
                End If
            Next
        End If
        Return ResultFiles
    End Function

    ''' <summary>
    ''' Opens its own FTP connection with the session's PriretroSettingsRow and removes the files
    ''' one by one, each in its own RemoveFiles call, so the log names every removed file. The first
    ''' failure logs the file, marks the progress as failed and throws FTPException, which leaves
    ''' the remaining files on the server.
    ''' </summary>
    Private Sub DeleteFTPFiles(ByVal FilesToDelete As List(Of String))
        'Löscht die als FilesToDelete übergebenen Dateien auf dem FTP-Server

        Dim FtpClient As FtpClient = Nothing
        Dim PriretroSettingsRow As dtsIsZaltevexSession.tabPriretroSettingsRow = _IsZaltevexSession.PriretroSettings.PriretroSettingsRow

        Dim DoAbort As Boolean = False
        Dim counter As Integer = 0

        'Verbindung zum FTP-Server herstellen
        Try
            FtpClient = CreateFtpClient(PriretroSettingsRow)
        Catch ex As Exception
        End Try
        'Test, ob Verbindung hergestellt werden konnte
        If FtpClient Is Nothing Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Verbindung zum FTP-Server konnte nicht hergestellt werden.")
            Throw New FTPException("Verbindung zum FTP-Server konnte nicht hergestellt werden.")
        End If

        '#####################################################
        'Dateien entfernen
        _IsZaltevexSession.OnProcessInit("Entferne heruntergeladene Abrechnungsdateien von RAW-Server ...", 0, FilesToDelete.Count, False)

        For Each FTPFile As String In FilesToDelete
            Try
                counter += 1
                _IsZaltevexSession.OnProcessProgress(counter, "Entferne heruntergeladene Dateien von RAW-Server (" & counter.ToString & " von " & FilesToDelete.Count.ToString & ")", DoAbort)
                FtpClient.RemoveFiles(New List(Of String) From {FTPFile})
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Datei " & FTPFile & " wurde vom RAW-Server entfernt.")
            Catch ex As Exception
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "PriretroReader.DeleteFTPFiles. Fehler beim entfernen einer Datei auf dem RAW-Server:" & _
                                                "Dateiname: " & FTPFile & _
                                                "Details:" & ex.Message)
                _IsZaltevexSession.OnProcessFailed()
                Throw New FTPException("Fehler beim Löschen einer Datei auf RAW-FTP-Server.")
            End Try
        Next
        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, FilesToDelete.Count.ToString & " Dateien wurden vom RAW-Server entfernt.")
        _IsZaltevexSession.OnProcessComplete()
    End Sub

    ''' <summary>
    ''' Returns the number of files attempted, counted before each read; a Nothing or empty array
    ''' returns 0 without touching the DataSet. Files are read in array order, and any failure
    ''' rejects all DataSet changes of this call and rethrows.
    ''' </summary>
    Friend Function ReadSettlementZIPFileManually(ByVal SettlementZIPFiles() As String) As Integer
        'Avisdateien aus Dateiauswahlsformular einlesen 
        'Für den Manuellen Dateiimport Datenset vor dem Einlesen initialisieren
        'Imputfiles ist ein Array der Eingabedateien


        Dim Result As Integer = 0

        If SettlementZIPFiles IsNot Nothing AndAlso SettlementZIPFiles.Count > 0 Then

            _IsZaltevexSession.OnProcessInit("Vorbereitung", 0, SettlementZIPFiles.Length, False)
            _IsZaltevexSession.ClearForImport() 'Löschen aller Zahlungsadten, die bereits übertragen wurden (komplett). Diese Sätze werden von der View ausgeblendet.
            _IsZaltevexSession.DataSet.AcceptChanges()

            Try
                Dim UserCancel As Boolean = False
                For Each SelectedFile As String In SettlementZIPFiles
                    Result += 1
                    _IsZaltevexSession.OnProcessProgress(Result, "Lese Zaltevex " & Result.ToString & " von " & SettlementZIPFiles.Length.ToString, UserCancel)
                    ' Each file is read from the location the user selected, and
                    ' ReadSettlementZIPFile stores that full path in ZIPFileName;
                    ' ArchiveSettlementZIPFiles below therefore moves the selected files into the
                    ' archive rather than copying them.
                    ReadSettlementZIPFile(SelectedFile, IMPORT_MANUAL)
                Next
                'Eingelesene Dateien archivieren
                ArchiveSettlementZIPFiles()

                'Eingable Zahlungsavise OK
                _IsZaltevexSession.DataSet.AcceptChanges()
                ' By this point the new rows and their archive paths have been committed by
                ' AcceptChanges, so a RejectChanges in a later run can no longer remove them.
                _IsZaltevexSession.OnProcessComplete()
            Catch ex As Exception
                _IsZaltevexSession.DataSet.RejectChanges()
                _IsZaltevexSession.OnProcessFailed()
                Throw
            End Try

        End If

        Return Result
    End Function

    ''' <summary>
    ''' Extracts at most one entry with extension ASC and at most one entry whose name starts with
    ''' ABR and has extension PDF into UnzipFolder, naming each target from FileNameWithExtension of
    ''' the entry's FullName; all other entries are ignored. A second match of either kind throws,
    ''' possibly after the first has already been extracted. ExtractToFile is called without
    ''' overwrite, so the folder must not already hold a file of that name, which is why
    ''' ReadSettlementZIPFile empties it first.
    ''' </summary>
    Public Function UnzipSettlementFile(ByVal SettlementFileFullName As String, ByVal UnzipFolder As String) As UnzipSettlementFileResult
        'Entpacken der Settlement-File-ZIP-Datei
        Dim ResultAscFileName As String = "" 'Ergebnis: Generierter Filename der ausgelesenen Ascii-Datei
        Dim ResultPDFFileName As String = "" 'Ergebnis: Generierter Filename der ausgelesenen PDF-Datei

        Dim AscFileCount As Integer = 0
        Dim PDFFileCount As Integer = 0

        Using zip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(SettlementFileFullName)
            For Each entry As ZipArchiveEntry In zip.Entries
                Dim FileNameParts As Files.SplitFileNameResult = Files.SplitFileName(entry.FullName)

                'Test, ob es sich um eine ASC-Datei handelt?
                If FileNameParts.Extension.ToUpper = "ASC" Then
                    'Erlaube nur eine ASC_Datei
                    AscFileCount += 1
                    If AscFileCount > 1 Then
                        Throw New ApplicationException("Die Abrechnungsdatei " & SettlementFileFullName & " enthält mehrere ASC-Dateien!")
                    End If
                    ResultAscFileName = UnzipFolder & "\" & FileNameParts.FileNameWithExtension
                    entry.ExtractToFile(ResultAscFileName)
                End If

                'Test, ob es sich um eine Abrechnungs-PDF-Datei handelt?
                If FileNameParts.FileName.ToUpper.StartsWith("ABR") AndAlso FileNameParts.Extension.ToUpper = "PDF" Then
                    'Erlaube nur eine ABR-PDF-Datei
                    PDFFileCount += 1
                    If PDFFileCount > 1 Then
                        Throw New ApplicationException("Die Abrechnungsdatei " & SettlementFileFullName & " enthält mehrere ABR-PDF-Dateien!")
                    End If
                    ResultPDFFileName = UnzipFolder & "\" & FileNameParts.FileNameWithExtension
                    entry.ExtractToFile(ResultPDFFileName)
                End If

            Next
        End Using
        Dim Result As New UnzipSettlementFileResult
        Result.AscFileName = ResultAscFileName
        Result.PDFFileName = ResultPDFFileName
        Return Result
    End Function

    ''' <summary>
    ''' Reads the given ZIP paths in order through ReadSettlementZIPFile and counts each success;
    ''' because any failure throws out of the loop, a normal return always equals the list count.
    ''' ImportSource selects the opening log line (IMPORT_MANUAL writes none) and is passed on to
    ''' each new row.
    ''' </summary>
    Private Function ReadSettlementZIPFiles(ByVal SettlementZIPFiles As List(Of String), ByVal ImportSource As String) As Integer
        'Einlesen der als Input übergebenen Zaltevex-Dateiern
        'ImportSource = Woher stammen die Dateien

        Dim Result As Integer = 0
        _IsZaltevexSession.OnProcessInit("Einlesen der neuen Zahlungsavise", 0, SettlementZIPFiles.Count, False)
        Select Case ImportSource
            Case IMPORT_FTP
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Einlesen der heruntergeladenen Zahlungsavis-Dateien")
            Case IMPORT_Archiv
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Einlesen der Zahlungsavis-Dateien")
        End Select

        Dim ReadCouner As Integer = 0
        Dim UserCancel As Boolean = False
        For Each SettlementZIPFileName As String In SettlementZIPFiles
            ReadCouner += 1
            _IsZaltevexSession.OnProcessProgress(ReadCouner, "Einlesen Zahlungsavis " & ReadCouner.ToString & " von " & SettlementZIPFiles.Count.ToString, UserCancel)
            ReadSettlementZIPFile(SettlementZIPFileName, ImportSource)
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, SettlementZIPFileName & " (" & ReadCouner.ToString & " von " & SettlementZIPFiles.Count.ToString & ") wurde erfolgreich eingelesen.")
            Result += 1
        Next
        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, SettlementZIPFiles.Count.ToString & " Zahlungsavis-Dateien wurde erfolgreich eingelesen.")
        _IsZaltevexSession.OnProcessComplete()
        Return Result
    End Function

    ''' <summary>
    ''' Imports one ZIP: unzips it into the temp work folder, reads the PDF totals into a new
    ''' tabSettlementReports row, and replaces an earlier import of the same bare ZIP name. It then
    ''' parses the ASC file line by line into file-header, header and discount-info rows and
    ''' compares the summed discounts with the PDF values. Returns the new settlement row; failures
    ''' during ASC parsing are logged with the ASC name and line number and rethrown as
    ''' SettlementReportReadException.
    ''' </summary>
    Friend Function ReadSettlementZIPFile(ByVal SettlementZIPFileName As String, ImportSource As String) As dtsIsZaltevexSession.tabSettlementReportsRow
        'Einlesen einer einzelnen ZIP-Datei abr.+rechn.datum

        Dim ResultSettlementReportRow As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing

        Dim StreamReader As StreamReader = Nothing
        Dim StreamWriter As StreamWriter = Nothing
        ' Code page 1252 is used both for reading the ASC file and for writing the optional CSV
        ' log.
        Dim Encoding As Encoding = System.Text.Encoding.GetEncoding(1252)
        Dim LineCounter As Integer = 0
        Dim LogCSV_Import As Boolean = False
        Dim ResultLogFileName As String = ""

        'Temp-Arbeitsverzeichnis leeren
        _IsZaltevexSession.ClearTempWorkFolder()

        'Die ZIP-Datei entpacken und die Ascii-Datei ermitteln
        Dim UnzipResult As UnzipSettlementFileResult 'Initialisiert in UnzipSettlementFile
        Dim ImportAscFileName As String
        ' The temp folder is emptied first because UnzipSettlementFile extracts without
        ' overwriting, and a leftover ASC or PDF from the previous file would make extraction
        ' fail.
        UnzipResult = UnzipSettlementFile(SettlementZIPFileName, _IsZaltevexSession.DatevSettings.TempWorkFolder)
        ImportAscFileName = UnzipResult.AscFileName

        'Test ob ein Filename als Ergebnis geliefert wurde >>> Zip-File enthält keine ASC-Datei
        If ImportAscFileName.Trim.Length = 0 Then
            ' A ZIP without an ASC entry is rejected before any settlement row is created.
            Throw New ApplicationException("Die Abrechnungsdatei " & SettlementZIPFileName & " enthält keine .ASC-Datei")
        End If

        'Infos aus dem PDF-Abrechnungsbeleg einlesen
        Dim PDFInfoItem As SettlementPDFInfoItem = Nothing
        Try
            ' An empty PDFFileName (no ABR PDF in the ZIP) is passed on as well; whatever
            ' GetSettlementPDFInfoItem throws is logged and turned into
            ' SettlementReportReadException.
            PDFInfoItem = GetSettlementPDFInfoItem(UnzipResult.PDFFileName)
        Catch ex As Exception
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Unerwarteter Fehler beim Auslesen der Informationen aus dem Abrechnungs-PDF." & vbNewLine & _
                           "Dateiname:" & UnzipResult.PDFFileName & vbNewLine & _
                           "Details:" & ex.Message)
            Throw New SettlementReportReadException("Fehler beim Auslesen PDF.")
        End Try

        'Avisinformationen aus dem PDF in Datensatz übergeben tabSettlementReports 
        Dim SettlementZIPFileNamePart As Files.SplitFileNameResult = Files.SplitFileName(SettlementZIPFileName)

        'Gibt es für den Zaltevex (ZIP-Datei) bereits einen Eintrag in tabSettlementReports?
        '(Der Importfilename sollte immer der gleiche sein)
        Dim ExistingSettlementReportRecord As dtsIsZaltevexSession.tabSettlementReportsRow
        Dim ImportFileName As String = SettlementZIPFileNamePart.FileNameWithExtension.Trim.ToUpper
        ' ImportFileName is the trimmed, uppercased bare name, so a row matches only if its stored
        ' ZIPFileName is also a bare name; that is the form ArchiveSettlementZIPFiles leaves on
        ' archived rows.
        ExistingSettlementReportRecord = _IsZaltevexSession.DataSet.tabSettlementReports.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ZIPFileName.Trim.ToUpper = ImportFileName).FirstOrDefault

        'Wurde für diesen Zaltevex bereits ein Import durchgeführt:
        If ExistingSettlementReportRecord IsNot Nothing Then
            'Replace: Löschen aller Datensätze, die mit diesem Zaltevex zusammenhängen
            _IsZaltevexSession.SettlementReports.DeleteSettlement(ExistingSettlementReportRecord, False)
        End If

        'Neuen leeren SettlementReport-Row definieren und mit Daten füllen
        ResultSettlementReportRow = _IsZaltevexSession.DataSet.tabSettlementReports.NewtabSettlementReportsRow
        ' Dates and per-rate discount sums come from the PDF. SettlementFileNo is filled from the
        ' file header later, and TotalStatus -1 stays until SetSettlementReportTotalStatus runs at
        ' the end. ZIPFileName holds the full path given, which ArchiveSettlementZIPFiles later
        ' moves and shortens.
        With ResultSettlementReportRow
            .Decade = PDFInfoItem.Dekade
            .SettlementDate = PDFInfoItem.VoucherDate
            .DateFrom = PDFInfoItem.DateFrom
            .DateTo = PDFInfoItem.DateTo
            .TotalPaymentAmount = PDFInfoItem.TotalPaymentAmount
            .ScontoAmountFullVAT16 = PDFInfoItem.ScontoAmountFullVAT16
            .ScontoAmountRedVAT5 = PDFInfoItem.ScontoAmountRedVAT5
            .ScontoAmountFullVAT19 = PDFInfoItem.ScontoAmountFullVAT19
            .ScontoAmountRedVAT7 = PDFInfoItem.ScontoAmountRedVAT7
            .ScontoAmountNoVAT = PDFInfoItem.ScontoAmountNoVAT
            .ScontoTotalAmount = PDFInfoItem.TotalScontoAmount
            .PaymentDate = Nothing

            'Priretro
            .SettlementFileNo = 0
            .ArchiveFolder = ""
            .ImportDate = Now
            .ImportSource = ImportSource
            .DatevBatchName = ""
            .DatevBatchDate = Nothing
            .DatevImportedDate = Nothing
            .DatevKrStapVProtocol = ""
            .DatevImportProtocol = ""
            .ZIPFileName = SettlementZIPFileName
            .LogFileName = ""
            .SortOrder = 0
            .MappedComplete = False
            .KeepInView = True
            .TotalStatus = -1 'Status noch nicht definiert
            .TotalStatusInfo = "Status wurde noch nicht festgelegt"
        End With
        ' The row is added before parsing starts, so its ID can key the file-header row. If
        ' parsing fails the row stays in the table, and GetSettlementReports and
        ' ReadSettlementZIPFileManually discard it through RejectChanges.
        _IsZaltevexSession.DataSet.tabSettlementReports.AddtabSettlementReportsRow(ResultSettlementReportRow)

        'Datensätze aus Abrechnungs-ASCII-Datei einlesen
        Try
            ' CreateSettlementFileReadLog on the parent turns on a tab-separated CSV in the work
            ' folder that lists each invoice's discount split and the file totals.
            LogCSV_Import = _IsZaltevexSession.Parent.CreateSettlementFileReadLog

            'Portionierung nach Sconto-Type aktuell nur bei Priretro
            Dim FileScontoPortionNoVAT As Decimal = 0
            Dim FileScontoPortionRedVAT7 As Decimal = 0
            Dim FileScontoPortionFullVAT19 As Decimal = 0
            Dim FileScontoPortionFullVAT16 As Decimal = 0
            Dim FileScontoPortionRedVAT5 As Decimal = 0
            Dim FileScontoTotalAmount As Decimal = 0

            If LogCSV_Import Then
                'Detailierten Protokoll erstellen
                Dim PriretroFullFileNameParts As Files.SplitFileNameResult = Files.SplitFileName(ImportAscFileName)
                ' The log name is the ASC name body plus _LOG.CSV in the work folder; an older log
                ' of that name is deleted first and the writer opens the file without appending.
                ResultLogFileName = _IsZaltevexSession.DatevSettings.DatevSettingsRow.WorkFolder & "\" & PriretroFullFileNameParts.FileNameBody & "_LOG.CSV"
                'ggf. vorhandene Log-Datei entfernen
                If File.Exists(ResultLogFileName) Then File.Delete(ResultLogFileName)

                StreamWriter = New StreamWriter(ResultLogFileName, False, Encoding)
                StreamWriter.WriteLine("Rechnungs-Nr:" & vbTab & "Rechnungs-Datum" & vbTab & "Skto. Regelsteuer" & vbTab & "Skto erm. Steuer" & vbTab & "Skto. ohne Steuer" & vbTab & "Skto. Gesamt")
            End If

            StreamReader = New StreamReader(ImportAscFileName, Encoding)

            Dim SettlementReportID As Integer = ResultSettlementReportRow.ID
            '---------------------------------------------------------------------------------------------
            'Dateikopf einlesen
            Dim Line As String = ""
            LineCounter += 1
            ' The first line must be the D record: GetDateiKopfRow throws on any other record
            ' type, and an empty file makes ReadLine return Nothing, which fails in Split and is
            ' reported by the Catch.
            Line = StreamReader.ReadLine
            Dim SettlementReportFileHeaderRow As dtsIsZaltevexSession.tabSettlementReportFileHeadersRow = GetDateiKopfRow(ResultSettlementReportRow.ID, Line)
            _IsZaltevexSession.DataSet.tabSettlementReportFileHeaders.AddtabSettlementReportFileHeadersRow(SettlementReportFileHeaderRow)
            'Grundlegende Validitätsprüfung des eingelesenen Dateikopfes vornehmen
            If Not IsFileHeaderValid(SettlementZIPFileName, SettlementReportFileHeaderRow) Then Throw New SettlementReportReadException("Die Dateikopfdaten der Datei " & ImportAscFileName & " sind ungültig!")

            'Zaltevex-Lfd-Nr übertragen (Priretro-Type)
            ResultSettlementReportRow.SettlementFileNo = SettlementReportFileHeaderRow.LfdNr

            ' IsFileHeaderValid has already limited FileVersion to 1.3 or 1.5, which the K branch
            ' below dispatches on.
            Dim FileVersion As String = SettlementReportFileHeaderRow.DateiVersion
            Dim SettlementReportFileHeaderID As Integer = SettlementReportFileHeaderRow.ID

            '------------------------------------------------------------------------------------
            'Einlesen der Kopfdaten und aufzeichnung der Skontoinformationen

            While Not StreamReader.EndOfStream
                LineCounter += 1
                Line = StreamReader.ReadLine
                ' The record type is the first character of the line, and records other than K
                ' fall through the Select unused. An empty line throws in Substring and is
                ' reported with its line number by the Catch.
                Dim LineType As String = Line.Substring(0, 1).Trim.ToUpper


                Select Case LineType
                    Case "K" 'Kopfdaten
                        Dim SettlementReportHeaderRow As dtsIsZaltevexSession.tabSettlementReportHeadersRow = Nothing
                        Select Case FileVersion
                            Case RAWFileVersion_1_3 : SettlementReportHeaderRow = GetKopfDaten_V_1_3(SettlementReportFileHeaderID, Line)
                            Case RAWFileVersion_1_5 : SettlementReportHeaderRow = GetKopfDaten_V_1_5(SettlementReportFileHeaderID, Line)
                            Case Else : Throw New SettlementReportReadException("Priretroreader.ReadSettlementZipFile - unbekannte Dateiart / Version-Kopfdaten unbekannt.")
                        End Select

                        'Fremdwährungstest (MasterCHLD unterstützt keine Fremdwährung)
                        If SettlementReportHeaderRow.Waehrung <> "EUR" Then
                            ' Any currency other than EUR aborts the whole file; the check runs
                            ' before the header row is added to the table.
                            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Die Rechnung-Nr. " & SettlementReportHeaderRow.RechnungsNummerLieferant & " vom " & Format(SettlementReportHeaderRow.Rechnungsdatum, "dd.MM.yyyy") & " wurde in " & SettlementReportHeaderRow.Waehrung & " ausgestellt." & vbNewLine & _
                                                            " Der Konverter unterstützt aktuell nur Rechnungen in EUR." & vbNewLine & _
                                                            " Bitte wenden Sie sich an die ixnovia - Kundenbetreuung.")
                            Throw New SettlementReportReadException("Rechnung in Fremdwährung")
                        End If

                        'Alles Ok > SettlementReportHeader anfügen
                        _IsZaltevexSession.DataSet.tabSettlementReportHeaders.AddtabSettlementReportHeadersRow(SettlementReportHeaderRow)

                        'Skontoinformationen ermitteln
                        Dim ScontoInfo As dtsIsZaltevexSession.tabSettlementReportHeaderScontoInfosRow = GetScontoInfo(SettlementReportHeaderRow)
                        ' GetScontoInfo reports the problems it detects in InvalidateInfo rather
                        ' than throwing. That text is logged as a warning while the row and its
                        ' amounts are still added and summed, so whether the file passes is
                        ' decided by the control-sum comparison below.
                        If ScontoInfo.InvalidateInfo.Length > 0 Then _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, ScontoInfo.InvalidateInfo)
                        _IsZaltevexSession.DataSet.tabSettlementReportHeaderScontoInfos.AddtabSettlementReportHeaderScontoInfosRow(ScontoInfo)

                        'eingelesene Skontoinformation ins Log übertragen
                        If LogCSV_Import Then
                            Dim LogLine As String = ""
                            ' Columns: invoice number, date, then the amounts for 16 %, 5 %, 19 %,
                            ' 7 %, no VAT and the total, in that order.
                            LogLine = ScontoInfo.Rechnungsnummer.ToString & vbTab & _
                                     Format(ScontoInfo.Rechnungsdatum, "dd.MM.yyyy") & vbTab & _
                                     Format(ScontoInfo.ScontoAmountFullVAT16, "#0.00") & vbTab & _
                                     Format(ScontoInfo.ScontoAmountRedVAT5, "#0.00") & vbTab & _
                                     Format(ScontoInfo.ScontoAmountFullVAT19, "#0.00") & vbTab & _
                                     Format(ScontoInfo.ScontoAmountRedVAT7, "#0.00") & vbTab & _
                                     Format(ScontoInfo.ScontoAmountNoVAT, "#0.00") & vbTab & _
                                     Format(ScontoInfo.ScontoTotalAmount, "#0.00")

                            StreamWriter.WriteLine(LogLine)
                        End If

                        'Skontoinformationen übertragen
                        FileScontoPortionFullVAT16 += ScontoInfo.ScontoAmountFullVAT16
                        ' Running per-rate sums over all K records, compared with the PDF values
                        ' stored on the settlement row after the last line has been read.
                        FileScontoPortionRedVAT5 += ScontoInfo.ScontoAmountRedVAT5
                        FileScontoPortionFullVAT19 += ScontoInfo.ScontoAmountFullVAT19
                        FileScontoPortionRedVAT7 += ScontoInfo.ScontoAmountRedVAT7
                        FileScontoPortionNoVAT += ScontoInfo.ScontoAmountNoVAT
                        FileScontoTotalAmount += ScontoInfo.ScontoTotalAmount
                End Select
            End While

            'letzte Zeile (Sconto-Endsummen) in das Log einbringen
            If LogCSV_Import Then
                ' The totals line follows a separate label line and starts with two empty tab
                ' cells under the number and date columns.
                StreamWriter.WriteLine("Gesamtsummen")
                Dim LogLine As String = ""
                LogLine = vbTab & vbTab & _
                         Format(FileScontoPortionFullVAT16, "#0.00") & vbTab & _
                         Format(FileScontoPortionRedVAT7, "#0.00") & vbTab & _
                         Format(FileScontoPortionFullVAT19, "#0.00") & vbTab & _
                         Format(FileScontoPortionRedVAT5, "#0.00") & vbTab & _
                         Format(FileScontoPortionFullVAT16, "#0.00") & vbTab & _
                         Format(FileScontoPortionNoVAT, "#0.00") & vbTab & _
                         Format(FileScontoTotalAmount, "#0.00")

                StreamWriter.WriteLine(LogLine)
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.EmptyLine, "")
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Debuginfo: Logfile " & ResultLogFileName & " erzeugt.")
            End If


            '------------------------------------------------------------------------------------
            'Vergleich der eingelesenen Skontoinformationen mit den Skontoinformationen aus dem Abrechnungs-PDF

            Dim ErrorFound As Boolean = False
            ' Each test below compares a file sum with the PDF value on the settlement row by
            ' exact Decimal equality, so any difference, even 0.01, counts. ErrorInfo is
            ' overwritten by each failing test, so the log shows only the last failure in test
            ' order; for example, a total mismatch together with a 19 % mismatch reports only the
            ' 19 % text.
            Dim LogMessage As String = "Fehler beim einlesen der Datei " & SettlementZIPFileName & vbNewLine & "-> " & ImportAscFileName
            Dim ErrorInfo As String = ""

            'test #1
            If FileScontoTotalAmount <> ResultSettlementReportRow.ScontoTotalAmount Then
                ErrorInfo = "Der Skonto-Gesamtbetrag aus der Datei (" & Format(FileScontoTotalAmount, "###,###,##0.00") & _
                            ") stimmt nicht mit dem Skonto-Gesamtbetrag aus dem Abrechnungs-PDF (" & Format(ResultSettlementReportRow.ScontoTotalAmount, "###,###,##0.00") & ") überein."
                ErrorFound = True
            End If

            'test #2
            If FileScontoPortionNoVAT <> ResultSettlementReportRow.ScontoAmountNoVAT Then
                ' When the PDF printed only a 'Skonto gesamt' line, its per-rate fields stay 0, so
                ' any file discount assigned to a rate fails this test and the rate tests after
                ' it.
                ErrorInfo = "Der Skonto-Betrag 0% USt. aus der Datei (" & Format(FileScontoPortionNoVAT, "###,###,##0.00") & _
                            ") stimmt nicht mit dem Skonto-Betrag 0% USt. aus dem Abrechnungs-PDF (" & Format(ResultSettlementReportRow.ScontoAmountNoVAT, "###,###,##0.00") & ") überein."
                ErrorFound = True
            End If

            'test #3 
            If FileScontoPortionRedVAT5 <> ResultSettlementReportRow.ScontoAmountRedVAT5 Then
                ErrorInfo = "Der Skonto-Betrag ermäßigte USt. (5%)  aus der Datei (" & Format(FileScontoPortionRedVAT5, "###,###,##0.00") & _
                            ") stimmt nicht mit dem Skonto-Betrag ermäßigte USt. (5%) aus dem Abrechnungs-PDF (" & Format(ResultSettlementReportRow.ScontoAmountRedVAT5, "###,###,##0.00") & ") überein."
                ErrorFound = True
            End If

            'test #4
            If FileScontoPortionFullVAT16 <> ResultSettlementReportRow.ScontoAmountFullVAT16 Then
                ErrorInfo = "Der Skonto-Betrag volle USt. (16%) aus der Datei (" & Format(FileScontoPortionFullVAT16, "###,###,##0.00") & _
                            ") stimmt nicht mit dem Skonto-Betrag volle USt. (15%) aus dem Abrechnungs-PDF (" & Format(ResultSettlementReportRow.ScontoAmountFullVAT16, "###,###,##0.00") & ") überein."
                ErrorFound = True
            End If

            'test #5
            If FileScontoPortionRedVAT7 <> ResultSettlementReportRow.ScontoAmountRedVAT7 Then
                ErrorInfo = "Der Skonto-Betrag ermäßigte USt. (7%)  aus der Datei (" & Format(FileScontoPortionRedVAT7, "###,###,##0.00") & _
                            ") stimmt nicht mit dem Skonto-Betrag ermäßigte USt. (7%) aus dem Abrechnungs-PDF (" & Format(ResultSettlementReportRow.ScontoAmountRedVAT7, "###,###,##0.00") & ") überein."
                ErrorFound = True
            End If


            'test #6
            If FileScontoPortionFullVAT19 <> ResultSettlementReportRow.ScontoAmountFullVAT19 Then
                ErrorInfo = "Der Skonto-Betrag volle USt. (19%) aus der Datei (" & Format(FileScontoPortionFullVAT19, "###,###,##0.00") & _
                            ") stimmt nicht mit dem Skonto-Betrag volle USt. (19%) aus dem Abrechnungs-PDF (" & Format(ResultSettlementReportRow.ScontoAmountFullVAT19, "###,###,##0.00") & ") überein."
                ErrorFound = True
            End If

            'Fehler aufgetreten?
            If ErrorFound Then
                'Fehler eingetretten: Abbruch
                Dim LogLevel As ErrorLogLevels = ErrorLogLevels.Failure

                'Debug-Prüfung: Übergeheb Kontrollsummenprüfung
                If _IsZaltevexSession.DoNotCheckControlAmounts Then
                    ' With DoNotCheckControlAmounts set, the mismatch is logged as a warning and
                    ' the import goes on; this notice is written again for each file that has a
                    ' mismatch.
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, _
                                                    "Die Kontrollsummenprüfung wurde deaktiviert (Benutzer:" & My.User.Name & ")" & vbNewLine & _
                                                    "Ixnovia GmbH übernimmt für die erzeugten Buchungen KEINE HAFTUNG!!" & vbNewLine & _
                                                    "Die folgenden Kontrollsummenfehler führen nicht mehr zum Abbruch des Verarbeitungsvorgangs, sondern werden nur noch als Warnung angezeigt!")
                    LogLevel = ErrorLogLevels.Warning
                    ErrorFound = False
                End If

                _IsZaltevexSession.Log.AddLogEntry(LogLevel, LogMessage & vbNewLine & ErrorInfo)
                If ErrorFound Then
                    'Kontrollsummenprüfung setzt "Scharf": Fehler werfen
                    Throw New SettlementReportReadException("PriretroReader.ReadSettlementZIPFile. Fehler bei Kontrollsummenvergleich.")
                End If
            End If

            ' LineCounter is reset so that a failure in the closing steps is not reported with a
            ' line number.
            LineCounter = 0
            StreamReader.Close()
            StreamReader.Dispose()

            If StreamWriter IsNot Nothing Then
                StreamWriter.Close()
                StreamWriter.Dispose()
            End If

            'Temp-Arbeitsverzeichnis leeren
            _IsZaltevexSession.ClearTempWorkFolder()

            'Gesamtstatus in RawImportRecord eintragen
            _IsZaltevexSession.SettlementReports.SetSettlementReportTotalStatus(ResultSettlementReportRow)

        Catch ex As Exception
            ' The streams are closed before the temp folder is cleared, with a 500 ms pause to let
            ' file handles go. The log receives the last line read and the original message, while
            ' the thrown SettlementReportReadException carries only the ASC name.
            If StreamWriter IsNot Nothing Then
                StreamWriter.Close()
                StreamWriter.Dispose()
            End If
            If StreamReader IsNot Nothing Then
                StreamReader.Close()
                StreamReader.Dispose()
            End If
            'manchmal ist die Freigabe der Dateihandles  zu langsam. 
            Threading.Thread.Sleep(500)
            _IsZaltevexSession.ClearTempWorkFolder()
            'Errorlog zusammenbauen
            Dim LogMessage As String = "Unerwarteter Fehler beim Einlesen der ASC-Datei " & ImportAscFileName
            If LineCounter > 0 Then LogMessage &= vbNewLine & "Zeile: " & LineCounter.ToString
            LogMessage &= vbNewLine & "Details: PriretroReader.ReadSettlementFile, " & ex.Message
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, LogMessage)
            Throw New SettlementReportReadException("Fehler beim Einlesen der Datei " & ImportAscFileName)
        End Try

        Return ResultSettlementReportRow
    End Function

    ''' <summary>
    ''' Moves the ZIP of each non-deleted settlement row whose ArchiveFolder is empty into
    ''' ArchiveRootFolder\&lt;year&gt;\&lt;month&gt; of its SettlementDate, creating the folders as
    ''' needed, then stores the month folder and the bare file name on the row. Returns those bare
    ''' names; with nothing to archive it returns an empty list and raises no progress events.
    ''' </summary>
    Private Function ArchiveSettlementZIPFiles() As List(Of String)
        'Archivieren der eingelesenen, noch nicht archivierten Zahlungsavis-Dateien
        'Im Debug > Manueller Import wird die Archivierungsfunktion nicht ausgeführt, da im Debug-Verzeichniss zu archivierende Dateien sein könnten

        Dim ResultFiles As New List(Of String)
        Dim UserCancel As Boolean = False

        '#####################################################
        'Dateien Archivieren
        'Ermitteln der Input-Dateien, die zum archivieren anstehen
        Dim FilesToArchive As List(Of dtsIsZaltevexSession.tabSettlementReportsRow) = _IsZaltevexSession.DataSet.tabSettlementReports.
                                                                                  Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ArchiveFolder.Trim.Length = 0).
                                                                                  ToList

        Dim DataRow As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        Try
            If FilesToArchive IsNot Nothing AndAlso FilesToArchive.Count > 0 Then
                _IsZaltevexSession.OnProcessInit("Archiviere RA-Zahlungsavise ... ", 0, FilesToArchive.Count, False)
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Eingelesene Zahlungsavise werden archiviert")

                'Kopieren der eingelesenen Dateien in das Archiv
                Dim Counter As Integer = 0
                Dim ArchiveRootFolder As String = _IsZaltevexSession.PriretroSettings.PriretroSettingsRow.ArchiveRootFolder

                For Each DataRow In FilesToArchive
                    Dim SettlementReportFullFileNameParts As Files.SplitFileNameResult = Files.SplitFileName(DataRow.ZIPFileName)
                    ' The month is not zero-padded, so a settlement dated in March goes to the
                    ' folder 3, not 03.
                    Dim YearFolder As String = ArchiveRootFolder & "\" & DataRow.SettlementDate.Year.ToString
                    If Not Directory.Exists(YearFolder) Then Directory.CreateDirectory(YearFolder)
                    Dim MonthFolder As String = YearFolder & "\" & DataRow.SettlementDate.Month.ToString
                    If Not Directory.Exists(MonthFolder) Then Directory.CreateDirectory(MonthFolder)
                    'Datei im Archiv-Filesystem
                    Dim ArchivFileName As String = MonthFolder & "\" & SettlementReportFullFileNameParts.FileNameWithExtension
                    Counter += 1
                    _IsZaltevexSession.OnProcessProgress(Counter, "Archiviere RA-Zahlungsavis " & Counter.ToString & " von " & FilesToArchive.Count.ToString, UserCancel)

                    'Nur Archivieren, wenn noch nicht geschehen
                    If DataRow.ZIPFileName <> ArchivFileName Then
                        'Archiviervorgang noch nicht ausgeführt
                        If File.Exists(ArchivFileName) Then
                            File.Delete(ArchivFileName)
                        End If
                        File.Move(DataRow.ZIPFileName, ArchivFileName)
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Archiviere " & Counter.ToString & " von " & FilesToArchive.Count.ToString & "Zahlungsavis-Dateien" & vbNewLine _
                                                    & DataRow.ZIPFileName & vbNewLine _
                                                    & " nach  " & ArchivFileName)
                    End If
                    DataRow.ArchiveFolder = MonthFolder
                    DataRow.ZIPFileName = SettlementReportFullFileNameParts.FileNameWithExtension 'Archivierte Dateien sind auf ihren Dateinamen Relatv zum Archivverzeichnis (PriretroSettings.ArchivRootfolder)
                    ResultFiles.Add(DataRow.ZIPFileName)
                Next
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Eingelesene Zahlungsavise wurden erfolgreich archiviert (" & FilesToArchive.Count.ToString & " Zahlungsavis-Datei (en))")
                _IsZaltevexSession.OnProcessComplete()
            End If
        Catch ex As Exception
            ' DataRow is declared outside the loop so the log can name the row that was being
            ' processed when the failure happened.
            _IsZaltevexSession.OnProcessFailed()
            Dim LogMessage As String = "Fehler beim Archivieren eines RA-Zahlungsavis-ZIP-Files."
            If DataRow IsNot Nothing Then LogMessage &= vbNewLine & "Dateiname:" & DataRow.ZIPFileName
            LogMessage &= vbNewLine & "Details: PriretroReader.ArchiveSettlementZIPFiles " & ex.Message

            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, LogMessage)
            Throw New SettlementReportReadException("Fehler beim Archivieren")
        End Try

        Return ResultFiles
    End Function

    ''' <summary>
    ''' If the session holds no detail rows for the settlement, the archived ZIP is copied to the
    ''' work folder and imported again; otherwise the existing row is reset to an unprocessed state.
    ''' The returned row is the one to continue with: a new row in the first case, the passed row in
    ''' the second.
    ''' </summary>
    Friend Function ReadSettlementFromArchive(ByVal Settlement As dtsIsZaltevexSession.tabSettlementReportsRow) As dtsIsZaltevexSession.tabSettlementReportsRow
        'Wenn noch keine Bewegungsdaten existieren, dann aus dem Archiv holen, andernfalls die vorhandenen Daten weiterverrarbeiten
        Dim Result As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing

        'Evtl. noch nicht ausgewertete Archivinformationen auswerten
        _IsZaltevexSession.SettlementReports.UpdateSettlementArchivInfos()

        If Not _IsZaltevexSession.SettlementReports.AreDetailInformationsAvailable(Settlement.ID) Then
            'Datei aus dem Archiv in den Fileimport einlesen
            'Benötigte Variablen
            Dim RAWFileArchivFolder As String = Settlement.ArchiveFolder
            Dim RAWFileName As String = Settlement.ZIPFileName
            Dim RAWFileArchivFileName As String = RAWFileArchivFolder & "\" & RAWFileName
            Dim LocalRAWFileName As String
            'Test ob die Datei im Archivverzeichniss vorhanden ist
            If Not File.Exists(RAWFileArchivFileName) Then
                ' A missing archive file is logged and thrown before anything is copied.
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "PriretroReader.ReadSettlementFromArchive. Die Abrechnungsdatei für das Zaltevex Dekade " & vbNewLine & _
                                                                            Settlement.Decade.ToString & vbNewLine & _
                                                                            RAWFileArchivFileName & vbNewLine & _
                                                                            " ist nicht mehr vorhanden!")
                Throw New SettlementReportReadException("ZIP-File nicht mehr in Archiv vorhanden.")
            End If

            'Datei in das Arbeitsverzeichnis kopieren
            LocalRAWFileName = _IsZaltevexSession.DatevSettings.WorkFolder & "\" & RAWFileName
            ' The copy overwrites a work-folder file of the same name; the archive file itself
            ' stays in place.
            File.Copy(RAWFileArchivFileName, LocalRAWFileName, True)

            'Datei aus dem Archiv einlesen
            Result = _IsZaltevexSession.PriretroReader.ReadSettlementZIPFile(LocalRAWFileName, IMPORT_Archiv)
            ' Restoring the archive folder and bare name marks the new row as archived, so
            ' ArchiveSettlementZIPFiles skips it and the work-folder copy is never moved into the
            ' archive.
            Result.ArchiveFolder = RAWFileArchivFolder
            Result.ZIPFileName = RAWFileName 'Archivierte Dateien werden ohne Pfad gespeichert (relativ zum Archivverzeichnis)

            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Die Abrechnungsdatei " & Result.ZIPFileName & " wurde aus dem Archiv erneut eingelesen.")
        Else
            '#################################################################
            'Informationsdatensätze existieren bereits

            'tabSettlementReports
            Dim DefaultDateTime As New Date

            ' New Date is the default Date value and stands for 'not set' in the batch and import
            ' dates. The status, mapping and protocol fields are reset so the settlement can be
            ' processed again from its existing detail rows.
            With Settlement
                .DatevBatchDate = DefaultDateTime
                .DatevImportedDate = DefaultDateTime
                .DatevKrStapVProtocol = ""
                .DatevImportProtocol = ""
                .LogFileName = ""
                .SortOrder = 0
                .MappedComplete = False
                .KeepInView = True
                .TotalStatus = 1 'Datei eingelesen und bearbeitet
                .TotalStatusInfo = "Datei wurde aus Zaltevex eingelesen, aber noch nicht verarbeitet."
            End With

            'Datensatz in Output-File übertragen
            Result = Settlement
        End If
        Return Result
    End Function

#End Region

#Region "Interne Routinen"

#Region "Private - Funktionen"

    ''' <summary>
    ''' Runs both checks even when the first one fails, so the log lists every reason. The result is
    ''' False if the member number differs from PriretroCustomerNo or the version is neither 1.3 nor
    ''' 1.5.
    ''' </summary>
    Private Function IsFileHeaderValid(ByVal SettlementFileName As String, ByVal FileHeader As dtsIsZaltevexSession.tabSettlementReportFileHeadersRow) As Boolean
        'Test, ob die übergeben Dateiheaderdaten gültige Werte enthalten
        'SettlementFileName = tatsächlicher Dateiname (ZIP)
        Dim Result As Boolean = True

        'Test MitgliedsNr
        If FileHeader.MitgliedsNr <> _IsZaltevexSession.PriretroSettings.PriretroSettingsRow.PriretroCustomerNo Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Datenfehler. Die Mitglieds-Nr. der Datei " & SettlementFileName & " (" & FileHeader.MitgliedsNr.ToString & ") stimmt nicht mit der in den Priretro-Einstellungen hinterlegten Mitglieds-Nr. ( " & _IsZaltevexSession.PriretroSettings.PriretroSettingsRow.PriretroCustomerNo.ToString & ") überein.")
            Result = False
        End If

        'Test Version
        Select Case FileHeader.DateiVersion
            Case RAWFileVersion_1_3, RAWFileVersion_1_5
                'erlaubte Version
            Case Else
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Datenfehler. Die Datei " & SettlementFileName & " hat die Version " & FileHeader.DateiVersion & ". Der Konverter unterstützt aktuell nur die Versionen 1.3 und 1.5")
                Result = False
        End Select

        Return Result
    End Function

    ''' <summary>
    ''' Builds, but does not add, a file-header row from a semicolon-separated D record. Fields 0 to
    ''' 5 are record type, AnlageDatum (YYYYMMDD), DateiKZ, MitgliedsNr, LfdNr and DateiVersion; a
    ''' seventh field becomes AbrechnungsNr, but only when the line has exactly seven fields. Fewer
    ''' than six fields throw IndexOutOfRangeException, and non-numeric number fields make CInt
    ''' throw.
    ''' </summary>
    Private Function GetDateiKopfRow(ByVal SettlementID As Integer, ByVal Line As String) As dtsIsZaltevexSession.tabSettlementReportFileHeadersRow
        Dim Result As dtsIsZaltevexSession.tabSettlementReportFileHeadersRow = _IsZaltevexSession.DataSet.tabSettlementReportFileHeaders.NewtabSettlementReportFileHeadersRow
        Dim LineParts() As String = Line.Split(New String() {";"}, StringSplitOptions.None)

        'TEst Satzart
        If LineParts(0).Trim <> "D" Then
            Throw New ArgumentException("Aufruf der Methode GetDateiKopfRow mit einer Zeile, die nicht die angeforderte Satzart D hat.")
        End If

        With Result
            .SettlementReportID = SettlementID
            .Satzart = LineParts(0).Trim
            .AnlageDatum = GetDateDatimeFromRAWDate(LineParts(1).Trim)
            .DateiKZ = LineParts(2).Trim
            .MitgliedsNr = CInt(LineParts(3).Trim)
            .LfdNr = CInt(LineParts(4).Trim)
            .DateiVersion = LineParts(5).Trim

            'Ggf. letztes Kannfeld anfügen
            .AbrechnungsNr = ""
            If LineParts.Length = 7 Then
                .AbrechnungsNr = LineParts(6).Trim
            End If

        End With

        Return Result
    End Function

    ''' <summary>
    ''' Builds, but does not add, a header row from a version 1.3 K record. Fields 0 to 12 and 15 to
    ''' 18 are required, fields 13 and 14 are not read, and fields from index 19 on are optional and
    ''' mapped by position up to 34; a longer line throws.
    ''' </summary>
    Private Function GetKopfDaten_V_1_3(ByVal SettlementReportFileHeaderID As Integer, ByVal Line As String) As dtsIsZaltevexSession.tabSettlementReportHeadersRow
        Dim Result As dtsIsZaltevexSession.tabSettlementReportHeadersRow = _IsZaltevexSession.DataSet.tabSettlementReportHeaders.NewtabSettlementReportHeadersRow
        ' Version 1.3 records carry no ValutaDatum, so this local stays at the default Date value
        ' and is assigned below, which keeps the column filled as it is for version 1.5.
        Dim ValutaDatum As Date 'N I C H T    B E H A N D E L T   IM KONVERTER /
        Dim LineParts() As String = Line.Split(New String() {";"}, StringSplitOptions.None)

        'TEst Satzart
        If LineParts(0).Trim <> "K" Then
            Throw New ArgumentException("Aufruf der Methode GetKopfDaten_V_1_3 mit falscher Satzart" & LineParts(0))
        End If

        With Result
            .SettlementReportFileHeaderID = SettlementReportFileHeaderID
            .Satzart = LineParts(0).Trim
            .ILN_Nr_LIeferant = GetInt64FromRAWNumericValue(LineParts(1))
            .LieferantenNr = GetInt64FromRAWNumericValue(LineParts(2))
            .LieferantenName = LineParts(3).Trim
            .RechnungsNummerLieferant = LineParts(4).Trim
            ' Keeps only letters, digits and $ % & * + - /; for example, 'AB 12.345/X' becomes
            ' 'AB12345/X'.
            .RechnungsNrOpZuordnung = Regex.Replace(.RechnungsNummerLieferant, "[^0-9a-zA-Z$%&*+\-/]", "")
            .Rechnungsnummer = GetInt64FromRAWNumericValue(LineParts(5).Trim)
            .Rechnungsdatum = GetDateDatimeFromRAWDate(LineParts(6).Trim)
            .Waehrung = LineParts(7).Trim
            .Netto_MWST_ohne = GetDecimalFromRAWDecimaValue(LineParts(8).Trim)
            .Netto_MWST_halb = GetDecimalFromRAWDecimaValue(LineParts(9).Trim)
            .MSWT_halb = GetDecimalFromRAWDecimaValue(LineParts(10).Trim)
            .Netto_MWST_voll = GetDecimalFromRAWDecimaValue(LineParts(11).Trim)
            .MWST_voll = GetDecimalFromRAWDecimaValue(LineParts(12).Trim)
            .BruttoBetrag = GetDecimalFromRAWDecimaValue(LineParts(15).Trim)
            .SkontierfaehigerBetrag = GetDecimalFromRAWDecimaValue(LineParts(16).Trim)
            .SkontoBetrag = GetDecimalFromRAWDecimaValue(LineParts(17).Trim)
            .Buchungsdatum = GetDateDatimeFromRAWDate(LineParts(18).Trim)

            'Kann-Felder abarbeiten
            For I = 19 To LineParts.Length - 1
                Select Case I
                    Case 19 : .Freifeld1 = LineParts(I).Trim
                    Case 20 : .Freifeld2 = LineParts(I).Trim
                    Case 21 : .Freifeld3 = LineParts(I).Trim
                    Case 22 : .Freifeld4 = LineParts(I).Trim
                    Case 23 : .Freifeld5 = LineParts(I).Trim
                    Case 24 : .Freifeld6 = LineParts(I).Trim
                    Case 25 : .Freifeld7 = LineParts(I).Trim
                    Case 26 : .Freifeld8 = LineParts(I).Trim
                    Case 27 : .Freifeld9 = LineParts(I).Trim
                    Case 28 : .Freifeld10 = LineParts(I).Trim
                    Case 29 : .SkontoDatum = GetDateDatimeFromRAWDate(LineParts(I).Trim)
                    Case 30 : .SkontoProzent = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 31 : .Abrechnungszuschlag1 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 32 : .Abrechnungszuschlag2 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 33 : .Abrechnungszuschlag3 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 34 : .Abrechnungszuschlag4 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case Else : Throw New ApplicationException("Unbehandeltes Kannfeld in Versionh 1.3")
                End Select
            Next

            'Für Rewe-Kompatibilität leeres Valutadatum übergeben
            .ValutaDatum = ValutaDatum

            'Vorzeichenkonsolidierung
            If Result.BruttoBetrag > 0 AndAlso Result.SkontoBetrag < 0 Then Result.SkontoBetrag *= -1
            ' Together with the previous line, this forces SkontoBetrag to the sign of
            ' BruttoBetrag: Brutto 100.00 with Skonto -2.00 becomes 2.00, and Brutto -100.00 with
            ' Skonto 2.00 becomes -2.00. A zero on either side leaves it unchanged, and version
            ' 1.5 records skip this step.
            If Result.BruttoBetrag < 0 AndAlso Result.SkontoBetrag > 0 Then Result.SkontoBetrag *= -1

        End With

        Return Result
    End Function

    ''' <summary>
    ''' Same layout as version 1.3 up to index 30; version 1.5 puts ValutaDatum at index 31, which
    ''' moves the four surcharges to 32 to 35. SkontoBetrag keeps the sign found in the file, unlike
    ''' in version 1.3.
    ''' </summary>
    Private Function GetKopfDaten_V_1_5(ByVal SettlementReportFileHeaderID As Integer, ByVal Line As String) As dtsIsZaltevexSession.tabSettlementReportHeadersRow
        Dim Result As dtsIsZaltevexSession.tabSettlementReportHeadersRow = _IsZaltevexSession.DataSet.tabSettlementReportHeaders.NewtabSettlementReportHeadersRow
        Dim LineParts() As String = Line.Split(New String() {";"}, StringSplitOptions.None)

        'TEst Satzart
        If LineParts(0).Trim <> "K" Then
            Throw New ArgumentException("Aufruf der Methode GetKopfDaten_V_1_5 mit falscher Satzart" & LineParts(0))
        End If

        With Result
            .SettlementReportFileHeaderID = SettlementReportFileHeaderID
            .Satzart = LineParts(0).Trim
            .ILN_Nr_LIeferant = GetInt64FromRAWNumericValue(LineParts(1))
            .LieferantenNr = GetInt64FromRAWNumericValue(LineParts(2))
            .LieferantenName = LineParts(3).Trim
            .RechnungsNummerLieferant = LineParts(4).Trim
            .RechnungsNrOpZuordnung = Regex.Replace(.RechnungsNummerLieferant, "[^0-9a-zA-Z$%&*+\-/]", "")
            .Rechnungsnummer = GetInt64FromRAWNumericValue(LineParts(5).Trim)
            .Rechnungsdatum = GetDateDatimeFromRAWDate(LineParts(6).Trim)
            .Waehrung = LineParts(7).Trim
            .Netto_MWST_ohne = GetDecimalFromRAWDecimaValue(LineParts(8).Trim)
            .Netto_MWST_halb = GetDecimalFromRAWDecimaValue(LineParts(9).Trim)
            .MSWT_halb = GetDecimalFromRAWDecimaValue(LineParts(10).Trim)
            .Netto_MWST_voll = GetDecimalFromRAWDecimaValue(LineParts(11).Trim)
            .MWST_voll = GetDecimalFromRAWDecimaValue(LineParts(12).Trim)
            .BruttoBetrag = GetDecimalFromRAWDecimaValue(LineParts(15).Trim)
            .SkontierfaehigerBetrag = GetDecimalFromRAWDecimaValue(LineParts(16).Trim)
            .SkontoBetrag = GetDecimalFromRAWDecimaValue(LineParts(17).Trim)
            .Buchungsdatum = GetDateDatimeFromRAWDate(LineParts(18).Trim)

            'Kann-Felder abarbeiten
            For I = 19 To LineParts.Length - 1
                Select Case I
                    Case 19 : .Freifeld1 = LineParts(I).Trim
                    Case 20 : .Freifeld2 = LineParts(I).Trim
                    Case 21 : .Freifeld3 = LineParts(I).Trim
                    Case 22 : .Freifeld4 = LineParts(I).Trim
                    Case 23 : .Freifeld5 = LineParts(I).Trim
                    Case 24 : .Freifeld6 = LineParts(I).Trim
                    Case 25 : .Freifeld7 = LineParts(I).Trim
                    Case 26 : .Freifeld8 = LineParts(I).Trim
                    Case 27 : .Freifeld9 = LineParts(I).Trim
                    Case 28 : .Freifeld10 = LineParts(I).Trim
                    Case 29 : .SkontoDatum = GetDateDatimeFromRAWDate(LineParts(I).Trim)
                    Case 30 : .SkontoProzent = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 31 : .ValutaDatum = GetDateDatimeFromRAWDate(LineParts(I).Trim)
                    Case 32 : .Abrechnungszuschlag1 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 33 : .Abrechnungszuschlag2 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 34 : .Abrechnungszuschlag3 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case 35 : .Abrechnungszuschlag4 = GetDecimalFromRAWDecimaValue(LineParts(I).Trim)
                    Case Else : Throw New ApplicationException("Unbehandeltes Kannfeld in Versionh 1.3")
                End Select
            Next
        End With

        Return Result
    End Function

    ''' <summary>
    ''' Creates, but does not add, a discount-info row for one header and places the whole
    ''' SkontoBetrag on at most one VAT rate, preferring full, then reduced, then no VAT. Problems
    ''' are written to InvalidateInfo for the caller to log instead of being thrown. A header
    ''' without a discount returns a row with all amounts 0 and an empty InvalidateInfo.
    ''' </summary>
    Private Function GetScontoInfo(ByVal reportHeader As dtsIsZaltevexSession.tabSettlementReportHeadersRow) As dtsIsZaltevexSession.tabSettlementReportHeaderScontoInfosRow
        'Auswertung der Skontoinformationen des übergebenen Report-Headers
        Dim Result As dtsIsZaltevexSession.tabSettlementReportHeaderScontoInfosRow = _IsZaltevexSession.DataSet.tabSettlementReportHeaderScontoInfos.NewtabSettlementReportHeaderScontoInfosRow
        'ReportHeader: Datensatz des Report-Headers. In diesem ist die Skontopflichtige Rechnung enthalten

        With Result
            .SettlementReportHeaderID = reportHeader.ID
            .Rechnungsnummer = reportHeader.Rechnungsnummer
            .Rechnungsdatum = reportHeader.Rechnungsdatum
            .ScontoAmountNoVAT = 0
            .ScontoAmountRedVAT7 = 0
            .ScontoAmountFullVAT19 = 0
            .ScontoAmountFullVAT16 = 0
            .ScontoAmountRedVAT5 = 0
            .ScontoTotalAmount = 0
            .InvalidateInfo = ""
        End With

        'Gibt es überhaupt einen Sk.betrag?
        If reportHeader.SkontoBetrag <> 0 Then
            'Eingabe einer Zahlung prüfen
            Dim IsScontoInvalid As Boolean = False
            Dim InvalidateInfoRK As String = reportHeader.LieferantenName & ": " & _
                                            "Rechnungs-Nr. " & reportHeader.Rechnungsnummer.ToString & _
                                            " vom " & Format(reportHeader.Rechnungsdatum, "dd.MM.yyyy")

            Dim InvalidateInvoiceInfo As String = "Die Zahlung kann nicht ausgewertet und nicht gebucht werden." & vbNewLine & _
                                                  "Bitte buchen Sie die Zahlung von Hand." & vbNewLine & _
                                                  "Dadurch, dass die Zahlung nicht ausgewertet werden kann, kommt es in der weiteren Verarbeitung zu Summenabweichungen." & vbNewLine & _
                                                  "Um die Dekade dennoch verbuchen zu können, deaktivieren Sie ggf. bitte die Kontrollsummenprüfung."

            Try


                ' Example: SkontoBetrag 2.00 with net amounts summing to -100.00 gives signs 1 and
                ' -1 and is rejected. The amounts then stay 0 and the invoice is missing from the
                ' file sums compared with the PDF, which is why the message points to disabling
                ' the control-sum check.
                Dim ReportHeaderScontoBetragSGN As Integer = Math.Sign(reportHeader.SkontoBetrag)
                Dim ReportHeaderMSWTSumme As Decimal = reportHeader.Netto_MWST_ohne + reportHeader.Netto_MWST_halb + reportHeader.Netto_MWST_voll
                Dim ReportHeaderMSWTSummenSGN As Integer = Math.Sign(ReportHeaderMSWTSumme)

                'Prüfen, ob der Sk.betrag das gleiche Vorzeichen hat wie die MWST-Beträge
                If ReportHeaderScontoBetragSGN <> ReportHeaderMSWTSummenSGN Then
                    'Fehler
                    Dim InvalidateInfoSF As String = "Die Gesamtsumme MWST-Beträge hat ein anderes Vorzeichen als der Skontobetrag."
                    Result.InvalidateInfo = InvalidateInfoRK & vbNewLine & InvalidateInfoSF & vbNewLine & InvalidateInvoiceInfo
                    IsScontoInvalid = True
                End If

                'Testen, ob die Summe der entaltenen Vorzeichenkorregierten MWST-Beträge ungleich 0 ist
                If Not IsScontoInvalid Then
                    ' From here on the net amounts are used without sign; the rate found by
                    ' GetVatTypes decides which field receives SkontoBetrag, and SkontoBetrag
                    ' keeps its sign.
                    Dim VatAmountNoVAT As Decimal = Math.Abs(reportHeader.Netto_MWST_ohne)
                    Dim FatAmountRedVAT As Decimal = Math.Abs(reportHeader.Netto_MWST_halb)
                    Dim FatAmountFullVAT As Decimal = Math.Abs(reportHeader.Netto_MWST_voll)


                    'Ermitteln der Anzahl der Paketsummen, die in die Betrags- und Steuerfindung einfließen
                    Dim MatchedVatCounter As Integer = 0
                    If VatAmountNoVAT <> 0 Then MatchedVatCounter += 1
                    If FatAmountRedVAT <> 0 Then MatchedVatCounter += 1
                    If FatAmountFullVAT <> 0 Then MatchedVatCounter += 1

                    Dim ControlAmount As Decimal = FatAmountFullVAT + FatAmountRedVAT + VatAmountNoVAT

                    'Ermitteln, welchen Mehrwertsteuer-Type die Paket-Netto-Mehrwertsteuerbetrages eingeht
                    Dim VatTypes As InvoiceVATInfo = GetVatTypes(reportHeader)

                    'Ing das Logbuch als Groß-Überschrift soll nur Anlassbezogen eingefügt werden
                    Dim SklLogEntryHeader As String = ""

                    Dim ScontoArray As New List(Of VATAmountItem)
                    'Markerfunktrion, dass der Skontobetrag zugeotnet wurde
                    Dim SkontoAmountAllocated As Boolean = False

                    'Den Skontobetrag dem Netto-Regel-MWST-Betrag zuordnen
                    For VatConstant As Integer = 2 To 0 Step -1

                        ' The loop runs from full (2) through reduced (1) to no VAT (0). The full
                        ' branch always records its amount but counts the discount as allocated
                        ' only if GetVatTypes matched 16 or 19 %; otherwise the reduced branch,
                        ' and after it the no-VAT branch, takes the discount. Example: full net
                        ' 100.00 with a VAT that fits neither rate, and reduced net 50.00 at 7 %:
                        ' ScontoAmountRedVAT7 receives the discount.
                        If VatConstant = 2 AndAlso FatAmountFullVAT <> 0 Then
                            SklLogEntryHeader = "Berechnungsgrundlage für den Skontobetrag ist der Umsatz mit regulärer Umsatzsteuer " & _
                                                "Skontobetrag = " & Format(reportHeader.SkontoBetrag, "0.00")
                            If VatTypes.VATTypeFullVat = VATType.FullVAT16 Then Result.ScontoAmountFullVAT16 = reportHeader.SkontoBetrag
                            If VatTypes.VATTypeFullVat = VATType.FullVAT19 Then Result.ScontoAmountFullVAT19 = reportHeader.SkontoBetrag
                            ScontoArray.Add(New VATAmountItem With {.Amount = FatAmountFullVAT, .VATType = VatTypes.VATTypeFullVat})
                            SkontoAmountAllocated = VatTypes.VATTypeFullVat <> VATType.NoVAT
                        End If

                        If VatConstant = 1 AndAlso FatAmountRedVAT <> 0 Then
                            If Not SkontoAmountAllocated Then
                                If VatTypes.VATTypeReducedVat = VATType.RedVAT5 Then Result.ScontoAmountRedVAT5 = reportHeader.SkontoBetrag
                                If VatTypes.VATTypeReducedVat = VATType.RedVAT7 Then Result.ScontoAmountRedVAT7 = reportHeader.SkontoBetrag
                                SklLogEntryHeader = "Brechnungsgrundlage für den Skonto.betrag ist der Umsatz mit ermäßigter Umsatzsteuer. " & _
                                                    "Skontobetrag = " & Format(reportHeader.SkontoBetrag, "0.00")
                                SkontoAmountAllocated = VatTypes.VATTypeReducedVat <> VATType.NoVAT
                            End If
                            ' Every nonzero net amount goes into ScontoArray, allocated or not;
                            ' more than one entry later flags the invoice as mixed-rate.
                            ScontoArray.Add(New VATAmountItem With {.Amount = FatAmountRedVAT, .VATType = VatTypes.VATTypeReducedVat})
                        End If

                        If VatConstant = 0 AndAlso VatAmountNoVAT <> 0 Then
                            If Not SkontoAmountAllocated Then
                                ' The no-VAT branch allocates without any rate test, so any
                                ' invoice with a nonzero no-VAT net amount always gets its
                                ' discount placed.
                                Result.ScontoAmountNoVAT = reportHeader.SkontoBetrag
                                SklLogEntryHeader = "Berechnungsgrundlage für den Skontobetrag ist der Umsatz mit 0% Umsatzsteuer. " & _
                                                    "Skontobetrag = " & Format(reportHeader.SkontoBetrag, "0.00")
                                SkontoAmountAllocated = True
                            End If
                            ScontoArray.Add(New VATAmountItem With {.Amount = VatAmountNoVAT, .VATType = VATType.NoVAT})
                        End If

                    Next

                    'Testen, ob der Skontobetrag zugeordnet wurde
                    If reportHeader.SkontoBetrag <> 0 AndAlso Not SkontoAmountAllocated Then
                        'Fehler. Skontobetrag konnte nicht zugeordnet werden
                        Dim InvalidateInfoSF As String = "Der Skontobetrag konnte nicht zugeordnet werden. " & _
                                                         "Rechnung-Nr:" & reportHeader.Rechnungsnummer.ToString & _
                                                         ", Bruttobetrag = " & Format(reportHeader.BruttoBetrag, "###,###,##0.00")
                        ' Reached only when every nonzero net amount has an unmatched rate, for
                        ' example a reduced net amount whose VAT fits neither 5 nor 7 % and no
                        ' no-VAT amount.
                        Result.InvalidateInfo = InvalidateInfoRK & vbNewLine & InvalidateInfoSF & InvalidateInvoiceInfo
                        IsScontoInvalid = True
                    End If

                    'Alles ok. Die Rechnung kann gebucht werden
                    If Not IsScontoInvalid Then
                        ' The total is set before the mixed-rate check, so a mixed invoice still
                        ' adds its discount to the file totals and to the rate chosen above and is
                        ' only flagged for manual redistribution. Example: full 100.00 at 19 % and
                        ' no-VAT 20.00 with discount 2.40 give ScontoAmountFullVAT19 and
                        ' ScontoTotalAmount of 2.40, and InvalidateInfo lists both net amounts.
                        Result.ScontoTotalAmount = reportHeader.SkontoBetrag

                        'Ggf. Skontoinfos anpassen
                        If ScontoArray.Count > 1 Then
                            Dim InvalidateInfoSF As String = InvalidateInfoRK
                            InvalidateInfoSF &= vbNewLine & SklLogEntryHeader & "" & vbNewLine & _
                                        "Der Beleg enthält Positionen mit unterschiedlichen Steuersätzen." & vbNewLine & _
                                        "Die Skontobeträge sind manuell zu berechnen und umzubuchen."
                            For Each VatTypeItem As VATAmountItem In ScontoArray
                                Dim Prefix As String = ""
                                Select Case VatTypeItem.VATType
                                    Case VATType.NoVAT : Prefix = "Netto-Betrag ohne Umsatzsteuer:      "
                                    Case VATType.RedVAT5 : Prefix = "Netto-Betrag ermäßigte Umsatzsteuer (5%): "
                                    Case VATType.RedVAT7 : Prefix = "Netto-Betrag ermäßigte Umsatzsteuer (7%): "
                                    Case VATType.FullVAT16 : Prefix = "Netto-Betrag Regel-Umsatzsteuer (16%):    "
                                    Case VATType.FullVAT19 : Prefix = "Netto-Betrag Regel-Umsatzsteuer (19%):    "
                                    Case Else
                                        'Niemals nicht
                                End Select
                                Prefix &= Format(VatTypeItem.Amount, "###,###,##0.00")
                                InvalidateInfoSF &= vbNewLine & Prefix
                            Next
                            InvalidateInfoSF &= vbNewLine & "Um die Dekade dennoch verbuchen zu können, deaktivieren Sie bitte die Kontrollsummenprüfung."

                            Result.InvalidateInfo = InvalidateInfoSF
                            IsScontoInvalid = True
                        End If
                    End If
                    ScontoArray.Clear()
                End If
            Catch ex As Exception
                'Fehler aufgetreten: Fehlertext einspielen
                Dim InvalidateInfoSF As String = " Die Zahlung konnte aufgrund eines unerwarteten Fehlers nicht gebucht werden." & vbNewLine & _
                                                 " Die Zahlung kann nicht ausgewertet und nicht gebucht werden." & vbNewLine & _
                                                 " Bitte buchen Sie die Zahlung von Hand." & vbNewLine & _
                                                 "Um die Dekade dennoch verbuchen zu können, deaktivieren Sie bitte die Kontrollsummenprüfung." & vbNewLine & _
                                                 " Bitte verständigen Sie die ixnovia-Kundenbetreuung" & vbNewLine & _
                                                 "Details: " & vbNewLine & _
                                                 ex.Message & vbNewLine & _
                                                 ex.StackTrace
                ' An unexpected error keeps the amounts set so far and records the message and
                ' stack trace in InvalidateInfo instead of propagating.
                Result.InvalidateInfo = InvalidateInfoRK & vbNewLine & InvalidateInfoSF
                IsScontoInvalid = True
            End Try
        End If

        Return Result
    End Function


    ''' <summary>
    ''' Marks as deleted the first non-deleted file-header row of the settlement; with no such row,
    ''' First throws and the exception is swallowed. The function returns the default False in both
    ''' cases.
    ''' </summary>
    Private Function DeleteDetailInformations(ByVal SettlementID As Integer) As Boolean
        Dim Result As Boolean

        'SettlementReportFyleHeaderRow aus Dataset entfernen
        Try
            _IsZaltevexSession.DataSet.tabSettlementReportFileHeaders.
                Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.SettlementReportID = SettlementID).
                First.Delete()

        Catch ex As Exception
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Removes the given files from the server in one RemoveFiles call each, under a single
    ''' progress bar, using the first tabPriretroSettings row. Unlike DeleteFTPFiles, a failure
    ''' during removal is logged with the file name and marked on the progress but not rethrown;
    ''' only a failed connection throws. Nothing or an empty list connects and does nothing more.
    ''' </summary>
    Private Sub RemoveFTPfiles(ByVal FilesToRemove As List(Of String))
        'Übergebene Dateien auf dem FTP-Server entfernen
        Dim PriretroSettingsRow As dtsIsZaltevexSession.tabPriretroSettingsRow = _IsZaltevexSession.DataSet.tabPriretroSettings.Rows(0)

        'Verwendete Variablen initialisieren
        Dim FtpClient As FtpClient = Nothing

        'Ftp-Client instanziieren
        Try
            FtpClient = CreateFtpClient(PriretroSettingsRow)
        Catch ex As Exception
        End Try
        'Test, ob Verbindung hergestellt werden konnte
        If FtpClient Is Nothing Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Verbindung zum FTP-Server konnte nicht hergestellt werden.")
            Throw New FTPException("Verbindung zum FTP-Server konnte nicht hergestellt werden.")
        End If

        If FilesToRemove IsNot Nothing AndAlso FilesToRemove.Count > 0 Then
            Dim FTPFileName As String = ""
            Try
                Dim DeleteCounter As Integer = 0
                Dim userCancel As Boolean = False
                _IsZaltevexSession.OnProcessInit("Entferne eingelesene RA-Avise von FTP-Server", 0, FilesToRemove.Count, False)
                For Each FTPFileName In FilesToRemove
                    FtpClient.RemoveFiles(New List(Of String) From {FTPFileName})
                    DeleteCounter += 1
                    _IsZaltevexSession.OnProcessProgress(DeleteCounter, "Entferne eingelesene RA-Avise von FTP-Server " & DeleteCounter.ToString & " von " & FilesToRemove.Count.ToString, userCancel)
                Next
                ' Cleared after the loop so that a failure in OnProcessComplete is not logged with
                ' the last file's name.
                FTPFileName = ""
                _IsZaltevexSession.OnProcessComplete()
            Catch ex As Exception
                _IsZaltevexSession.OnProcessFailed()
                Dim LogMessage As String = "Fehler beim entfernen einer RA-ZIP-Datei vom FTP-Server"
                If FTPFileName <> "" Then LogMessage &= vbNewLine & "Dateiname: " & FTPFileName
                LogMessage &= vbNewLine & "Details: Priretroreader.RemoveFTPFiles. " & ex.Message
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, LogMessage)

            End Try
        End If
    End Sub

#Region "Daten aus Settlement-PDF"
    ''' <summary>
    ''' Values read from the ABR PDF by GetSettlementPDFInfoItem. ReadSettlementZIPFile copies them
    ''' into the settlement row, where they serve as the reference for the control-sum comparison;
    ''' each per-rate amount is the sum of all PDF discount lines of that rate.
    ''' </summary>
    Private Class SettlementPDFInfoItem

        Friend ReadOnly Property PDFFileName As String = ""
        Friend Property VoucherDate As Date
        Friend Property Dekade As Integer
        Friend Property DateFrom As Date
        Friend Property DateTo As Date
        Friend Property TotalPaymentAmount As Decimal
        Friend Property ScontoAmountNoVAT As Decimal
        Friend Property ScontoAmountRedVAT7 As Decimal
        Friend Property ScontoAmountFullVAT16 As Decimal
        Friend Property ScontoAmountRedVAT5 As Decimal
        Friend Property ScontoAmountFullVAT19 As Decimal
        Friend Property TotalScontoAmount As Decimal

        Friend Sub New(ByVal PDFFileName As String)
            ' _PDFFileName is the backing field of the read-only auto property and the only way to
            ' set it.
            _PDFFileName = PDFFileName
            Dekade = 0
            VoucherDate = Nothing
            DateFrom = Nothing
            DateTo = Nothing
            TotalPaymentAmount = 0
            ScontoAmountNoVAT = 0
            ScontoAmountRedVAT5 = 0
            ScontoAmountFullVAT16 = 0
            ScontoAmountRedVAT7 = 0
            ScontoAmountFullVAT19 = 0
            TotalScontoAmount = 0
        End Sub
    End Class

    ''' <summary>
    ''' Fills TotalScontoAmount with the sum of the five rate amounts only when it is 0, that is
    ''' when the PDF had no 'Skonto gesamt' line or that line read 0. Example: 19 % 2.00 and 7 %
    ''' 0.50 give 2.50.
    ''' </summary>
    Private Sub SetTotalScontoAmount(ByVal pdfInfoItem As SettlementPDFInfoItem)
        'Berechnet den Gesamt.Sk.Betrag aus der Summe der Sk.Beträge, sofern der Wert des TotalScontoAmount = 0
        If pdfInfoItem.TotalScontoAmount = 0 Then
            'Aufsummieren der Sconto Beträge eines Zaltevex
            Dim TotalScontoAmount As Decimal = 0
            With pdfInfoItem
                TotalScontoAmount += .ScontoAmountFullVAT19
                TotalScontoAmount += .ScontoAmountFullVAT16
                TotalScontoAmount += .ScontoAmountRedVAT7
                TotalScontoAmount += .ScontoAmountRedVAT5
                TotalScontoAmount += .ScontoAmountNoVAT
            End With
            pdfInfoItem.TotalScontoAmount = TotalScontoAmount
        End If
    End Sub

    ''' <summary>
    ''' Requires exactly one word on the page starting with 'zahlbetrag' in any letter case; none or
    ''' several throw. The amount is the first number after the keyword length in the line of words
    ''' to its right, so 'Zahlbetrag 1.234,56 EUR' gives 1234.56.
    ''' </summary>
    Private Function GetTotalAmount(ByVal PaymentInfoPage As PDFPage) As Decimal
        'Ermittelt aus der als input übergebenen Seite den Zahlbetrag
        Dim Result As Decimal = 0

        'Zahlbetrag ermitteln
        Dim ListOfPDFWordiItemOfPayPageZahlbetrag As List(Of PDFWordItem) = PaymentInfoPage.WordItems.Where(Function(w) w.Text.ToLower.StartsWith("zahlbetrag")).ToList
        If ListOfPDFWordiItemOfPayPageZahlbetrag Is Nothing OrElse ListOfPDFWordiItemOfPayPageZahlbetrag.Count <> 1 Then
            Throw New ApplicationException("Der Gesamtzahlbetrag des Zaltevex konnte nicht ermittelt werden. Dateiname: " & PaymentInfoPage.PDF.PDFFileName)
        End If

        'Betrag aus der Zeile des Zahlbetrags auslesen
        Dim AmountLine As String = GetLineFromPDFWordItems(ListOfPDFWordiItemOfPayPageZahlbetrag(0), PaymentInfoPage.WordItems)
        Result = GetAmount(AmountLine, "zahlbetrag".Length)

        Return Result
    End Function

#Region "Importe Skontoinformationen aus dem Abrechnungs-PDF"

    ''' <summary>
    ''' Reads the first PDF loaded into a fresh PDFReader: Dekade and period from page one, then the
    ''' discount and payment totals from the last page that holds the payment-target header line.
    ''' Any parse failure propagates after the reader is disposed, and ReadSettlementZIPFile wraps
    ''' it.
    ''' </summary>
    Private Function GetSettlementPDFInfoItem(ByVal PDFFullFileName As String) As SettlementPDFInfoItem
        'Lesen der Dekaden-, Datums- und Skontodaten aus dem Abrechnungs-PDF des Zaltevex
        Dim Result As New SettlementPDFInfoItem(PDFFullFileName)

        Dim PDFReader As New PDFReader
        Try
            'PDF in PdfReader einlesen
            PDFReader.AddPDF(PDFFullFileName, "")

            'Die erste Seite enthält Angaben zur Dekade, dem Bewegungszeitraum und dem Belegdatum
            Dim FirstPage As PDFPage = PDFReader.PDFs(0).Pages.Item(0)

            'Überschriftenzeile mit dem Eintrag "Dekade"
            Dim DekadenLine As PDFLine = FirstPage.Lines.Where(Function(e) e.AllItemsTextToString.Contains("Dekade")).First
            'Erste Zeile unterhalb der Überschriftenzeile, die "Straße" enthält
            Dim StrassenLine As PDFLine = FirstPage.Lines.Where(Function(e) e.UpperBound > DekadenLine.LowerBound AndAlso
                                                                            e.AllItemsTextToString.Contains("Straße")).First

            ' The Left of the Dekade word marks the first value column, and values left of it in
            ' the row are ignored. First throws InvalidOperationException if page one lacks a
            ' Dekade line, a Straße line or a value row between them.
            Dim DekadenLineItem As PDFLineItem = DekadenLine.Items.Where(Function(e) e.Text.Contains("Dekade")).First

            'Werte zwischen Überschriftenzeile und Straßenzeile, ab der Spalte "Dekade"
            Dim SummenLineItems As List(Of PDFLineItem) = FirstPage.Lines.Where(Function(e) e.UpperBound > DekadenLine.LowerBound AndAlso
                                                                                            e.LowerBound < StrassenLine.LowerBound).First.Items.
                                                                          Where(Function(e) e.Left >= DekadenLineItem.Left).ToList

            ' The value row must give at least four items from the Dekade column on, read as
            ' Dekade, DateFrom, DateTo and VoucherDate. CDate parses the dates by the current
            ' culture, and CInt fails on a non-numeric Dekade.
            Result.Dekade = CInt(SummenLineItems(0).Text.Trim())
            Result.DateFrom = CDate(SummenLineItems(1).Text.Trim)
            Result.DateTo = CDate(SummenLineItems(2).Text.Trim)
            Result.VoucherDate = CDate(SummenLineItems(3).Text.Trim)

            '#########################################################
            'Seite für die Zahldaten ermitteln: Die Seiten werden vom Ende aus geprüft,
            'gesucht wird die Zeile mit den Zahlungszielen (Zahlungsziel, Ziel 1, Ziel 2)
            '#########################################################
            Dim StolperLine As PDFLine = Nothing
            Dim StolperPDFPage As PDFPage = Nothing

            ' Pages are searched from last to first and the first hit ends the search, so when
            ' several pages match, the last one is used. Both spellings, with and without a space
            ' before the target number, are accepted.
            For PDFPageCounter As Integer = PDFReader.PDFs(0).Pages.Count - 1 To 0 Step -1
                Dim CheckPDFPage As PDFPage = PDFReader.PDFs(0).Pages.Item(PDFPageCounter)
                Try
                    If StolperLine Is Nothing Then
                        StolperLine = CheckPDFPage.Lines.Where(Function(e) e.AllItemsTextToString.Contains("Zahlungsziel") AndAlso
                                                         e.AllItemsTextToString.Contains("Ziel1") AndAlso
                                                         e.AllItemsTextToString.Contains("Ziel2")).FirstOrDefault

                        If StolperLine Is Nothing Then
                            StolperLine = CheckPDFPage.Lines.Where(Function(e) e.AllItemsTextToString.Contains("Zahlungsziel") AndAlso
                                                         e.AllItemsTextToString.Contains("Ziel 1") AndAlso
                                                         e.AllItemsTextToString.Contains("Ziel 2")).FirstOrDefault

                        End If
                    End If

                    If StolperLine IsNot Nothing Then
                        StolperPDFPage = CheckPDFPage
                        Exit For
                    End If
                Catch ex As Exception
                    ' Only an InvalidOperationException carrying exactly this message text is
                    ' ignored, and the search goes on with the previous page; any other exception
                    ' ends the import.
                    If TypeOf ex IsNot InvalidOperationException OrElse ex.Message <> "Die Sequenz enthält keine Elemente." Then
                        Throw
                    End If
                End Try

            Next

            'Seite mit den Zahlungsinformationen gefunden?
            If StolperPDFPage Is Nothing Then Throw New ApplicationException("Seite mit den Zahlungsinformationen / Skontoinformationen konnte nicht gefunden werden.")

            'Skontozeilen unterhalb der Zahlungsziel-Zeile auswerten
            Dim ScontoItems As List(Of ScontoAmountItem) = GetPDFScontoAmountItems(StolperLine.Top, StolperPDFPage)

            ' A 'Skonto gesamt' item replaces TotalScontoAmount, so with several such items the
            ' last one counts, while rate items add up per rate. A page without discount lines
            ' leaves every amount at 0.
            If ScontoItems IsNot Nothing AndAlso ScontoItems.Any Then
                For Each ScontoItem As ScontoAmountItem In ScontoItems
                    If ScontoItem.IsTotalAmount Then
                        'Sonderfall: Die Datei enthält ausschließlich die Summe der Skontobeträge:
                        Result.TotalScontoAmount = ScontoItem.ScontoAmount
                    Else
                        Select Case ScontoItem.VATType
                            Case VATType.NoVAT : Result.ScontoAmountNoVAT += ScontoItem.ScontoAmount
                            Case VATType.RedVAT5 : Result.ScontoAmountRedVAT5 += ScontoItem.ScontoAmount
                            Case VATType.FullVAT16 : Result.ScontoAmountFullVAT16 += ScontoItem.ScontoAmount
                            Case VATType.RedVAT7 : Result.ScontoAmountRedVAT7 += ScontoItem.ScontoAmount
                            Case VATType.FullVAT19 : Result.ScontoAmountFullVAT19 += ScontoItem.ScontoAmount
                        End Select
                    End If
                Next
            End If
            'nach Ermittlung der Einzelsummen ggf. TotalSkontobetrag stellen
            SetTotalScontoAmount(Result)

            ' The payment amount is read from the same page as the discount lines.
            Result.TotalPaymentAmount = GetTotalAmount(StolperPDFPage)
            PDFReader.Dispose()
            PDFReader = Nothing
        Catch ex As Exception
            If PDFReader IsNot Nothing Then
                PDFReader.Dispose()
                PDFReader = Nothing
            End If
            Throw
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Collects each word with a Top greater than the given value whose text starts with 'skonto'
    ''' in any case, ordered by Top, and turns the line to the right of each word into a
    ''' ScontoAmountItem. An empty page or no such word returns an empty list, and a line whose rate
    ''' cannot be read throws from GetPDFLineScontoInfo.
    ''' </summary>
    Private Function GetPDFScontoAmountItems(ByVal top As Decimal, ByVal PaymentInfoPage As PDFPage) As List(Of ScontoAmountItem)
        'Skontozeilen unterhalb der angegebenen Position einlesen
        'Return:     Liste der Skontobeträge
        Dim ResultList As New List(Of ScontoAmountItem)

        'Alle Worte ermitteln, die unterhalb der angegebenen Position stehen und mit "skonto" beginnen
        Dim ListOfSkontoWords As New List(Of PDFWordItem)

        If PaymentInfoPage.WordItems.Count <= 0 Then
            'Keine Worte auf der Seite gefunden
            Return ResultList
        End If

        ListOfSkontoWords = PaymentInfoPage.WordItems.
                    Where(Function(w) w.Top > top AndAlso w.Text.ToLower.StartsWith("skonto")).
                    OrderBy(Function(w) w.Top).ToList

        If ListOfSkontoWords Is Nothing OrElse ListOfSkontoWords.Count = 0 Then
            'Kein Skontowort gefunden
            Return ResultList
        End If

        top = ListOfSkontoWords.Last.Top 'Unterste Skonto PDF-Word-Item
        'Einlesen der Liste der Rohzeilen
        For Each SkontoWord As PDFWordItem In ListOfSkontoWords
            Dim SkontoLine As String = GetLineFromPDFWordItems(SkontoWord, PaymentInfoPage.WordItems)
            Dim PDFScontoInfo As ScontoAmountItem = GetPDFLineScontoInfo(SkontoLine, PaymentInfoPage.PDF.PDFFileName)
            ResultList.Add(PDFScontoInfo)
        Next
        Return ResultList
    End Function

    ''' <summary>
    ''' A line starting with 'Skonto gesamt' is a total. Any other line must contain parentheses
    ''' whose content, with 'St.' and '%' removed, is the rate. Example: 'Skonto (7%) 12,34' gives
    ''' rate 7, RedVAT7 and amount 12.34, read from the first number right of the closing
    ''' parenthesis.
    ''' </summary>
    Private Function GetPDFLineScontoInfo(ByVal Line As String, ByVal PDFFileName As String) As ScontoAmountItem
        'Ermittelt Skontobetrag und Steuersatz einer Skontozeile und gibt sie als Ergebnis zurück.
        Dim ResultAmount As Decimal
        'Skontozeile durchlaufen
        '   Start der Zahlen ermitteln
        Dim StartPosition As Integer = 0
        Dim IsTotalAmount As Boolean = False
        Dim ResultVatType As VATType = VATType.NoVAT

        If Line.StartsWith("Skonto gesamt") Then
            StartPosition = "Skonto gesamt".Length 'Steuersatz und weiteres rechts entfernen
            IsTotalAmount = True

        Else
            Dim LineParenthesOpenPosition As Integer = Line.IndexOf("(")
            Dim LineParenthesClosePosition As Integer = Line.IndexOf(")")
            If LineParenthesOpenPosition = -1 OrElse LineParenthesClosePosition = -1 Then
                Throw New ApplicationException("PriretroReader.GetPDFLineScontoInfo: Steuersatz der Skontozeile konnte nicht ermittelt werden " & vbNewLine & Line)
            End If
            'Mehrwertsteuersatz und VATType der Skontozeile ermitteln
            Dim VatPercent As Decimal = CDec(Line.Substring(LineParenthesOpenPosition + 1, LineParenthesClosePosition - LineParenthesOpenPosition - 1).Replace("St.", "").Replace("%", ""))

            Select Case VatPercent
                Case 0 : ResultVatType = VATType.NoVAT
                Case 5 : ResultVatType = VATType.RedVAT5
                Case 16 : ResultVatType = VATType.FullVAT16
                Case 7 : ResultVatType = VATType.RedVAT7
                Case 19 : ResultVatType = VATType.FullVAT19
                Case Else
                    ' A rate other than 0, 5, 7, 16 or 19 is booked as FullVAT19 with only a
                    ' warning, so the import continues; for example, 10 % is counted under 19 %.
                    ResultVatType = VATType.FullVAT19
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning,
                                                "Datei: " & PDFFileName & vbNewLine &
                                                "Unbekannter Steuersatz " & Format(VatPercent, "0.00") & " wurden durch Regelsteuersatz ersetzt:" & vbNewLine &
                                                Line.ToString & vbNewLine &
                                                "Bitte Vorgang prüfen und ggf. von Hand korrigieren!")

            End Select
            'Eintragen als Start-Position Rechts von der schließenen Klammer
            StartPosition = LineParenthesClosePosition + 1
        End If

        ResultAmount = GetAmount(Line, StartPosition)

        Dim Result_ScontoInfoItem As New ScontoAmountItem With {.ScontoAmount = ResultAmount, .VATType = ResultVatType, .IsTotalAmount = IsTotalAmount}
        Return Result_ScontoInfoItem
    End Function


    ''' <summary>
    ''' Scans from startIndex, skips characters until the first digit, minus sign, dot or comma,
    ''' collects the run of such characters that follows, and stops at the next other character.
    ''' Example: 'Skonto gesamt 1.234,56 EUR' from index 13 collects '1.234,56' and gives 1234.56; a
    ''' text with no number gives 0.
    ''' </summary>
    Private Function GetAmount(ByVal Text As String, startIndex As Integer) As Decimal
        'Betrag aus dem Text-fragment einlesen
        Dim Result As Decimal = 0

        'Ab der Startposition die erste zusammenhängende Zahl einlesen
        Dim LastCharIsNumeric As Boolean = False
        Dim AmountString As String = ""
        For I = startIndex To Text.Length - 1
            'Ziffern, Vorzeichen und Trennzeichen übernehmen
            Select Case Text.Substring(I, 1)
                Case "-", ".", ",", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    LastCharIsNumeric = True
                    AmountString &= Text.Substring(I, 1)
                Case Else
                    If LastCharIsNumeric Then Exit For
            End Select
        Next
        'letzte Zahl einlesen
        If AmountString.Length > 0 Then
            Result = GetPDFItemTextAmount(AmountString)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Rebuilds one visual line: the keyword plus every word that starts at or right of the
    ''' keyword's right edge and whose Top lies within 0.1 of the keyword's Top, joined by single
    ''' spaces in Left order. Words left of the keyword are left out, so text before it on the same
    ''' line does not reach the amount parsers.
    ''' </summary>
    Private Function GetLineFromPDFWordItems(ByVal InitalWordItem As PDFWordItem, ByVal PDFWordItems As List(Of PDFWordItem)) As String
        'Identifiziert die Zeile, in der das Schlüsselwort (PDFWordItem) steht, und gibt die gesamte Zeile rechts davon zurück
        Dim Result As String = ""

        Dim MaxRight As Decimal = InitalWordItem.Left + InitalWordItem.Width
        Dim MinTop As Decimal = InitalWordItem.Top - 0.1D 'Toleranz nach oben
        Dim MaxTop As Decimal = InitalWordItem.Top + 0.1D 'Toleranz nach unten
        Dim LineWordItems As List(Of PDFWordItem) = PDFWordItems.Where(Function(w) w.Left >= MaxRight AndAlso w.Top >= MinTop AndAlso w.Top <= MaxTop).OrderBy(Function(w) w.Left).ToList
        Result = InitalWordItem.Text
        For Each PdfWordiItem As PDFWordItem In LineWordItems
            Result &= " " & PdfWordiItem.Text
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Dots are treated as thousands separators and removed, and CDec then reads the comma as the
    ''' decimal separator under a comma-decimal culture such as German, so '1.234,56' becomes
    ''' 1234.56.
    ''' </summary>
    Private Function GetPDFItemTextAmount(ByVal Text As String) As Decimal
        'berechnet aus dem Text Part eines Eingabetextteils die Zahl als Dezimalbetrag
        Text = Text.Trim
        Text = Text.Replace(".", "")
        Return CDec(Text)
    End Function

#End Region 'Priretro-PDF-Auswertungen/

#End Region

#Region "Verbindung zum RAW-Server prüfen"

    ''' <summary>
    ''' A proxy in the buying-group settings takes precedence over the general proxy. With neither
    ''' set, the IP is empty and the port is 0. Server and login come from the settings row passed
    ''' in, while the proxy always comes from the session's PriretroSettings.
    ''' </summary>
    Private Function CreateFtpClient(ByVal settings As dtsIsZaltevexSession.tabPriretroSettingsRow) As FtpClient
        'Test, ob proxy-Server hinterlegt ist
        Dim ProxyIP As String = ""
        Dim ProxyPort As Integer = 0
        Dim ProxyLogin As String = ""
        Dim ProxyPW As String = ""

        If Not String.IsNullOrWhiteSpace(_PriretroSettings.PriretroSettingsRow.ProxyIP) Then
            'Priretro Proxy Server hinterlegt
            ProxyIP = _PriretroSettings.PriretroSettingsRow.ProxyIP.Trim
            ProxyPort = _PriretroSettings.PriretroSettingsRow.ProxyPort
            ProxyLogin = _PriretroSettings.PriretroSettingsRow.ProxyUserName
            ProxyPW = _PriretroSettings.PriretroSettingsRow.ProxyPassword

        ElseIf Not String.IsNullOrWhiteSpace(_IsZaltevexBase.GeneralSettings.GeneralSettingsRow.ProxyIP) Then
            'Kein Priretro Proxy Server hinterlegt: General-Proxy-Server verwenden
            ProxyIP = _IsZaltevexBase.GeneralSettings.GeneralSettingsRow.ProxyIP.Trim
            ProxyPort = _IsZaltevexBase.GeneralSettings.GeneralSettingsRow.ProxyPort
            ProxyLogin = _IsZaltevexBase.GeneralSettings.GeneralSettingsRow.ProxyUserName
            ProxyPW = _IsZaltevexBase.GeneralSettings.GeneralSettingsRow.ProxyPassword
        End If

        ' The FTP timeout always comes from the general settings row, whichever settings row is
        ' passed in.
        Return New FtpClient(settings.FTPServer, settings.FTPRootDirectory, settings.FTPUserName, settings.FTPPassword, settings.FTPPort, settings.FTPPassive,
                             ProxyIP, ProxyPort, ProxyLogin, ProxyPW,
                             _IsZaltevexBase.GeneralSettings.GeneralSettingsRow.FtpTimeout,
                             Nothing, Nothing, Nothing, Nothing, Nothing)
    End Function

#End Region

#Region "DEkade aus rohdaten auslesen"

#Region "Routinen Versionsspezifische Routinen"


    ''' <summary>
    ''' Finds which rates produced the VAT amounts on the invoice. It tries each rate of VATType in
    ''' declaration order and stops once VATTypeFullVat and VATTypeReducedVat are both set, so an
    ''' invoice with full and reduced amounts gets both. A rate nobody matched stays NoVAT.
    ''' </summary>
    Private Function GetVatTypes(ByVal reportHeader As dtsIsZaltevexSession.tabSettlementReportHeadersRow) As InvoiceVATInfo
        'Berechnung, welchen VatType die Netto_MWST_halb oder Netto_MWST_voll zuzuordnen sind.
        'Bei geringen Abweichungen durch Rundungen wird eine Zuordnung erzielt
        'NoVAT: Kein Steuersatz zugeordnet
        Dim Result As New InvoiceVATInfo
        Result.VATTypeFullVat = VATType.NoVAT
        Result.VATTypeReducedVat = VATType.NoVAT

        Dim CheckNetAmount As Decimal = 0 'Nettobetrag (Netto_MWST_halb oder Netto_MWST_voll, ohne Vorzeichen)
        Dim CheckVatAmount As Decimal = 0 'Mehrwertsteuerbetrag (zu netto kompatibel) [abs()!!]
        Dim CheckVatPercent As Decimal = 0 'Dezimal-Prozentsatz

        ' Enum values other than the four rates, such as NoVAT, skip the tests through Continue
        ' For.
        For Each CheckVatType As VATType In [Enum].GetValues(GetType(VATType))
            Select Case CheckVatType
                Case VATType.FullVAT16 : CheckVatPercent = 0.16D
                Case VATType.FullVAT19 : CheckVatPercent = 0.19D
                Case VATType.RedVAT5 : CheckVatPercent = 0.05D
                Case VATType.RedVAT7 : CheckVatPercent = 0.07D
                Case Else : Continue For
            End Select

            Select Case CheckVatType
                Case VATType.FullVAT16, VATType.FullVAT19
                    CheckNetAmount = Math.Abs(reportHeader.Netto_MWST_voll)
                    CheckVatAmount = Math.Abs(reportHeader.MWST_voll)
                Case VATType.RedVAT5, VATType.RedVAT7
                    CheckNetAmount = Math.Abs(reportHeader.Netto_MWST_halb)
                    CheckVatAmount = Math.Abs(reportHeader.MSWT_halb)
            End Select

            'Testen, ob der Prozentsatz den hinterlegten Mehrwertsteuerbetrag erzeugt
            If CheckVatAmount <> 0 Then
                ' The tolerance is plus or minus 1 % around the VAT amount in the record, and a
                ' VAT amount of 0 skips the test, so that group keeps NoVAT. Example: net 100.00
                ' with VAT 19.00 gives bounds 18.81 to 19.19; 16 % yields 16.00 and fails, while
                ' 19 % yields 19.00 and matches, so VATTypeFullVat becomes FullVAT19.
                Dim VatLowerBound As Double = CheckVatAmount * 0.99
                Dim VatUpperBound As Double = CheckVatAmount * 1.01

                Dim ReportHeaderVatAmount As Decimal = Math.Round(CheckNetAmount * CheckVatPercent, 2, System.MidpointRounding.AwayFromZero)

                If ReportHeaderVatAmount >= VatLowerBound AndAlso ReportHeaderVatAmount <= VatUpperBound Then
                    'Mehrwertsteuersatz passt
                    Select Case CheckVatType
                        Case VATType.FullVAT16 : Result.VATTypeFullVat = CheckVatType
                        Case VATType.FullVAT19 : Result.VATTypeFullVat = CheckVatType
                        Case VATType.RedVAT5 : Result.VATTypeReducedVat = CheckVatType
                        Case VATType.RedVAT7 : Result.VATTypeReducedVat = CheckVatType
                    End Select
                    If Result.VATTypeFullVat <> VATType.NoVAT AndAlso Result.VATTypeReducedVat <> VATType.NoVAT Then Exit For
                End If
            End If
        Next

        Return Result
    End Function

#Region "Konvertierungsroutinen RAW"
    ''' <summary>
    ''' Expects at least eight characters laid out as YYYYMMDD; characters after the eighth are
    ''' ignored, and an impossible month or day makes the Date constructor throw.
    ''' </summary>
    Private Function GetDateDatimeFromRAWDate(ByVal field As String) As Date
        'Umwandeln des als YYYYMMDD übergebenden Datums in Datetime-Format
        Dim Year As Integer = CInt(field.Substring(0, 4))
        Dim Month As Integer = CInt(field.Substring(4, 2))
        Dim Day As Integer = CInt(field.Substring(6, 2))
        Return New Date(Year, Month, Day)
    End Function

    ''' <summary>
    ''' The first character is the sign slot: '-' sets the factor to -1, any other character leaves
    ''' +1, and the slot is always dropped. Example: '-0001234' gives -1234 and '+0001234' gives
    ''' 1234; an empty or blank field returns 0.
    ''' </summary>
    Friend Function GetInt64FromRAWNumericValue(ByVal Field As String) As Int64
        'Umwandeln des als String übergebenen ganzzahligen Werts mit Vorzeichen an erster Stelle in einen Int64
        Dim Result As Int64 = 0
        Field = Field.Trim
        If Field.Length > 0 Then
            Dim Factor As Integer = 1
            If Field.Substring(0, 1) = "-" Then Factor = -1
            'Field verliert sign
            Field = Field.Substring(1, Field.Length - 1)
            Result = Convert.ToInt64(Field) * Factor
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Uses the same sign slot as GetInt64FromRAWNumericValue, then inserts a comma before the last
    ''' two digits. Example: '-0012345' becomes '00123,45' and, with factor -1, -123.45. A blank
    ''' field gives 0, and CDec reads the comma as the decimal separator under a comma-decimal
    ''' culture.
    ''' </summary>
    Friend Function GetDecimalFromRAWDecimaValue(ByVal Field As String) As Decimal
        'Priretro liefert alle Decimalwerte im String-Format ohne Dezimaltrennzeichen. Die letzten beiden Ziffern 
        'beziehen sich auf den Nachkommabereich
        'Diese Methode wandelt diese Form in einen Dezimalwert (2 Nachkommastellen) um
        Dim Result As Decimal = 0
        Field = Field.Trim
        If Field.Length > 0 Then
            Dim Factor As Integer = 1
            If Field.Substring(0, 1) = "-" Then Factor = -1
            'Field verliert sign
            Field = Field.Substring(1, Field.Length - 1)
            'Dezimaltrennzeichen vor den letzten zwei Stellen einfügen
            Field = Field.Substring(0, Field.Length - 2) & "," & Field.Substring(Field.Length - 2, 2)

            Result = CDec(Field) * Factor
        End If

        Return Result
    End Function


#End Region

#End Region

#End Region

#End Region

#End Region

#Region "Dispose"

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released here; the flag only records that Dispose has run.
        If Not _DisposedValue Then
        End If
        _DisposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub

#End Region

    ''' <summary>
    ''' One net amount per VAT rate found on an invoice, collected in GetScontoInfo to list the
    ''' amounts of mixed-rate invoices.
    ''' </summary>
    Private Class VATAmountItem
        Friend Property VATType As VATType = IsZaltevex.VATType.NoVAT
        Friend Property Amount As Decimal = 0
    End Class

    ''' <summary>
    ''' One discount line from the PDF: its amount, its rate, and whether it is the 'Skonto gesamt'
    ''' total, in which case VATType stays NoVAT.
    ''' </summary>
    Private Class ScontoAmountItem
        Friend Property VATType As VATType = IsZaltevex.VATType.NoVAT
        Friend Property ScontoAmount As Decimal = 0
        Friend Property IsTotalAmount As Boolean = False
    End Class

End Class
