' Holds the working session for one mandate. The constructor opens that mandate's XML data file
' through an xmlDBManager, creating it with CreateDataBase when it is missing. It then backs the
' file up, checks its database version against the parent and mirrors the parent's voucher-number
' compare directions into a shadow table. Settings, reader, booker, log and billing helpers are
' built on first access with this session as their owner, and Dispose releases them. Helpers
' report progress and GUI needs through the On... methods, which raise this session's events. Save
' and DeleteDataSet act only while the manager exists and is neither read-only nor deleted.
Imports ixnoviaUniversal

''' <summary>
''' Callers must dispose the session so the helpers and the xmlDBManager are released; the
''' constructor also disposes the manager itself when initialisation fails.
''' </summary>
Friend Class IsZaltevexSession
    Implements IDisposable
    ''' <summary>
    ''' Loads, saves, backs up and deletes the session dataset. DeleteDataSet and Dispose set it to
    ''' Nothing, and after that Save and DeleteDataSet do nothing.
    ''' </summary>
    Private _XMLDBManager As xmlDBManager = Nothing
    Private _DataSet As dtsIsZaltevexSession = Nothing
    Private _IsZaltevexBase As IsZaltevexBase = Nothing
    Private _Messenger As Messenger = Nothing
    Friend Event MandateSettingsChanged(NewMandateNo As Integer, NewMandateName As String)
    Friend Event Saving()
    Friend Event Saved()
    Friend Event Initializing()
    Friend Event InitializingComplete()
    Friend Event InitializingFailed()
    Friend Event ProcessInit(Message As String, Min As Integer, Max As Integer, SupportsCancelation As Boolean)
    ''' <summary>
    ''' Cancel is ByRef, so a handler can set it to True and the helper that called
    ''' OnProcessProgress reads the changed value once the event returns.
    ''' </summary>
    Friend Event ProcessProgress(Value As Integer, Message As String, ByRef Cancel As Boolean)
    Friend Event ProcessComplete()
    Friend Event ProcessFailed()
    Friend Event LogicObjectGUINeeded(LogicObject As Object)
    ''' <summary>
    ''' Stays -1 only until the constructor stores the requested mandate ID.
    ''' </summary>
    Private _MandateID As Integer = -1
    ''' <summary>
    ''' Remains empty unless the constructor gets past loading and the version check.
    ''' </summary>
    Private _SessionDataSetFileName As String = ""
    Private _LogDatevCalls As Boolean
    Private _IgnoreLicence As Boolean
    Private _PriretroSettings As PriretroSettings = Nothing
    Private _DatevSettings As DatevSettings = Nothing
    Private _AccountSettings As AccountSettings = Nothing
    Private _SettlementReports As SettlementReports = Nothing
    Private _DatevCommunicator As DatevCommunicator = Nothing
    Private _DatevBooker As DatevBooker = Nothing
    Private _MandateSettings As MandateSettings = Nothing
    Private _PriretroReader As PriretroReader = Nothing
    Private _Log As IsZaltevexLog = Nothing
    Private _Billing As Billing = Nothing
    ''' <summary>
    ''' The constructor's EnableProgressForms argument goes straight to the manager and does not
    ''' change this field. Save re-applies this field's value, which is True unless the property has
    ''' been set.
    ''' </summary>
    Private _EnableProgressForms As Boolean = True
    Private _DoNotCheckControlAmounts As Boolean = False
    ''' <summary>
    ''' Thrown by the constructor when the manager reports that the mandate's data file is locked.
    ''' </summary>
    Friend Class MandateLockedException
        Inherits ApplicationException
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
    ''' <summary>
    ''' Wraps every other initialisation failure, except a user abort, in a text taken from the
    ''' parent's Messenger.
    ''' </summary>
    Friend Class SessionInitFailedException
        Inherits ApplicationException
        Public Sub New(Message As String)
            MyBase.New(Message)
        End Sub
    End Class
    Friend Class OperationAbortedByUserException
        Inherits ApplicationException
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
    ''' <summary>
    ''' Raises Initializing, then InitializingComplete on success or InitializingFailed before
    ''' rethrowing. Every failure leaves as an exception: a lock maps to MandateLockedException, a
    ''' user abort passes through, and anything else becomes SessionInitFailedException.
    ''' </summary>
    Friend Sub New(Parent As IsZaltevexBase, RegistryPath As String, commandLinePath As String, MandateID As Integer, EnableProgressForms As Boolean)
        ' Given defaults so the Catch branches can still format their messages when the failure
        ' happens before the mandate row is read.
        Dim MandateNo As Integer = 0
        Dim MandateName As String = ""
        _IsZaltevexBase = Parent
        _Messenger = _IsZaltevexBase.Messenger
        Me.LogDatevCalls = False
        Me.IgnoreLicence = False
        _MandateID = MandateID
        RaiseEvent Initializing()
        Try
            _DataSet = New dtsIsZaltevexSession
            Me.DataSet.EnforceConstraints = True
            ' If the ID is not in the parent's mandate list, the member access fails and lands in
            ' the generic SessionInitFailedException branch.
            With _IsZaltevexBase.DataSet.tabMandateList.FindByMandateID(MandateID)
                MandateNo = .MandateNo
                MandateName = .MandateName
            End With
            ' Both names derive from the ID; mandate 42 uses "42.XML" and backs up to
            ' "42_SIC.XML".
            Dim DBFileName As String = MandateID.ToString & ".XML"
            Dim BackUpFileName As String = MandateID.ToString & "_SIC.XML"
            Dim rgPth As String = RegistryPath
            If Not String.IsNullOrEmpty(commandLinePath) Then
                rgPth = ""
            End If
            ' An empty registry path makes the command-line path the only source for the data
            ' folder. CreateDataBase is the fill callback for a missing file, and it reads
            ' _MandateID and _IsZaltevexBase, so both must be set before this line.
            _XMLDBManager = New xmlDBManager(rgPth, "", commandLinePath, Me.DataSet, DBFileName, _IsZaltevexBase.DataBaseVersion, _IsZaltevexBase.LockFileName, AddressOf CreateDataBase, Nothing)
            With _XMLDBManager
                .LoadWhenLocked = False
                .ThrowExceptionWhenLocked = False
                .EnableProgressForms = EnableProgressForms
                ' With this set, a missing file makes the manager call CreateDataBase to fill the
                ' dataset instead of failing.
                .CreateIfDoesntExist = True
                .MinimumShowTime = 1000
            End With

            ' Load fills the same dtsIsZaltevexSession object exposed by the DataSet property,
            ' because that object was handed to the manager.
            _XMLDBManager.Load()
            _DataSet.EnforceConstraints = True
            ' The backup name must be set before AutoBackUp, which writes the copy.
            _XMLDBManager.AutoBackupFileName = BackUpFileName
            _XMLDBManager.AutoBackUp()
            ' A freshly created file passes, since CreateDataBase writes the parent's version. Any
            ' mismatch throws a plain ApplicationException, which the Catch turns into the generic
            ' failure message.
            If Me.DataBaseVersion <> _IsZaltevexBase.DataBaseVersion Then
                Throw New ApplicationException("Datenbankversion der Session " & Me.DataBaseVersion & " weicht von der angeforderen Datenbankversion " & _IsZaltevexBase.DataBaseVersion & " ab.")
            End If
            ' Joined with a backslash; a DataPath of "D:\Daten" gives "D:\Daten\42.XML".
            _SessionDataSetFileName = _XMLDBManager.DataPath & "\" & DBFileName
            ' Runs on every open, not only on creation, so the shadow table picks up IDs added to
            ' or removed from the parent since the file was last saved.
            Me.SyncShadowsWithIsZaltevexBase()
            RaiseEvent InitializingComplete()
        Catch e As Exception
            ' Disposes the half-opened manager before the exception is translated.
            If _XMLDBManager IsNot Nothing Then _XMLDBManager.Dispose()
            RaiseEvent InitializingFailed()
            If TypeOf e Is xmlDBManager.DataBaseIsLockedException Then
                Throw New MandateLockedException
            ElseIf TypeOf e Is xmlDBManager.DataBaseCanNotLockException Then
                Throw New SessionInitFailedException(_Messenger.Message(826).Text(MandateNo.ToString, MandateName))
            ElseIf TypeOf e Is xmlDBManager.DataBaseCanNotUnlockException Then
                Throw New SessionInitFailedException(_Messenger.Message(827).Text(MandateNo.ToString, MandateName))
            ElseIf TypeOf e Is xmlDBManager.DataBaseCreateException Then
                Throw New SessionInitFailedException(_Messenger.Message(828).Text())
            ElseIf TypeOf e Is xmlDBManager.UserAbortedException Then
                ' Rethrown as the manager's own exception type, so callers can catch
                ' xmlDBManager.UserAbortedException directly.
                Throw e
            Else
                ' The original message and stack trace are put into the text because the new
                ' exception does not carry the original as an inner exception.
                Throw New SessionInitFailedException(_Messenger.Message(829).Text(e.Message & vbNewLine & e.StackTrace))
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Only this one table pair is mirrored, matched on the "ID" column.
    ''' </summary>
    Private Sub SyncShadowsWithIsZaltevexBase()
        SyncShadowsGeneric(_IsZaltevexBase.DataSet.tabVoucherNoCompareDirections, Me.DataSet.tabVoucherNoCompareDirectionsShadow, "ID")
    End Sub
    ''' <summary>
    ''' Brings dtShadow to exactly one row per non-deleted key in dtSource. Only the key column is
    ''' copied, so other shadow columns keep their defaults. Both key columns must convert to Int32.
    ''' The nested loops compare every row with every other, giving rows times rows comparisons.
    ''' </summary>
    Private Sub SyncShadowsGeneric(dtSource As DataTable, dtShadow As DataTable, SyncFieldName As String)
        'First find all new ones missing in shadow and add them:
        For Each Row As DataRow In dtSource.Rows
            ' Source rows marked Deleted are skipped because reading their current values throws.
            If Row.RowState <> DataRowState.Deleted Then
                Dim NewFound As Boolean = False
                For Each RowShadow As DataRow In dtShadow.Rows
                    Dim SessionDataID As Integer = Convert.ToInt32(Row(SyncFieldName))
                    Dim ShadowID As Integer = Convert.ToInt32(RowShadow(SyncFieldName))
                    If SessionDataID = ShadowID Then
                        NewFound = True
                        Exit For
                    End If
                Next
                If Not NewFound Then
                    'See if this one is missing:
                    Dim NewRow As DataRow = dtShadow.NewRow
                    NewRow(SyncFieldName) = Row(SyncFieldName)
                    dtShadow.Rows.Add(NewRow)
                End If
            End If
        Next
        ' Committing the additions makes them Unchanged, so a later Delete removes them at once
        ' instead of leaving them in a Deleted state.
        dtShadow.AcceptChanges()

        'Now find all that have been deleted in source and delete them in shadow:
        Dim MoreAffected As Boolean = True
        ' After each removal the scan starts over, because removing a row from Rows ends the
        ' running For Each. With shadow {1,2,3} and source {2}, pass one removes 1, pass two
        ' removes 3, and pass three finds nothing and stops.
        While MoreAffected
            MoreAffected = False
            For Each RowShadow As DataRow In dtShadow.Rows
                Dim Found As Boolean = False
                ' Source rows marked Deleted count as absent here, so a shadow key whose source
                ' row is only marked for deletion is removed as well.
                For Each Row As DataRow In dtSource.Rows
                    If Row.RowState <> DataRowState.Deleted Then
                        Dim SessionDataID As Integer = Convert.ToInt32(Row(SyncFieldName))
                        Dim ShadowID As Integer = Convert.ToInt32(RowShadow(SyncFieldName))
                        If SessionDataID = ShadowID Then
                            Found = True
                            Exit For
                        End If
                    End If
                Next
                If Not Found Then
                    RowShadow.Delete()
                    ' AcceptChanges right after Delete takes the row out of Rows, which the
                    ' restart above depends on.
                    dtShadow.AcceptChanges()
                    MoreAffected = True
                    Exit For
                End If
            Next
        End While
        dtShadow.AcceptChanges()
    End Sub
    Friend ReadOnly Property Parent() As IsZaltevexBase
        Get
            Return _IsZaltevexBase
        End Get
    End Property

    ''' <summary>
    ''' Every lazy getter here follows the same pattern: the helper is created on first read and
    ''' cached. After Dispose the field has been cleared and the _DisposedValue guard blocks
    ''' re-creation, so these getters return Nothing.
    ''' </summary>
    Friend ReadOnly Property MandateSettings() As MandateSettings
        Get
            If Not _DisposedValue Then
                If _MandateSettings Is Nothing Then
                    _MandateSettings = New MandateSettings(Me)
                End If
            End If
            Return _MandateSettings
        End Get
    End Property

    Friend ReadOnly Property PriretroSettings() As PriretroSettings
        Get
            If Not _DisposedValue Then
                If _PriretroSettings Is Nothing Then
                    _PriretroSettings = New PriretroSettings(Me)
                End If
            End If
            Return _PriretroSettings
        End Get
    End Property

    Friend ReadOnly Property DatevSettings() As DatevSettings
        Get
            If Not _DisposedValue Then
                If _DatevSettings Is Nothing Then
                    _DatevSettings = New DatevSettings(Me)
                End If
            End If
            Return _DatevSettings
        End Get
    End Property

    Friend ReadOnly Property AccountSettings() As AccountSettings
        Get
            If Not _DisposedValue Then
                If _AccountSettings Is Nothing Then
                    _AccountSettings = New AccountSettings(Me)
                End If
            End If
            Return _AccountSettings
        End Get
    End Property

    Friend ReadOnly Property PriretroReader() As PriretroReader
        Get
            If Not _DisposedValue Then
                If _PriretroReader Is Nothing Then
                    _PriretroReader = New PriretroReader(Me)
                End If
            End If
            Return _PriretroReader
        End Get
    End Property

    Friend ReadOnly Property SettlementReports() As SettlementReports
        Get
            If Not _DisposedValue Then
                If _SettlementReports Is Nothing Then
                    _SettlementReports = New SettlementReports(Me)
                End If
            End If
            Return _SettlementReports
        End Get
    End Property

    Friend ReadOnly Property DatevCommunicator() As DatevCommunicator
        Get
            If Not _DisposedValue Then
                If _DatevCommunicator Is Nothing Then
                    _DatevCommunicator = New DatevCommunicator(Me)
                End If
            End If
            Return _DatevCommunicator
        End Get
    End Property

    Friend ReadOnly Property DatevBooker() As DatevBooker
        Get
            If Not _DisposedValue Then
                If _DatevBooker Is Nothing Then
                    _DatevBooker = New DatevBooker(Me)
                End If
            End If
            Return _DatevBooker
        End Get
    End Property

    ''' <summary>
    ''' Cleared by ClearForImport, and released by Dispose like the other helpers.
    ''' </summary>
    Friend ReadOnly Property Log As IsZaltevexLog
        Get
            If Not _DisposedValue Then
                If _Log Is Nothing Then
                    _Log = New IsZaltevexLog(Me)
                End If
            End If
            Return _Log
        End Get
    End Property

    Friend ReadOnly Property Billing() As Billing
        Get
            If Not _DisposedValue Then
                If _Billing Is Nothing Then
                    _Billing = New Billing(Me)
                End If
            End If
            Return _Billing
        End Get
    End Property

    Friend ReadOnly Property DataSet() As dtsIsZaltevexSession
        Get
            Return _DataSet
        End Get
    End Property

    ''' <summary>
    ''' Reads the first row of tabDataBaseVersion and throws if the table is empty. Trimming stops
    ''' padding from failing the comparison in the constructor.
    ''' </summary>
    Friend ReadOnly Property DataBaseVersion() As String
        Get
            Return _DataSet.tabDataBaseVersion.Rows(0).Item("Version").ToString.Trim
        End Get
    End Property

    Friend ReadOnly Property MandateID() As Integer
        Get
            Return _MandateID
        End Get
    End Property

    ''' <summary>
    ''' The new value is also passed on to the manager at once while one exists; after DeleteDataSet
    ''' or Dispose it is only stored.
    ''' </summary>
    Friend Property EnableProgressForms() As Boolean
        Get
            Return _EnableProgressForms
        End Get
        Set(value As Boolean)
            _EnableProgressForms = value
            If _XMLDBManager IsNot Nothing Then
                _XMLDBManager.EnableProgressForms = _EnableProgressForms
            End If
        End Set
    End Property

    Friend Property LogDatevCalls As Boolean
        Get
            Return _LogDatevCalls
        End Get
        Set(value As Boolean)
            _LogDatevCalls = value
        End Set
    End Property

    Friend Property IgnoreLicence As Boolean
        Get
            Return _IgnoreLicence
        End Get
        Set(value As Boolean)
            _IgnoreLicence = value
        End Set
    End Property

    Friend ReadOnly Property SessionDataSetFileName As String
        Get
            Return _SessionDataSetFileName
        End Get
    End Property
    ''' <summary>
    ''' Callback the manager uses to fill a new data file. The DataSet passed in must be a
    ''' dtsIsZaltevexSession for the cast to succeed. It writes one default row, keyed by the
    ''' mandate ID, into each settings table, plus the version row.
    ''' </summary>
    Friend Sub CreateDataBase(DataSetToFill As DataSet)
        Dim dts_ As dtsIsZaltevexSession = DataSetToFill
        Dim Row_ As dtsIsZaltevexBase.tabMandateListRow = Nothing
        ' The sync works on Me.DataSet, the set that was handed to the manager in the constructor,
        ' not on the dts_ reference.
        SyncShadowsWithIsZaltevexBase()
        With dts_.tabMandateSettings
            .Clear()
            .AddtabMandateSettingsRow("ZALTEVEX_LÖSCHEN", "ZALTEVEX_FERTIG", "")
            .AcceptChanges()
        End With

        ' The parent's mandate row supplies the ID stored in every settings row and the mandate
        ' name copied into the Datev settings.
        Row_ = _IsZaltevexBase.DataSet.tabMandateList.FindByMandateID(Me.MandateID)

        With dts_.tabPriretroSettings
            .Clear()
            ' The row is fully filled before it is added, so constraint checks on Add see complete
            ' values.
            Dim DRow As dtsIsZaltevexSession.tabPriretroSettingsRow = dts_.tabPriretroSettings.NewtabPriretroSettingsRow
            DRow.ID = Row_.MandateID
            DRow.PriretroCustomerNo = 0
            DRow.FTPServer = "ftp.raw.de"
            DRow.FTPPort = 21
            DRow.FTPRootDirectory = "ausgabe"
            DRow.FTPUserName = ""
            DRow.FTPPassword = ""
            DRow.FTPPassive = False
            DRow.ArchiveRootFolder = ""
            DRow.ProxyIP = ""
            DRow.ProxyPort = 0
            DRow.ProxyUserName = ""
            DRow.ProxyPassword = ""
            dts_.tabPriretroSettings.AddtabPriretroSettingsRow(DRow)
            ' Accepting the new row makes these defaults the unchanged starting state rather than
            ' pending edits.
            DRow.AcceptChanges()
        End With

        With dts_.tabAccountSettings
            .Clear()
            Dim DRow As dtsIsZaltevexSession.tabAccountSettingsRow = dts_.tabAccountSettings.NewtabAccountSettingsRow
            DRow.ID = Row_.MandateID
            ' By default, creditor accounts fall in the number range 70000 to 99999 inclusive.
            DRow.CreditorsNoCircleStart = 70000
            DRow.CreditorsNoCircleEnd = 99999
            DRow.ScontoFullVATBookingKey19 = 0
            DRow.ScontoAccountFullVAT19 = 0
            DRow.ScontoCostCenterFullVAT19 = ""
            DRow.ScontoFullVATBookingKey16 = 0
            DRow.ScontoAccountFullVAT16 = 0
            DRow.ScontoCostCenterFullVAT16 = ""
            DRow.ScontoRedVATBookingKey7 = 0
            DRow.ScontoAccountRedVAT7 = 0
            DRow.ScontoCostCenterRedVAT7 = ""
            DRow.ScontoRedVATBookingKey5 = 0
            DRow.ScontoAccountRedVAT5 = 0
            DRow.ScontoCostCenterRedVAT5 = ""
            DRow.ScontoNoVATBookingKey = 0
            DRow.ScontoAccountNoVAT = 0
            DRow.ClearanceAccount = 0
            DRow.UnmappablesAccount = 0
            dts_.tabAccountSettings.AddtabAccountSettingsRow(DRow)
            DRow.AcceptChanges()
        End With

        With dts_.tabDatevSettings
            .Clear()
            Dim DRow As dtsIsZaltevexSession.tabDatevSettingsRow = dts_.tabDatevSettings.NewtabDatevSettingsRow
            DRow.ID = Row_.MandateID
            DRow.DatevBeraterNo = 1001              'Default 1001 (repräsentiert den offenen Beraterbereich ohne gültige Beraternummer. Hier erfolgt keine Prüfung der Beraternummer durch den Datev Kernel.)
            DRow.MandateNo = 0
            DRow.MandateName = Row_.MandateName
            With DRow
                ' The fiscal year is set from the clock when the file is created, and the year
                ' start is written as "DD.MM", here 1 January.
                .FiscalYear = Now.Year
                .FiscalYearBeginDayAndMonth = "01.01"
                .DatevProgFolder = ""
                .DatevDataFolder = ""
                .AutoExportToDatev = True
                .DatevOPDataCategoryID = 0
                .DatevOPFormatVersion = 3
                .DatevProgFolder = ""
                .DatevDataFolder = ""
                .WorkFolder = ""
                .ExportFolder = ""
                .VoucherNoCompareDirectionID = 0
                .ImpersonalAccountsLength = 4
                .DatevKrExportTimeout = 30000
                .DatevKrStapVTimeout = 30000
                .DatevMaxVoucherNo1Len = 36
            End With
            dts_.tabDatevSettings.AddtabDatevSettingsRow(DRow)
            DRow.AcceptChanges()
        End With
        With dts_.tabDataBaseVersion
            .Clear()
            ' Taken from the parent so the version check in the constructor passes for a new file.
            .AddtabDataBaseVersionRow(_IsZaltevexBase.DataBaseVersion)
            .AcceptChanges()
        End With

    End Sub
    ''' <summary>
    ''' Emergency is passed through to the manager unchanged. Saving and Saved are raised only when
    ''' a save is actually attempted, and Saved is not raised if the manager's Save throws.
    ''' </summary>
    Friend Sub Save(Emergency As Boolean)
        Dim CanSave As Boolean = True
        If _XMLDBManager Is Nothing Then
            CanSave = False
        End If
        If CanSave Then
            If _XMLDBManager.IsReadonly Then
                CanSave = False
            End If
        End If
        If CanSave Then
            If _XMLDBManager.IsDeleted Then
                CanSave = False
            End If
        End If
        If CanSave Then
            RaiseEvent Saving()
            ' Re-applied on each save so the manager follows the current value of this field.
            _XMLDBManager.EnableProgressForms = _EnableProgressForms
            _XMLDBManager.Save(Emergency)
            RaiseEvent Saved()
        End If
    End Sub
    ''' <summary>
    ''' Open PDFs and logs are closed before the folders are emptied, because File.Delete fails on a
    ''' file that is still open elsewhere. The log is cleared afterwards, followed by a final
    ''' one-second pause.
    ''' </summary>
    Friend Sub ClearForImport()
        Universal.CloseALLPDFs()
        Universal.CloseALLLogs()
        Me.ClearWorkFolder()
        Me.ClearTempWorkFolder()
        Me.Log.Clear()
        System.Threading.Thread.Sleep(1000)
    End Sub
    ''' <summary>
    ''' Deletes only the files directly in the folder and leaves subfolders alone. GetFiles throws
    ''' when WorkFolder is empty or does not exist.
    ''' </summary>
    Friend Sub ClearWorkFolder()
        Dim WorkFiles() As String = IO.Directory.GetFiles(Me.DatevSettings.DatevSettingsRow.WorkFolder)
        If WorkFiles IsNot Nothing AndAlso WorkFiles.Length > 0 Then
            For Each Filen As String In WorkFiles
                IO.File.Delete(Filen)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Creates the temporary work folder if it is missing, and otherwise empties its top-level
    ''' files. One-second pauses run before and after.
    ''' </summary>
    Friend Sub ClearTempWorkFolder()
        System.Threading.Thread.Sleep(1000)
        Dim WorkFolder As String = Me.DatevSettings.TempWorkFolder
        If Not IO.Directory.Exists(WorkFolder) Then
            IO.Directory.CreateDirectory(WorkFolder)
        Else
            Dim WorkFiles() As String = IO.Directory.GetFiles(WorkFolder)
            If WorkFiles IsNot Nothing AndAlso WorkFiles.Count > 0 Then
                For Each Filen As String In WorkFiles
                    IO.File.Delete(Filen)
                Next
            End If
        End If

        System.Threading.Thread.Sleep(1000)
    End Sub
    ''' <summary>
    ''' Uses the same guards as Save. After Delete the manager is closed, disposed and set to
    ''' Nothing, so the session can no longer save or delete, although the in-memory DataSet is
    ''' kept.
    ''' </summary>
    Friend Sub DeleteDataSet()
        Dim CanDelete As Boolean = True
        If _XMLDBManager Is Nothing Then
            CanDelete = False
        End If
        If CanDelete Then
            If _XMLDBManager.IsReadonly Then
                CanDelete = False
            End If
        End If
        If CanDelete Then
            If _XMLDBManager.IsDeleted Then
                CanDelete = False
            End If
        End If
        If CanDelete Then
            _XMLDBManager.Delete()
            _XMLDBManager.Close()
            _XMLDBManager.Dispose()
            _XMLDBManager = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Returns MessageID -1 when everything is fine. The first failing check wins, in this
    ''' order: Priretro settings (881), Datev settings (882), account settings (883). Import
    ''' runs the first two checks, Convert runs all three, and any other level returns -1
    ''' unchecked.
    ''' </summary>
    Friend Function Validate(Level As ValdiationLevels) As IsZaltevexBase.ValidateResult
        ' Assigning members right after "= Nothing" works because ValidateResult is a value type.
        ' The sub-validators' own message IDs and field names are dropped; only LogicObject shows
        ' which settings object failed.
        Dim ReturnValue As IsZaltevexBase.ValidateResult = Nothing
        ReturnValue.MessageID = -1 'OK das ist der fall
        ReturnValue.MsgParams = New String() {} 'Parameterliste
        ReturnValue.InvalidFieldName = "" 'Fehlerhaftes Feld
        ReturnValue.LogicObject = Me ' Referenz auf Logikobjekt

        Dim ErrorDone As Boolean = False

        ' The first Select runs the checks that Import and Convert share, and the second adds the
        ' account check for Convert only. ErrorDone keeps the first failure from being
        ' overwritten.
        Select Case Level
            Case ValdiationLevels.Convert, ValdiationLevels.Import
                'Prüfen ob alles Nötige vorhanden ist:
                If Me.PriretroSettings.Validate(Level).MessageID <> -1 Then
                    ErrorDone = True
                    With ReturnValue
                        .MessageID = 881
                        .LogicObject = Me.PriretroSettings
                    End With
                End If
                If Not ErrorDone Then
                    If Me.DatevSettings.Validate(Level).MessageID <> -1 Then
                        ErrorDone = True
                        With ReturnValue
                            .MessageID = 882
                            .LogicObject = Me.DatevSettings
                        End With
                    End If
                End If
        End Select
        Select Case Level
            Case ValdiationLevels.Convert
                If Not ErrorDone Then
                    If Me.AccountSettings.Validate(Level).MessageID <> -1 Then
                        ErrorDone = True
                        With ReturnValue
                            .MessageID = 883
                            .LogicObject = Me.AccountSettings
                        End With
                    End If
                End If
        End Select
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Visual Basic only lets the declaring class raise its events, so helper objects call these
    ''' methods to raise the session's events.
    ''' </summary>
    Friend Sub OnProcessInit(Message As String, Min As Integer, Max As Integer, SupportsCancelation As Boolean)
        RaiseEvent ProcessInit(Message, Min, Max, SupportsCancelation)
    End Sub
    Friend Sub OnProcessProgress(Value As Integer, Message As String, ByRef Cancel As Boolean)
        RaiseEvent ProcessProgress(Value, Message, Cancel)
    End Sub
    Friend Sub OnProcessComplete()
        RaiseEvent ProcessComplete()
    End Sub
    Friend Sub OnProcessFailed()
        RaiseEvent ProcessFailed()
    End Sub
    Friend Sub OnMandateSettingsChanged(NewMandateNo As Integer, NewMandateName As String)
        RaiseEvent MandateSettingsChanged(NewMandateNo, NewMandateName)
    End Sub
    Friend Sub OnLogicObjectGUINeeded(LogicObject As Object)
        RaiseEvent LogicObjectGUINeeded(LogicObject)
    End Sub
    ''' <summary>
    ''' Also blocks the lazy getters from creating helpers once disposal has run.
    ''' </summary>
    Private _DisposedValue As Boolean ' Redundante Aufrufe ermitteln

    ' Objekte durch Aufruf von Dispose freigeben.
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not _DisposedValue Then
            If disposing Then
                If _MandateSettings IsNot Nothing Then
                    _MandateSettings = Nothing
                End If
                If _PriretroSettings IsNot Nothing Then
                    _PriretroSettings.Dispose()
                    _PriretroSettings = Nothing
                End If
                If _DatevSettings IsNot Nothing Then
                    _DatevSettings.Dispose()
                    _DatevSettings = Nothing
                End If
                If _AccountSettings IsNot Nothing Then
                    _AccountSettings.Dispose()
                    _AccountSettings = Nothing
                End If
                If _PriretroReader IsNot Nothing Then
                    _PriretroReader.Dispose()
                    _PriretroReader = Nothing
                End If
                If _SettlementReports IsNot Nothing Then
                    _SettlementReports.Dispose()
                    _SettlementReports = Nothing
                End If
                If _DatevCommunicator IsNot Nothing Then
                    _DatevCommunicator.Dispose()
                    _DatevCommunicator = Nothing
                End If
                If _DatevBooker IsNot Nothing Then
                    _DatevBooker.Dispose()
                    _DatevBooker = Nothing
                End If
                If _Log IsNot Nothing Then
                    _Log.Dispose()
                    _Log = Nothing
                End If
                If _Billing IsNot Nothing Then
                    _Billing.Dispose()
                    _Billing = Nothing
                End If
                If _XMLDBManager IsNot Nothing Then
                    _XMLDBManager.Dispose()
                    _XMLDBManager = Nothing
                End If
            End If

        End If
        _DisposedValue = True
    End Sub

    ' IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie oben Bereinigungscode in Dispose(ByVal disposing As Boolean) ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    Friend Property DoNotCheckControlAmounts As Boolean
        Get
            Return _DoNotCheckControlAmounts
        End Get
        Set(value As Boolean)
            _DoNotCheckControlAmounts = value
        End Set
    End Property
End Class
