' Business logic for settlement report rows in the session's typed dataset. It builds the filter
' lists and a DataView over the reports, narrows that view by status and year, works out each
' report's total status from its import and Datev data, and checks values the user enters in a
' grid. It also deletes reports together with their archived files, opens archived PDFs, logs,
' protocols and folders through the shell, and moves archive paths onto a new root. The data
' itself lives in the session's dataset; the class keeps only the session, its messenger and a
' cached status list. SetFilter works on the view that GetSettlementReportsView returns.
Imports ixnoviaUniversal
Imports System.Text.RegularExpressions

Friend Class SettlementReports
    Implements IDisposable

    '#Region "Member variables"
    Private _IsZaltevexSession As IsZaltevexSession = Nothing
    Private _Messenger As Messenger = Nothing
    ''' <summary>
    ''' Built on first use by StatusFilterList and then reused, so callers always get the same list
    ''' instance.
    ''' </summary>
    Private _TotalStatusFilterList As List(Of String) = Nothing
    ''' <summary>
    ''' Only flips to True in Dispose(Boolean); nothing else reads it.
    ''' </summary>
    Private _DisposedValue As Boolean = False
    '#End Region

    '#Region "Properties"

    Friend Sub New(Session As IsZaltevexSession)
        _IsZaltevexSession = Session
        ' The messenger is taken from the session's parent once, here, and is used for every
        ' message this class shows.
        _Messenger = Session.Parent.Messenger
    End Sub

    Friend ReadOnly Property Parent As IsZaltevexSession
        Get
            Return _IsZaltevexSession
        End Get
    End Property

    Friend ReadOnly Property StatusFilterList As List(Of String)
        Get
            ' Lazy initialisation keeps the three entries in a fixed order: all, working,
            ' complete. SetFilter compares against these same constants, so the list entries and
            ' the filter cases stay in step.
            If _TotalStatusFilterList Is Nothing Then
                _TotalStatusFilterList = New List(Of String)
                _TotalStatusFilterList.Add(STATUSALL)
                _TotalStatusFilterList.Add(STATUSWORKING)
                _TotalStatusFilterList.Add(STATUSCOMPLETE)
            End If

            Return _TotalStatusFilterList
        End Get
    End Property
    Friend ReadOnly Property YearFilterList As List(Of String)


        Get
            ' Collects the distinct years of all non-deleted reports, as strings, in the order the
            ' rows occur in the table. For example, rows dated 2021, 2022 and 2021 give "2021",
            ' "2022".
            Dim yearList = (From Settlement In _IsZaltevexSession.DataSet.tabSettlementReports
                                  Where Settlement.RowState <> DataRowState.Deleted
                                  Select CStr(Settlement.SettlementDate.Year)).Distinct.ToList()
            ' The "all years" entry is put in front only when there is at least one year. With no
            ' reports, an empty list is returned, not Nothing.
            If Not yearList Is Nothing AndAlso yearList.Count > 0 Then
                yearList.Insert(0, YEARSALL)
            End If

            Return yearList
        End Get
    End Property
    '#Region "Consts"

    Private Const STATUSALL As String = "Alle Status"
    ''' <summary>
    ''' These texts are both the entries shown in the filter lists and the selectors matched in
    ''' SetFilter's Select Case, so changing one changes how the filter reacts.
    ''' </summary>
    Friend Const STATUSWORKING As String = "in Bearbeitung"
    Private Const STATUSCOMPLETE As String = "Fertig"
    Friend Const YEARSALL As String = "Alle Jahre"
    Friend ReadOnly Property HasSettlements As Boolean
        Get
            ' Counts every row in the table, including rows marked as deleted but not yet
            ' accepted.
            Return _IsZaltevexSession.DataSet.tabSettlementReports.Count > 0
        End Get
    End Property
    ''' <summary>
    ''' Default property indexed by settlement ID. It is True only when the report has a
    ''' DatevBatchDate other than the default date. An unknown ID, or any other exception while
    ''' reading, gives False.
    ''' </summary>
    Default Friend ReadOnly Property CanUserInfosAdded(SettlementID As Integer) As Boolean
        Get
            Dim res As Boolean = False
            Try
                Dim datevBatchDate As Date = _IsZaltevexSession.DataSet.tabSettlementReports.FindByID(SettlementID).DatevBatchDate

                If datevBatchDate <> Nothing Then
                    res = True
                End If
            Catch ex As Exception
            End Try

            Return res
        End Get
    End Property

    Friend ReadOnly Property AreDetailInformationsAvailable(SettlementID As Integer) As Boolean
        Get
            Dim res As Boolean = False
            ' Relies on GetReportHeaders returning Nothing when no file header exists, and a
            ' possibly empty list otherwise. Both cases end as False here.
            Dim settlementReportHeaderRows = GetReportHeaders(SettlementID)

            If settlementReportHeaderRows IsNot Nothing AndAlso settlementReportHeaderRows.Count > 0 Then
                res = True
            End If

            Return res
        End Get
    End Property
    '#End Region

    ' '#End Region

    '#Region "Public methods"

    Friend Function GetReportHeaders(SettlementID As Integer) As List(Of dtsIsZaltevexSession.tabSettlementReportHeadersRow)
        ' Detail headers hang off a file header, which in turn belongs to the settlement, so the
        ' lookup takes two steps.
        Dim headerRows As List(Of dtsIsZaltevexSession.tabSettlementReportHeadersRow) = Nothing
        Dim loadRows As Boolean = True
        Dim SettlementReportFileHeader As dtsIsZaltevexSession.tabSettlementReportFileHeadersRow = Nothing

        Try
            ' First throws when no non-deleted file header matches. The exception is swallowed,
            ' which leaves the variable Nothing and makes the method return Nothing rather than an
            ' empty list.
            SettlementReportFileHeader = (From fileHeader In _IsZaltevexSession.DataSet.tabSettlementReportFileHeaders
                                       Where fileHeader.RowState <> DataRowState.Deleted AndAlso
                                          fileHeader.SettlementReportID = SettlementID).First
        Catch ex As Exception
            ' nothing 2 do
        End Try
        If SettlementReportFileHeader Is Nothing Then loadRows = False


        If loadRows = True Then
            ' Every non-deleted header linked to the file header's ID is collected. The result may
            ' be an empty list when the file header has no headers.
            headerRows = (From header In _IsZaltevexSession.DataSet.tabSettlementReportHeaders
                       Where header.RowState <> DataRowState.Deleted AndAlso
                             header.SettlementReportFileHeaderID = SettlementReportFileHeader.ID).ToList()
        End If

        Return headerRows
    End Function
    Friend Sub DeleteSettlementDetailInformations(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow)
        ' remove header
        Try

            ' Only the first file header of the settlement is deleted. Unlike GetReportHeaders,
            ' this query does not skip rows already marked as deleted.
            Dim fileHeaderRow = (From fileHeader In _IsZaltevexSession.DataSet.tabSettlementReportFileHeaders
                  Where fileHeader.SettlementReportID = Settlement.ID).FirstOrDefault
            If fileHeaderRow IsNot Nothing Then
                fileHeaderRow.Delete()
                ' AcceptChanges on the whole dataset commits every pending change in every table,
                ' not just this deletion, and drops deleted rows for good.
                _IsZaltevexSession.DataSet.AcceptChanges()
            End If
        Catch ex As InvalidOperationException
            ' An empty sequence is ok for us: there was nothing to delete.
            If Not ex.Message.Contains("Sequenz enthält keine Elemente") Then
                ' Any InvalidOperationException whose message does not contain that text is passed
                ' on to the caller unchanged.
                Throw
            End If
        End Try
    End Sub
    Friend Sub DeleteSettlement(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow,
                                Complete As Boolean)
        ' The files are gathered first and then deleted in one loop, each relative to the report's
        ' ArchiveFolder.
        Dim filesToDelete As List(Of String) = New List(Of String)


        ' The ZIP archive is removed only for a complete delete. The log and Datev files are
        ' removed in both cases whenever their names are not blank.
        If Complete AndAlso Settlement.ZIPFileName.Trim.Length > 0 Then
            filesToDelete.Add(Settlement.ZIPFileName)
        End If
        If Settlement.LogFileName.Trim.Length > 0 Then
            filesToDelete.Add(Settlement.LogFileName)
        End If

        If Settlement.DatevFileName.Trim.Length > 0 Then
            filesToDelete.Add(Settlement.DatevFileName)
        End If
        If (filesToDelete.Count > 0) Then
            For Each fn In filesToDelete
                Dim deleteFn = Settlement.ArchiveFolder & "\" & fn
                ' Files already missing are skipped, so a partly cleaned archive does not stop the
                ' delete. Any other file-system error still reaches the caller.
                If IO.File.Exists(deleteFn) Then
                    IO.File.Delete(deleteFn)
                End If
            Next
        End If

        Settlement.Delete()
        ' Without Complete, the row stays marked as Deleted and uncommitted, so the dataset still
        ' reports it as a pending change.
        If Complete Then
            _IsZaltevexSession.DataSet.AcceptChanges()
        End If
    End Sub

    Friend Function SetSettlementReportTotalStatus(ByVal SettlementID As Integer) As TotalStatus
        Dim drSettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow = _IsZaltevexSession.DataSet.tabSettlementReports.FindByID(SettlementID)

        ' Looks the row up by ID and hands it to the row overload. An unknown ID yields Nothing
        ' from FindByID.
        Return SetSettlementReportTotalStatus(drSettlementReport)

    End Function

    Friend Sub SetSettlementReportTotalStatusCompleted(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow)
        Settlement.TotalStatus = TotalStatus.Complete
        ' Forces the status to complete and records the time and the Windows user name, so the
        ' info text shows that the change was made by hand.
        Settlement.TotalStatusInfo = "Manuell gesetzt am " & Format(Now, "dd.MM.yyyy HH:mm:ss") & " von  " & My.User.Name
    End Sub

    ''' <summary>
    ''' The rules are checked in order and the first match wins. An imported file without a Datev
    ''' file is a new settlement advice. Otherwise, a missing DatevImportedDate or a MappedComplete
    ''' of False keeps the status at working. Only an import date together with MappedComplete gives
    ''' complete. Example: ImportDate set, DatevFileName "x", DatevImportedDate empty → Working with
    ''' the batch-not-imported text.
    ''' </summary>
    Friend Function SetSettlementReportTotalStatus(ByVal SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow) As TotalStatus
        Dim res As TotalStatus = TotalStatus.UnKnown
        Dim resInfo As String = "unbekannt"
        ' A Date set to Nothing is Date's default value; it stands for "no date entered" in every
        ' comparison below.
        Dim EmptyDate As Date = Nothing

        ' in work: file is imported but not completely processed
        If SettlementReport.ImportDate <> EmptyDate AndAlso SettlementReport.DatevFileName.Length = 0 Then
            res = TotalStatus.Working
            resInfo = "Neues Zahlungsavis, noch nicht verarbeitet"
        End If
        ' File is mapped and not written to datev-doc
        If res = TotalStatus.UnKnown AndAlso SettlementReport.DatevImportedDate = EmptyDate Then
            res = TotalStatus.Working
            resInfo = "Die erzeugten Buchungsstapel wurden noch nicht in Datev-Rewe eingelesen."
        End If

        If res = TotalStatus.UnKnown AndAlso Not SettlementReport.MappedComplete Then
            res = TotalStatus.Working
            resInfo = "Die Fehler der erzeugten Buchungsstapel wurden in Datev-Rewe noch nicht beseitigt."
        End If
        ' Import to datev is successfully
        If res = TotalStatus.UnKnown AndAlso (SettlementReport.DatevImportedDate <> EmptyDate And SettlementReport.MappedComplete) Then
            res = TotalStatus.Complete
            resInfo = "Das Zahlungsavis wurde vollständig verarbeitet."
        End If


        If res = TotalStatus.UnKnown Then
            Throw New ApplicationException("SettlementReport.SetSettlementReportTotalStatus." & Chr(13) & Chr(10) & _
                                           "Fehler: Der Arbeitsstatus der Abrechnungsdatei " & SettlementReport.ZIPFileName & " konnte nicht ermittelt werden!")

        End If

        ' Both the status and its text are written to the row, which marks it as modified.
        SettlementReport.TotalStatus = res
        SettlementReport.TotalStatusInfo = resInfo

        Return res
    End Function
    Friend Function GetSettlementReportsView(Sort As Boolean) As DataView
        If Sort Then
            ' Sorted by DateFrom, then by MappedComplete, among the non-deleted rows only.
            Dim mySortedSettlementReports = (From mySettlementReport In _IsZaltevexSession.DataSet.tabSettlementReports
                                             Where mySettlementReport.RowState <> DataRowState.Deleted
                                             Order By mySettlementReport.DateFrom,
                                                 mySettlementReport.MappedComplete).ToList()
            If Not mySortedSettlementReports Is Nothing AndAlso mySortedSettlementReports.Count > 0 Then
                Dim SortOrderCounter As Integer = 0
                For Each sortedSettlementReport In mySortedSettlementReports
                    ' SortOrder is renumbered 0, 1, 2, … in that order. AcceptChanges per row
                    ' keeps this renumbering from showing up as a user change.
                    sortedSettlementReport.SortOrder = SortOrderCounter
                    sortedSettlementReport.AcceptChanges()
                    SortOrderCounter += 1
                Next
                ' New rows get the next number as their default, so they sort after the existing
                ' ones. For example, with three rows numbered 0 to 2, a new row gets 3.
                _IsZaltevexSession.DataSet.tabSettlementReports.SortOrderColumn.DefaultValue = SortOrderCounter
            End If
        End If

        ' The view always sorts by the stored SortOrder. With Sort False, the numbers from an
        ' earlier run are used unchanged.
        Return New DataView(_IsZaltevexSession.DataSet.tabSettlementReports, "", "SortOrder", DataViewRowState.CurrentRows)

    End Function
    ''' <summary>
    ''' Filtering runs in two passes. First the status and year filter is applied, and every row it
    ''' shows is marked with KeepInView. Then the final filter adds "Or KeepInView=True". A row that
    ''' drops out of the criteria after the filter is set, for example because its status changed
    ''' while being edited, therefore stays visible until the next SetFilter call.
    ''' </summary>
    Friend Sub SetFilter(ByVal SettlementReportsView As DataView, _
                         ByVal StatusFilter As String,
                         ByVal YearsFilter As String)
        ' reset KeepInView for all rows
        If Not SettlementReportsView Is Nothing Then
            ' KeepInView is cleared on every live row first, so rows kept from an earlier filter
            ' do not carry over.
            For Each SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow In _IsZaltevexSession.DataSet.tabSettlementReports
                If SettlementReport.RowState <> DataRowState.Deleted Then
                    SettlementReport.KeepInView = False
                End If

            Next

            Dim myfilter As String = ""

            ' An unrecognised status text adds no status condition, just like the "all" entry.
            Select Case StatusFilter
                Case STATUSALL
                Case STATUSWORKING
                    myfilter = "TotalStatus=" & CInt(TotalStatus.Working).ToString
                Case STATUSCOMPLETE
                    myfilter = "TotalStatus=" & CInt(TotalStatus.Complete).ToString
            End Select

            Select Case YearsFilter
                Case YEARSALL
                Case Else
                    If myfilter.Length > 0 Then
                        myfilter &= " AND "
                    End If
                    ' The year text is turned into 1 January and 31 December of that year by date
                    ' parsing, then formatted by the shared SqlDate helper for the filter
                    ' expression.
                    Dim dateFrom As String = ixnoviaUniversal.DateTime.SqlDate(CDate("01.01." & YearsFilter), False)
                    Dim dateTo As String = ixnoviaUniversal.DateTime.SqlDate(CDate("31.12." & YearsFilter), False)
                    myfilter &= "(SettlementDate >=" & dateFrom & " AND SettlementDate <=" & dateTo & ")"

            End Select

            ' This first filter exists only to find the rows that currently match; it is replaced
            ' below.
            SettlementReportsView.RowFilter = myfilter

            If SettlementReportsView.Count > 0 Then
                For Each SettlementReportView As DataRowView In SettlementReportsView
                    CType(SettlementReportView.Row, dtsIsZaltevexSession.tabSettlementReportsRow).KeepInView = True
                Next

            End If

            ' With an empty filter every row is shown anyway, so the KeepInView clause is only
            ' added when there is a condition.
            If myfilter.Length > 0 Then
                myfilter = "(" & myfilter & ") Or KeepInView=True"

            End If

            SettlementReportsView.RowFilter = myfilter
        End If

    End Sub
    Friend Sub ResetFilter(ByVal SettlementReportsView As DataView)
        ' The default view shows working reports from all years.
        SetFilter(SettlementReportsView, STATUSWORKING, YEARSALL)
    End Sub

    Friend Function GetSettlementInfoText(SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow) As String
        Dim res As String = ""

        ' A Nothing row gives an empty string instead of an exception.
        If SettlementReport IsNot Nothing Then
            res = "Abrechnung vom " & Format(SettlementReport.SettlementDate, "dd.MM.yyyy") & _
                    ",   Dekade " & SettlementReport.Decade.ToString() & " (" & _
                                Format(SettlementReport.DateFrom, "dd.MM.yyyy") & " - " & _
                                Format(SettlementReport.DateTo, "dd.MM.yyyy") & "), Zahlbetrag " & _
                                Format(SettlementReport.TotalPaymentAmount, "###,###,##0.00")
        End If

        Return res

    End Function
    Friend Sub ShowSettlementPDF(SettlementID As Integer)
        Dim settlementReport As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing

        Try
            settlementReport = _IsZaltevexSession.DataSet.tabSettlementReports.FindByID(SettlementID)
        Catch ex As Exception
        End Try

        ' Both a failed lookup and an unknown ID end up here as the same exception.
        If settlementReport Is Nothing Then
            Throw New SettlementReportShowDocException("Keine gültige ID ausgewählt")
        End If

        ' The work folder is cleared before unzipping, so earlier extracted files cannot be
        ' mistaken for this archive's content.
        _IsZaltevexSession.ClearWorkFolder()
        Dim archiveFileName As String = settlementReport.ArchiveFolder & "\" & settlementReport.ZIPFileName
        Dim unzipResult As IsZaltevex.PriretroReader.UnzipSettlementFileResult = _IsZaltevexSession.PriretroReader.UnzipSettlementFile(archiveFileName, _IsZaltevexSession.DatevSettings.WorkFolder)

        ' Only the PDF is needed; the extracted plain-text file is removed straight away.
        If unzipResult.AscFileName.Trim.Length > 0 Then
            ' delete simple text file
            IO.File.Delete(unzipResult.AscFileName)
        End If

        If unzipResult.PDFFileName.Trim.Length = 0 Then
            Throw New SettlementReportShowDocException("Das PDF-File der Datei " & archiveFileName & " konnte nicht extrahiert werden!")
        End If

        ' Opens the PDF with whatever program the shell associates with it.
        Process.Start(unzipResult.PDFFileName)

    End Sub


    ''' <summary>
    ''' Separate exception type so callers can tell these user-facing display problems apart from
    ''' other errors.
    ''' </summary>
    Friend Class SettlementReportShowDocException
        Inherits System.ApplicationException
        Friend Sub New(ByVal Message As String)
            MyBase.New(Message)

        End Sub

    End Class
    Friend Function GetLogArchiveFileFullName(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow) As String
        Dim res As String = ""

        If Not Settlement Is Nothing Then
            ' The archive name is split only to reuse its body in a generated log name.
            Dim fileNameParts As Files.SplitFileNameResult = Files.SplitFileName(Settlement.ZIPFileName)
            Dim logFile As String = Settlement.LogFileName.Trim
            ' When the row has no log file name, a name of the form LOG_<adviser no>_<mandate
            ' no>_<archive name body>.txt is built from the current Datev settings.
            If logFile = "" Then
                logFile = "LOG_" & _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevBeraterNo.ToString & "_" & _
                                   _IsZaltevexSession.DatevSettings.DatevSettingsRow.MandateNo.ToString & "_" & fileNameParts.FileNameBody & ".txt"
            End If
            ' The result is not checked for existence; a Nothing row gives an empty string.
            res = Settlement.ArchiveFolder & "\" & logFile
        End If

        Return res
    End Function

    Friend Sub ShowArchiveFolder(SettlementID As Integer)
        Dim settlementReport As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing

        Try
            settlementReport = _IsZaltevexSession.DataSet.tabSettlementReports.FindByID(SettlementID)
        Catch ex As Exception
        End Try

        If settlementReport Is Nothing Then
            Throw New SettlementReportShowDocException("Keine gültige ID ausgewählt")
        End If

        ' The folder path is wrapped in quotes so a path containing spaces reaches the explorer as
        ' one argument.
        Process.Start("explorer.exe", """" & settlementReport.ArchiveFolder & """")

    End Sub

    Friend Sub ShowSettlementLogArchiveFile(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow)
        ' The flag stays True while every check passes. The first failing check shows its message
        ' and clears it, so at most one message appears.
        Dim warningRaised As Boolean = True
        Dim logFileFullName As String = ""

        If Settlement.ArchiveFolder.Length = 0 OrElse Not IO.Directory.Exists(Settlement.ArchiveFolder) Then
            warningRaised = False
            _Messenger.Message(919).Show()
        End If

        ' An empty log name and a missing log file both show message 920.
        If warningRaised AndAlso Settlement.LogFileName = "" Then
            warningRaised = False
            _Messenger.Message(920).Show()
        End If

        If warningRaised Then
            logFileFullName = Settlement.ArchiveFolder & "\" & Settlement.LogFileName
            Dim logFile As New IO.FileInfo(logFileFullName)
            If Not logFile.Exists Then
                warningRaised = False
                _Messenger.Message(920).Show()
            End If
        End If

        If warningRaised Then
            Try
                ' Opens the log with the shell's associated program. Any failure is shown as
                ' message 922, with the path and the error text.
                System.Diagnostics.Process.Start(logFileFullName)

            Catch ex As Exception
                _Messenger.Message(922).Show(logFileFullName, ex.Message)
            End Try
        End If


    End Sub


    Friend Sub ShowLogs(Settlement As dtsIsZaltevexSession.tabSettlementReportsRow)
        ' msg collects the names of the documents being opened, so the error message 887 can list
        ' them.
        Dim msg As String = ""
        Try
            Dim datevProtocolFileName As String = ""
            Dim datevImportProtocolFileName As String = ""
            Dim logFileName As String = ""

            msg = "Verarbeitungsprotokoll"
            ' Deleted or detached rows are skipped, which leaves every file name empty, and only
            ' the fallback session log below is shown.
            If Not Settlement Is Nothing AndAlso Settlement.RowState <> DataRowState.Deleted AndAlso Settlement.RowState <> DataRowState.Detached Then
                If Settlement.LogFileName.Trim.Length = 0 Then
                Else
                    ' When a debug import folder is set, the log is read from the work folder
                    ' instead of the archive.
                    If _IsZaltevexSession.MandateSettings.DebugImportFolder.Length = 0 Then
                        ' normal processing: read from archive
                        logFileName = _IsZaltevexSession.SettlementReports.GetLogArchiveFileFullName(Settlement)
                    Else
                        ' debug mode: read directly from workfolder
                        logFileName = _IsZaltevexSession.DatevSettings.WorkFolder & "\" & Settlement.LogFileName

                    End If
                End If


                If Settlement.DatevKrStapVProtocol.Trim.Length <> 0 Then
                    datevProtocolFileName = Settlement.ArchiveFolder & "\" & Settlement.DatevKrStapVProtocol
                    msg &= vbNewLine & "Datev-Protokoll für automatische Stapelverarbeitung"
                End If
                If Settlement.DatevImportProtocol.Trim.Length <> 0 Then
                    datevImportProtocolFileName = Settlement.ArchiveFolder & "\" & Settlement.DatevImportProtocol
                    msg &= vbNewLine & "Datev-Protokoll für automatische Stapelverarbeitung"

                End If
            End If
            ' With no usable log path, the current session log is written to a fixed LOG_<adviser
            ' no>_<mandate no>.txt in the work folder, so there is always something to show.
            If (logFileName = "" OrElse Not IO.File.Exists(logFileName)) Then
                ' log file in archive is missing, write the current log to the work folder
                Dim cleanLogFileName As String = "LOG_" & _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevBeraterNo.ToString & "_" & _
                                               _IsZaltevexSession.DatevSettings.DatevSettingsRow.MandateNo.ToString & ".txt"

                logFileName = _IsZaltevexSession.DatevSettings.DatevSettingsRow.WorkFolder & "\" & cleanLogFileName
                _IsZaltevexSession.Log.LogToFile(logFileName)


            End If


            ' Each document is opened separately. The first failure jumps to the handler, so later
            ' documents are not opened.
            System.Diagnostics.Process.Start(logFileName)
            If (datevProtocolFileName.Length > 0) Then
                System.Diagnostics.Process.Start(datevProtocolFileName)
            End If
            If (datevImportProtocolFileName.Length > 0) Then
                System.Diagnostics.Process.Start(datevImportProtocolFileName)
            End If

        Catch ex As Exception
            _Messenger.Message(887).Show(msg, ex.Message)
        End Try

    End Sub


    Friend Function UpdateSettlementArchivInfos() As Boolean
        ' The active root is lowercased and trimmed before comparing. Rewritten paths therefore
        ' start with the lowercase root.
        Dim activeArchiveRootPath = _IsZaltevexSession.PriretroSettings.ArchiveRootPath.ToLower.Trim
        Dim res As Boolean = False

        ' Nothing is changed unless at least one live report lies outside the active root. Then
        ' every live report is remapped, and the return value is True.
        If (From s In _IsZaltevexSession.DataSet.tabSettlementReports
            Where s.RowState <> DataRowState.Deleted AndAlso Not s.ArchiveFolder.ToLower().StartsWith( _
                                           activeArchiveRootPath)).Any Then
            res = True

            For Each settlement In _IsZaltevexSession.DataSet.tabSettlementReports
                If settlement.RowState = DataRowState.Deleted Then Continue For
                ' The old root is everything before the year\month segment, for example "D:\Old"
                ' for "D:\Old\2021\7". It is replaced with the active root, giving
                ' "<root>\2021\7".
                Dim currentArchivRootFolder = GetArchiveRootFolder(settlement.ArchiveFolder)
                settlement.ArchiveFolder = settlement.ArchiveFolder.Replace(currentArchivRootFolder, _
                                                                    activeArchiveRootPath)
                ' The year and month folders are created under the active root so the rewritten
                ' path exists on disk.
                CreateArchiveFolder(activeArchiveRootPath, settlement.ArchiveFolder)

                ' AcceptChanges keeps the path rewrite from counting as a pending user edit.
                settlement.AcceptChanges()
            Next
        End If

        Return res
    End Function
    ''' <summary>
    ''' Finds the first "yyyy\m" or "yyyy\mm" segment in the path and creates the year folder and
    ''' then the month folder under the given root. Example: root "e:\arch" and path "...\2021\7"
    ''' create "e:\arch\2021" and "e:\arch\2021\7", and that last path is returned. Without a match
    ''' nothing is created and the result is empty.
    ''' </summary>
    Private Function CreateArchiveFolder(ArchiveRootFolder As String, ArchiveFolder As String) As String
        Dim res As String = ""
        Dim regx As New System.Text.RegularExpressions.Regex("[0-9][0-9][0-9][0-9]\\[0-9]{1,2}", _
                                              RegexOptions.IgnorePatternWhitespace)
        Dim m As System.Text.RegularExpressions.Match = regx.Match(ArchiveFolder)

        If m.Success Then
            Dim folderParts() As String = m.Value.Split(New String() {"\"}, StringSplitOptions.None)
            Dim yearFolder As String = ArchiveRootFolder & "\" & folderParts(0)

            If Not IO.Directory.Exists(yearFolder) Then IO.Directory.CreateDirectory(yearFolder)

            Dim newFullArchiveFolder As String = yearFolder & "\" & folderParts(1)

            If Not IO.Directory.Exists(newFullArchiveFolder) Then IO.Directory.CreateDirectory(newFullArchiveFolder)

            res = newFullArchiveFolder

        End If

        Return res

    End Function

    ''' <summary>
    ''' Uses the same year\month pattern as CreateArchiveFolder. The text before the first match,
    ''' minus the backslash in front of it, is the root. Example: "D:\Old\2021\7" gives "D:\Old".
    ''' Without a match the result is empty.
    ''' </summary>
    Private Function GetArchiveRootFolder(ArchiveFolder As String) As String
        Dim res As String = ""
        Dim regx As New System.Text.RegularExpressions.Regex("[0-9][0-9][0-9][0-9]\\[0-9]{1,2}", _
                                             RegexOptions.IgnorePatternWhitespace)
        Dim m As System.Text.RegularExpressions.Match = regx.Match(ArchiveFolder)

        If m.Success Then
            Dim idx As Integer = ArchiveFolder.IndexOf(m.Value)
            res = ArchiveFolder.Substring(0, idx - 1)
        End If

        Return res

    End Function

    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is reported. A payment date before
    ''' the settlement date gives 903. An import date without a batch date gives 950. An import date
    ''' before the batch date gives 899. Marking the report complete without an import date gives
    ''' 900. Blank or unparseable date texts are treated as not entered. MessageID -1 means every
    ''' check passed.
    ''' </summary>
    Friend Function ValidateUserAddedInfos(settlement As dtsIsZaltevexSession.tabSettlementReportsRow,
                                  datevPaymentDateText As String,
                                  datevImportDateText As String,
                                  mappedComplete As Boolean) As IsZaltevex.IsZaltevexBase.ValidateResult


        Dim res As New IsZaltevex.IsZaltevexBase.ValidateResult()

        ' Initialze with default
        res.MessageID = -1
        res.MsgParams = New String() {}
        res.LogicObject = Me
        res.InvalidFieldName = ""

        Dim emptyDate As Date = Nothing
        Dim messageID As Integer = -1
        Dim fieldName As String = ""


        ' check paymentDate
        Dim datevPaymentDate As Date
        ' Only the date part is compared; the time of day is dropped.
        If datevPaymentDateText.Trim.Length > 0 AndAlso Date.TryParse(datevPaymentDateText, datevPaymentDate) Then
            datevPaymentDate = datevPaymentDate.Date
            If messageID = -1 AndAlso
                datevPaymentDate < settlement.SettlementDate Then
                ' tried to import a PaymentDate before Settlement was created 
                messageID = 903
                fieldName = "PaymentDate"
            End If
        End If
        ' check datevImportDate
        Dim datevImportDate As Date
        ' Skipped once the payment check has failed, so datevImportDate then keeps its default
        ' value.
        If messageID = -1 AndAlso datevImportDateText.Trim.Length > 0 AndAlso Date.TryParse(datevImportDateText, datevImportDate) Then
            datevImportDate = datevImportDate.Date
            If datevImportDate <> emptyDate Then
                If settlement.DatevBatchDate.Date = emptyDate Then
                    ' no keystap-file was created yet
                    messageID = 950
                    fieldName = "DatevImportDate"
                Else


                    If datevImportDate.Date < settlement.DatevBatchDate.Date Then

                        ' DatevImportDate shouldn't be before datevBatchDate (keystop-file was created)                    
                        messageID = 899
                        fieldName = "DatevImportDate"
                    End If
                End If
            End If
        End If

        If messageID = -1 Then
            ' datevImportDate is still the default when the text was blank or unparseable, so
            ' checking MappedComplete without a valid import date fails here.
            If mappedComplete AndAlso (datevImportDate = emptyDate) Then
                ' It should be imported at least
                messageID = 900
                fieldName = "MappedComplete"
            End If

        End If

        res.MessageID = messageID
        res.MsgParams = New String() {}
        res.LogicObject = Me
        res.InvalidFieldName = fieldName

        Return res

    End Function


    ''' <summary>
    ''' Only DataGridViewCell controls are accepted; anything else raises ArgumentException. The
    ''' placeholder row for a new entry, and rows without a bound item, are not checked and return
    ''' MessageID -1.
    ''' </summary>
    Friend Function Validate(Control As Object, ShowMsg As Boolean) As IsZaltevex.IsZaltevexBase.ValidateResult
        Dim res As New IsZaltevex.IsZaltevexBase.ValidateResult()

        ' Initialze with default
        res.MessageID = -1
        res.MsgParams = New String() {}
        res.LogicObject = Me
        res.InvalidFieldName = ""

        Dim ControlOK As Boolean = False

        Dim NewValue As String = ""
        Dim FieldName As String = ""
        Dim ValueNeedsValidation As Boolean = True
        Dim ValidatedCell As DataGridViewCell = Nothing
        Dim SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing


        If Control Is Nothing Then
            Throw New ArgumentException("Control wurde nicht angegeben!")
        End If

        ' Check if controltype is supported and extract fieldname
        If Not ControlOK AndAlso TypeOf Control Is DataGridViewCell Then

            ValidatedCell = CType(Control, DataGridViewCell)
            ControlOK = True

            If ValidatedCell.OwningRow.IsNewRow Then
                ValueNeedsValidation = False
            Else
                ' EditedFormattedValue is the text being entered, before it is committed to the
                ' row.
                NewValue = ValidatedCell.EditedFormattedValue.ToString()
            End If

        End If

        If Not ControlOK Then
            Throw New ArgumentException("Control wird nicht unterstützt!")
        End If

        ' Extract settlement report row from control
        If ValueNeedsValidation Then
            Dim _Row As System.Windows.Forms.DataGridViewRow = CType(Control, DataGridViewCell).OwningRow
            If _Row Is Nothing OrElse _Row.DataBoundItem Is Nothing Then
                ValueNeedsValidation = False
            End If
            If ValueNeedsValidation Then
                ' The bound item may be either a DataRowView, when bound through a view, or the
                ' row itself. Both cases are resolved to the typed settlement row.
                If TypeOf (_Row.DataBoundItem) Is DataRowView Then
                    SettlementReport = CType(CType(_Row.DataBoundItem, DataRowView).Row, dtsIsZaltevexSession.tabSettlementReportsRow)
                End If
                If TypeOf (_Row.DataBoundItem) Is DataRow Then
                    SettlementReport = CType(_Row.DataBoundItem, dtsIsZaltevexSession.tabSettlementReportsRow)
                End If

            End If

        End If

        If ValueNeedsValidation Then

            ' The field name comes from the control and selects the rule in the private Validate
            ' overload.
            FieldName = Universal.GetControlDataProperty(Control)
            res = Validate(SettlementReport, FieldName, NewValue)

            If Not ValidatedCell Is Nothing Then
                ' reset field
                SettlementReport.SetColumnError(FieldName, "")
                SettlementReport.RowError = ""
                If res.MessageID >= 0 Then
                    If ShowMsg Then _Messenger.Message(res.MessageID).Show(res.MsgParams)
                End If
            End If
        End If


        Return res

    End Function
    ''' <summary>
    ''' Each field name falls into one of three groups: fields with no check, fields with their own
    ''' rule, and names not listed, which throw. The result is returned through the implicit
    ''' function-name variable.
    ''' </summary>
    Private Function Validate(ByVal drSettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow, _
                              ByVal FieldName As String, _
                              ByVal Value As String) As IsZaltevexBase.ValidateResult
        Dim empty As Date = Nothing
        Dim MsgIdx As Integer = -1
        Dim MsgParams() As String = New String() {}

        Select Case FieldName

            Case "ID", "SortOrder", "TotalStatusImage", "TotalStatus", "TotalStatusInfo",
                    "KeepInView", "SettlementFileNo",
                    "SettlementDate",
                    "Decade", "DateFrom", "DateTo", "TotalPaymentAmount",
                    "ScontoAmountFullVAT", "ScontoAmountRedVAT", "ScontoAmountNoVAT", "ScontoTotalAmount",
                    "ArchiveFolder",
                     "DatevBatchName", "DatevBatchDate",
                    "ZIPFileName",
                    "DatevFileName", "ImportDate", "ImportSource"

            Case "PaymentDate", "LogFile"
                ' Check format of information if available. Will be checked automatically by Framework

            Case "DatevImportedDate"
                ' When Datev export runs automatically, the import date is not checked here.
                If _IsZaltevexSession.DatevSettings.DatevSettingsRow.AutoExportToDatev Then
                    ' nothing 2 do
                Else
                    Dim datevImportedDate As Date
                    Dim validDate As Boolean = False
                    ' field must contain a valid date
                    If Value.Trim().Length > 0 AndAlso
                    Date.TryParse(Value, datevImportedDate) Then
                        validDate = True
                    End If

                    If Not validDate Then
                        MsgIdx = 888
                    End If
                    ' A valid import date that lies before the batch date gives 890. An
                    ' unparseable or empty text has already given 888.
                    If validDate AndAlso datevImportedDate <> empty AndAlso datevImportedDate < drSettlementReport.DatevBatchDate Then
                        ' DatevImportedDate must not be before DatevBatchDate
                        MsgIdx = 890
                    End If
                End If

            Case "MappedComplete"

                ' The value arrives as the cell's formatted text, so only the exact string "True"
                ' counts as checked.
                If Value = "True" AndAlso drSettlementReport.SettlementDate = empty Then
                    ' MappedComplete shouldn't be true, if SettlementDate is empty
                    MsgIdx = 889
                End If

            Case Else
                Throw New ArgumentException("Feld " & FieldName & " nicht bekannt!")
        End Select

        Validate.MessageID = MsgIdx
        Validate.MsgParams = MsgParams
        Validate.InvalidFieldName = FieldName
        Validate.LogicObject = Me

    End Function

    ''' <summary>
    ''' Sets the numeric status from the Datev data. Nothing processed yet gives 0. Batch data
    ''' without an import date, or an import without MappedComplete, gives 1. An import date with
    ''' MappedComplete gives 2. Example: BatchName "", BatchDate and ImportedDate empty → 0.
    ''' </summary>
    Friend Function SetTotalStatus(drSettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow) As TotalStatus
        Dim empty As Date = Nothing
        Dim isDone As Boolean = False

        If drSettlementReport.DatevBatchName.Length = 0 AndAlso drSettlementReport.DatevBatchDate = empty AndAlso drSettlementReport.DatevImportedDate = empty Then
            drSettlementReport.TotalStatus = 0
            drSettlementReport.TotalStatusInfo = "Datei wurde eingelesen, aber noch nicht verarbeitet."
            isDone = True

        End If
        ' in work: file is imported but not completely processed
        If Not isDone Then
            If drSettlementReport.DatevImportedDate = empty Then
                drSettlementReport.TotalStatus = 1
                drSettlementReport.TotalStatusInfo = "Buchungen wurden noch nicht nach Datev übernommen."
                isDone = True
            Else
                If Not drSettlementReport.MappedComplete Then
                    drSettlementReport.TotalStatus = 1
                    drSettlementReport.TotalStatusInfo = "Fehlerhafte Buchungen wurden in Datev noch nicht korrigiert."
                    isDone = True
                End If
            End If
        End If

        ' Import to datev is successfully
        If Not isDone AndAlso drSettlementReport.DatevImportedDate <> empty AndAlso drSettlementReport.MappedComplete Then
            drSettlementReport.TotalStatus = 2
            drSettlementReport.TotalStatusInfo = "Buchungen wurden nach Datev übergeben, alle Fehler wurden beseitigt"
            isDone = True
        End If

        ' Whichever branch ran, the value stored on the row is returned as the enum.
        Return CType(drSettlementReport.TotalStatus, TotalStatus)

    End Function

    '#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Nothing is released here; the method only records that disposal has happened.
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

#End Region

End Class
