' Loads the message file when constructed, then Init reads the encrypted parameter file, opens the
' base XML database through xmlDBManager and runs the licence check. Init must run before most
' members are used, and it sets _IsInitialized last. The DataSet holds the mandate list, and at
' most one IsZaltevexSession is current at a time. CreateNewSession swaps the current session and
' keeps an event handler attached, so name or number changes in the session are written back into
' the mandate list. Licencing, GeneralSettings and WebServices are created on first access, and
' WebServices reads its proxy and timeout from GeneralSettings, which needs the loaded database.
Imports Ixnovia

''' <summary>
''' Owns the database manager and the current session, and Dispose releases both.
''' </summary>
Friend Class IsZaltevexBase
  Implements IDisposable

#Region "Klassenvariablen"
  'File-Konstanten
  Friend Const ISAVISPARAMFILENAME = "IsZaltevexParam.DAT"
  ''' <summary>
  ''' GetLicence and GetNewLicence both overwrite this file in the application directory with a
  ''' licence file the user chose.
  ''' </summary>
  Friend Const ISAVISLICFILENAME = "IsZaltevex.LIC"
  ''' <summary>
  ''' Exists only while GetNewLicence validates a new licence file, and is deleted on success or
  ''' after being copied back.
  ''' </summary>
  Friend Const ISAVISBACKUPLICFILENAME = "IsZaltevexBackup.LIC"
  Friend Const BILLONGLOGENCRYPTED = "IsZaltevexPDFParameters.PRM"
  Friend Const BILLINGLOGDECRYPTED = "AbrechnungsLog.txt"

  'Konstanten für die untergeordneten Klassen
  Friend Const MANDATEIDNONE = -1

  'Registry
  Friend Const REGISTRYPATH = "Software\ixnovia\IsZaltevex\Settings"


  'Private Klassenvariablen
  Private Const REQUIREDDATABASEVERSION = "22.10.1"
  Private Const DATABASEFILENAME = "IsZaltevexDatabase.xml"
  ''' <summary>
  ''' Handed to xmlDBManager in Init through the LockFileName property.
  ''' </summary>
  Private Const DATABASELOCKFILENAME = "IsZaltevexLock.xml"
  Private Const MESSAGESFILENAME = "IsZaltevexMsgs.xml"
  ''' <summary>
  ''' Created in Init, so DataPath and DataBaseCreated need Init to have run first, while Save and
  ''' XMLUnlock check for Nothing.
  ''' </summary>
  Private _XMLDBManager As ixnoviaUniversal.xmlDBManager = Nothing
  Private _DataSet As dtsIsZaltevexBase = Nothing
  Private _Messenger As ixnoviaUniversal.Messenger = Nothing
  Private _WebServices As ixnoviaUniversal.Web.WebServices = Nothing
  ''' <summary>
  ''' Nothing until CreateNewSession succeeds, and Nothing again after DeleteMandate or after a
  ''' session error that is not handled.
  ''' </summary>
  Private _IsZaltevexSession As IsZaltevexSession = Nothing
  Private _Licencing As Licencing
  ''' <summary>
  ''' Becomes True only after both phases of Init, and Save does nothing until then.
  ''' </summary>
  Private _IsInitialized As Boolean = False
  ''' <summary>
  ''' The three values below hold decrypted text once ReadParams has run.
  ''' </summary>
  Private _ImperatorPassword As String = ""
  Private _ixnoviaWebServiceUser As String = ""
  Private _ixnoviaWebServicePassword As String = ""
  Private _CustomerName As String = ""
  Private _CustomerNo As String = ""
  ''' <summary>
  ''' Keeps the default DateTime until a bridging code is accepted, and HasValidLicenceBridgingKey
  ''' treats that default as "no key".
  ''' </summary>
  Private _BypassLicencingDateTime As DateTime
  Private _GeneralSettings As GeneralSettings = Nothing
  ''' <summary>
  ''' Set by the \STARTONLY command-line switch in Init.
  ''' </summary>
  Private _FirstMandateAutoLoad As Boolean = False
  Private _CreateSettlementFileReadLog As Boolean

  'Teamviewer
  Friend Const TEAMVIEWERDOWNLOADURI = "http://www.ixnovia.example/common/files/software"
  Friend Const TEAMVIEWERFileName = "ixnoviaFernwartung.exe"

  'CmdLineParameter
  Friend Const CMDLINEIGNORELICENCE = "\IGNORELICENCE"
  Friend Const CMDLINESHOWIMPERATORLOGON = "\IMPERATOR"
  Friend Const CMDLINESTARTWITHOUTMANDATESELECT = "\STARTONLY"    'Wenn angegeben, wird nicht der Bildschirm zur Mandantenauswahl gestartet, sondern mit dem zuletzt verwendeten

  'Sonstige Konstanten
  Friend Const REMOVEINVALIDDATEVCHARSREGEXPATTERN = "[^0-9a-zA-Z$%&*+\-/]"
#End Region
#Region "Events"
  ''' <summary>
  ''' FirstLoad is True when CreateNewSession is called while no session is open.
  ''' </summary>
  Friend Event SessionChanging(FirstLoad As Boolean)
  ''' <summary>
  ''' Raised with -1 at the end of Init and after DeleteMandate, when no mandate is loaded.
  ''' </summary>
  Friend Event SessionChanged(MandateID As Integer)

  Friend Event MandateAdded(MandateID As Integer)
  Friend Event MandateDeleted(MandateID As Integer)
  ''' <summary>
  ''' Raised after the current session changed its mandate name or number and the list row was
  ''' updated.
  ''' </summary>
  Friend Event MandateListChanged()

  Friend Event ImperatorModusActivated()
  Friend Event ImperatorModusDeactivated()



#End Region
  ''' <summary>
  ''' Loads the messages before anything else, because Init maps its errors to message texts. A
  ''' missing file or a load failure ends construction with an ApplicationException.
  ''' </summary>
  Public Sub New()
    'Nestrichmeldungsdatei laden
    _Messenger = New ixnoviaUniversal.Messenger

    Dim MessageFileName = My.Application.Info.DirectoryPath + "\" + MESSAGESFILENAME
    If Not System.IO.File.Exists(MessageFileName) Then
      Throw New ApplicationException("Meldungsdatei" + vbCrLf + MessageFileName + vbCrLf + " nicht gefunden.")
    End If

    'Nachrichtendatei einlesen
    Try
      _Messenger.LoadMessageFile(MessageFileName)
    Catch ex As Exception
      Throw New ApplicationException("Unerwarteter Ausnahmefehler beim Laden der Meldungsdatenbank." + vbCrLf +
                                     "Details:" + vbCrLf +
                                     ex.Message)
    End Try

  End Sub
  ''' <summary>
  ''' Runs in two phases. The first reads parameters and loads the database, and any error here ends
  ''' Init with a ConverterInit exception. The second handles command-line switches and the licence,
  ''' where several licence errors only show a message and Init still completes.
  ''' </summary>
  Friend Sub Init()

    'Parameter-Dateien einlesen und prüfen
    Try
      'Mit IsZaltevexParam.Dat-Datei
      Call ReadParams()

      'Initialisieren xmlDBManager
      _DataSet = New dtsIsZaltevexBase

      'Prüfen, ob bei den Kommandozeilenparametern der Pfad zur Datendatei angegeben wurde; wenn ja, darf nicht die Registry abgelegt werden.
      Dim CmdLineDBPath = GetCommandLinePath()
      ' With no /DATAPATH argument CmdLineDBPath is empty and the registry path is passed to the
      ' manager.
      Dim Regpath = REGISTRYPATH

      If Not String.IsNullOrEmpty(CmdLineDBPath) Then
        Regpath = ""    'Verhindert, dass Pfad in Registry übertragen wird
      End If

      ' CreateDatabase and UpdateDataBase are passed as callbacks, and the required version goes
      ' with them.
      _XMLDBManager = New ixnoviaUniversal.xmlDBManager(Regpath,
                                                     "",
                                                     CmdLineDBPath,
                                                     _DataSet,
                                                     DATABASEFILENAME,
                                                     REQUIREDDATABASEVERSION,
                                                     LockFileName,
                                                     AddressOf CreateDatabase,
                                                     AddressOf UpdateDataBase)
      ' Set before Load so that it applies to this first load.
      _XMLDBManager.LoadWhenLocked = False

      'Loads the database
      _XMLDBManager.Load()


      ' Turned on after loading, so constraint breaks from later row edits throw instead of
      ' passing silently.
      _DataSet.EnforceConstraints = True

      CreateSettlementFileReadLog = False

    Catch ex As Exception
      ' Each known exception type throws at once, so IsHandled only decides whether the catch-all
      ' message 4 is used at the end.
      Dim IsHandled = False
      If TypeOf ex Is ixnoviaUniversal.xmlDBManager.DataBaseCanNotLockException Then
        IsHandled = True
        ' Message 0 gets the original text and stack trace, while messages 1 and 3 get no
        ' parameter.
        Throw New ConverterInitFailedException(Messenger.Message(0).Text(ex.Message + vbCrLf + ex.StackTrace()))
      End If

      If TypeOf ex Is ixnoviaUniversal.xmlDBManager.DataBaseCanNotUnlockException Then
        IsHandled = True

        Throw New ConverterInitFailedException(Messenger.Message(1).Text)
      End If

      If TypeOf ex Is ixnoviaUniversal.xmlDBManager.UserAbortedException Then
        IsHandled = True
        ' A user abort gets its own exception type so the caller can tell it apart from a failure.
        Throw New ConverterInitUserAbortedException("")
      End If

      If TypeOf ex Is ixnoviaUniversal.xmlDBManager.DataBaseUpdateException Then
        IsHandled = True
        Throw New ConverterInitFailedException(Messenger.Message(2).Text(REQUIREDDATABASEVERSION))
      End If

      If TypeOf ex Is ixnoviaUniversal.xmlDBManager.DataBaseCreateException Then
        IsHandled = True
        Throw New ConverterInitFailedException(Messenger.Message(3).Text)
      End If

      If Not IsHandled Then
        Throw New ConverterInitFailedException(Messenger.Message(4).Text(ex.Message + vbCrLf + ex.StackTrace))
      End If

    End Try

    'Licencing
    Dim frmStatus As frmStatusInfo = Nothing
    Try
      ' Any other arguments are ignored here, and the order of the switches does not matter.
      For Each CommandLineKey In My.Application.CommandLineArgs
        CommandLineKey = CommandLineKey.ToUpper
        Select Case CommandLineKey
          Case CMDLINEIGNORELICENCE
            ' Skips the whole licence block below, and later makes AddMandate refuse to add
            ' mandates.
            Licence.IsToIgnore = True
          Case CMDLINESTARTWITHOUTMANDATESELECT
            _FirstMandateAutoLoad = True
        End Select
      Next

      If Not Licence.IsToIgnore Then

        ' Refresh and DoEvents let the status form paint before GetLicence blocks the UI thread.
        frmStatus = New frmStatusInfo("Prüfe Lizenzierung über ixnovia-Zentralrechner ...")
        frmStatus.Width = 455

        frmStatus.Show()
        frmStatus.Refresh()
        My.Application.DoEvents()

        ' The empty name marks the first attempt, and a True result means a licence file chosen by
        ' the user was accepted, which message 928 confirms.
        Dim HasNewLicence = GetLicence("")

        frmStatus.Close()
        frmStatus.Dispose()

        If HasNewLicence Then
          Messenger.Message(928).Show(Licence.CustomerNo.ToString, Licence.CustomerName)
        End If

        'Abfrage auf Maintenance

        Dim UpdateText = "Version" + Licence.CurrentProductVersion
        ' A default date counts as "no date", and otherwise the date is added in dd.MM.yyyy form.
        If Licence.CurrentProductVersionDate <> Nothing Then
          UpdateText = UpdateText + " vom " + Format(Licence.CurrentProductVersionDate, "dd.MM.yyyy")
        End If

        If Licence.UpdateIsPossible Then
          Messenger.Message(801).Show(UpdateText)
        End If
        If Licence.UpdateIsNecessary Then
          Messenger.Message(802).Show(UpdateText)
        End If

        ' The ConverterInitFailedException thrown here is none of the types handled in the Catch
        ' below, so it reaches the caller wrapped again with message 936.
        If Licence.UpdateIsImpossible Then
          Messenger.Message(803).Show()
          Throw New ConverterInitFailedException("Version kann nicht mehr aktualisiert werden!")
        End If

      End If

      ' Reset only when the licence block ends without an exception.
      Me.DoNoDeleteFTPFiles = False

    Catch ex As Exception
      ' The status form may still be open when GetLicence throws, so it is closed here as well.
      If Not frmStatus Is Nothing Then
        frmStatus.Close()
        frmStatus.Dispose()
      End If


      Dim IsHandled = False

      ' Cancel in GetLicence ends Init as a user abort.
      If TypeOf ex Is IsZaltevexBase.ConverterInitLicenceReadAbortException Then
        Throw New IsZaltevexBase.ConverterInitUserAbortedException("")
      End If

      ' For this and the next three licence errors, only a message is shown, and Init goes on to
      ' set _IsInitialized and raise SessionChanged.
      If TypeOf ex Is Licencing.UnknownCustomerException Then
        IsHandled = True
        Messenger.Message(803).Show(Licence.CustomerNo.ToString)
      End If

      If TypeOf ex Is Licencing.LicenceDateExceededException Then
        IsHandled = True
        Dim ex2 = CType(ex, Licencing.LicenceDateExceededException)
        Messenger.Message(845).Show(Format(ex2.ExpirationDate, "dd.MM.yyyy"))
      End If

      If TypeOf ex Is Licencing.LicenceVersionExceededException Then
        IsHandled = True
        Dim ex2 As Licencing.LicenceVersionExceededException = CType(ex, Licencing.LicenceVersionExceededException)
        Messenger.Message(805).Show(ex2.ExpirationVersion)
      End If

      If TypeOf ex Is Licencing.WebAuthentificationException Then
        IsHandled = True
        Messenger.Message(806).Show(ex.Message)
      End If

      If Not IsHandled Then
        Throw New ConverterInitFailedException(Messenger.Message(936).Text(ex.Message + vbCrLf + ex.StackTrace))
      End If

    End Try

    _IsInitialized = True
    ' -1 tells listeners that no mandate is loaded yet.
    RaiseEvent SessionChanged(-1)
  End Sub

#Region "Eigenschaften"
  Friend ReadOnly Property Messenger() As ixnoviaUniversal.Messenger
    Get
      Return _Messenger
    End Get
  End Property

  ''' <summary>
  ''' Created on first use with a reference back to this object, and the same instance is kept after
  ''' that.
  ''' </summary>
  Friend ReadOnly Property Licence As Licencing
    Get
      If _Licencing Is Nothing Then
        _Licencing = New Licencing(Me)
      End If
      Return _Licencing
    End Get
  End Property
  Friend ReadOnly Property Session As IsZaltevexSession
    Get
      Return _IsZaltevexSession
    End Get
  End Property
  ''' <summary>
  ''' Built once and cached, and GetNewLicence clears the cache so the next access uses the new
  ''' customer number. A proxy is used only when ProxyIP is not blank, and credentials are added
  ''' when either the user name or the password is not blank.
  ''' </summary>
  Friend ReadOnly Property WebServices As ixnoviaUniversal.Web.WebServices
    Get
      If _WebServices Is Nothing Then
        Dim Proxy As System.Net.WebProxy = Nothing
        If GeneralSettings.GeneralSettingsRow.ProxyIP.Trim.Length > 0 Then
          Proxy = New System.Net.WebProxy(GeneralSettings.GeneralSettingsRow.ProxyIP.Trim, GeneralSettings.GeneralSettingsRow.ProxyPort)
          If GeneralSettings.GeneralSettingsRow.ProxyUserName.Trim.Length > 0 Or GeneralSettings.GeneralSettingsRow.ProxyPassword.Trim.Length > 0 Then
            Dim ProxyCredential As New System.Net.NetworkCredential(GeneralSettings.GeneralSettingsRow.ProxyUserName, GeneralSettings.GeneralSettingsRow.ProxyPassword)
            Proxy.Credentials = ProxyCredential
          End If
        End If
        'Zusammensetzen der dotted-Versionsnummer
        Dim arrProgramVersion = ProgramVersion.Split(New String() {"."}, StringSplitOptions.None)

        Dim DottedVersion = arrProgramVersion(0) + "." + arrProgramVersion(1) + "." + arrProgramVersion(2)

        ' The timeout comes from the settings row, whose default CreateDatabase sets to 15 * 1000
        ' = 15000.
        _WebServices = New ixnoviaUniversal.Web.WebServices(Licence.CustomerNo, SerialNo, DottedVersion, IxnoviaWebServiceUser, IxnoviaWebServicePassword, Proxy, GeneralSettings.GeneralSettingsRow.ixnoviaWebServicesTimeout)

      End If
      Return _WebServices
    End Get
  End Property
  Friend ReadOnly Property GeneralSettings As GeneralSettings
    Get
      If _GeneralSettings Is Nothing Then
        _GeneralSettings = New GeneralSettings(Me)
      End If
      Return _GeneralSettings
    End Get
  End Property

  Friend Property CreateSettlementFileReadLog As Boolean
    Get
      Return _CreateSettlementFileReadLog
    End Get
    Set(value As Boolean)
      _CreateSettlementFileReadLog = value
    End Set
  End Property

  Friend ReadOnly Property ByPassLicencingUntilDateTime As DateTime
    Get
      Return _BypassLicencingDateTime
    End Get
  End Property
  ''' <summary>
  ''' Decrypts the code and parses it as a date. The date must not lie in the past, otherwise an
  ''' exception is thrown and the earlier bypass date stays as it was.
  ''' </summary>
  Friend WriteOnly Property LicenceBridgingCode() As String
    Set(value As String)
      Try
        value = Ixnovia.Strings.Stringfunctions.DecryptStringSimple(value)
      Catch ex As Exception
        Throw New LicenceBridgingCodeIsInvalidException()
      End Try

      Dim BridgingCodeDate As Date
      If Not Date.TryParse(value, BridgingCodeDate) Then
        Throw New LicenceBridgingCodeIsInvalidException()
      End If

      If BridgingCodeDate < Now Then
        Throw New LicenceBridgingCodeTimeExceededException()
      End If

      _BypassLicencingDateTime = BridgingCodeDate
    End Set
  End Property

  Friend ReadOnly Property Initialized As Boolean
    Get
      Return _IsInitialized
    End Get
  End Property
  ''' <summary>
  ''' Needs Init, because _XMLDBManager is Nothing before it.
  ''' </summary>
  Friend ReadOnly Property DataBaseCreated As Boolean
    Get
      Return _XMLDBManager.DataBaseCreated
    End Get
  End Property
  Friend ReadOnly Property ImperatorPassword() As String
    Get
      Return _ImperatorPassword
    End Get
  End Property
  Friend ReadOnly Property IxnoviaWebServiceUser() As String
    Get
      Return _ixnoviaWebServiceUser
    End Get
  End Property
  Friend ReadOnly Property IxnoviaWebServicePassword() As String
    Get
      Return _ixnoviaWebServicePassword
    End Get
  End Property
  ''' <summary>
  ''' Used by ReadParams as the key for all three parameter lines, and a new array is returned on
  ''' each read.
  ''' </summary>
  Friend ReadOnly Property CSSLayer() As Byte()
    Get
      'Schlüssel (16 Byte) hier eintragen
      Return {&H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0,
              &H0}
    End Get
  End Property
  Friend ReadOnly Property LockFileName As String
    Get
      Return DATABASELOCKFILENAME
    End Get
  End Property
  Friend ReadOnly Property FirstMandateAutoLoad() As Boolean
    Get
      Return _FirstMandateAutoLoad
    End Get
  End Property

  ''' <summary>
  ''' Init sets this back to False only when the licence block finishes without an exception.
  ''' </summary>
  Friend Property DoNoDeleteFTPFiles As Boolean = False
  ''' <summary>
  ''' Set by OnImperatorModusActivated and OnImperatorModusDeactivated.
  ''' </summary>
  Friend Property ImperatorModusIsActive As Boolean = False
#End Region
#Region "Funktionen für Klassenvariablen"
  Friend ReadOnly Property IxnoviaColor As Drawing.Color
    Get
      Return Drawing.Color.FromArgb(127, 20, 29)
    End Get
  End Property
  Friend ReadOnly Property DataSet() As dtsIsZaltevexBase
    Get
      Return _DataSet
    End Get
  End Property
  Friend ReadOnly Property DataPath As String
    Get
      Return _XMLDBManager.DataPath
    End Get
  End Property
  ''' <summary>
  ''' Builds a new DataTable on each call, with entries of the form "Neuer Mandant (0)" as name plus
  ''' number. The rows are sorted by that text, so the number only decides the order between equal
  ''' names.
  ''' </summary>
  Friend ReadOnly Property MandateSelectionListView As DataView
    Get
      Dim dt As New DataTable
      dt.Columns.Add("MandateID", GetType(Integer))
      dt.Columns.Add("Entry", GetType(String))
      For Each MandateListRow As dtsIsZaltevexBase.tabMandateListRow In DataSet.tabMandateList.Rows
        If MandateListRow.MandateID <> MANDATEIDNONE Then
          Dim dr As DataRow = dt.NewRow
          dr("MandateID") = MandateListRow.MandateID
          dr("Entry") = MandateListRow.MandateName + " (" + MandateListRow.MandateNo.ToString + ")"
          dt.Rows.Add(dr)
        End If

      Next
      dt.AcceptChanges()

      Dim SelectionListView As DataView = New DataView(dt, "", "Entry", DataViewRowState.CurrentRows)

      Return SelectionListView
    End Get
  End Property
  ''' <summary>
  ''' Counts every list row, including any row with MANDATEIDNONE, which the selection view leaves
  ''' out.
  ''' </summary>
  Friend ReadOnly Property HasMandates() As Boolean
    Get
      Dim Result = False
      If Me.DataSet.tabMandateList.Count > 0 Then
        Result = True
      End If
      Return Result
    End Get
  End Property
  Friend ReadOnly Property ProductName As String
    Get
      Return Convert.ToString("IsZaltevex" + " - " + "Priretro Zaltevex -> Datev")
    End Get
  End Property
  Public ReadOnly Property SerialNo() As String
    Get
      Return "023063"
    End Get
  End Property
  ''' <summary>
  ''' WebServices keeps only the first three parts of this version.
  ''' </summary>
  Public ReadOnly Property ProgramVersion() As String
    Get
      Return Application.ProductVersion
    End Get
  End Property
  ''' <summary>
  ''' Reads the first row of the version table, so it throws if the table is empty.
  ''' </summary>
  Friend ReadOnly Property DataBaseVersion As String
    Get
      Return _DataSet.tabDataBaseVersion.Rows(0)("Version").ToString
    End Get
  End Property

  Public ReadOnly Property ReleaseInfo() As String
    Get
      Dim RInfo As String = ""
      Return RInfo
    End Get
  End Property
  Public ReadOnly Property LicenceInfo() As String
    Get
      Dim sb As New System.Text.StringBuilder

      sb.AppendLine("Dieses Produkt verwendet die Software SharpZipLib (https://github.com/icsharpcode/SharpZipLib),")
      sb.AppendLine("Copyright 2000-2018 SharpZipLib Contributors,")
      sb.AppendLine("die unter der MIT Lizenz veröffentlich wurde:")

      sb.AppendLine("https://github.com/icsharpcode/SharpZipLib/blob/master/LICENSE.txt")

      Return sb.ToString
    End Get
  End Property


#End Region
#Region "Mandantenfunktionen"
  ''' <summary>
  ''' The licence checks sit outside the Try, so their exceptions reach the caller as they are. Any
  ''' later failure, including the web service call or Save, comes back as
  ''' ConverterNewMandateIDException carrying the original message.
  ''' </summary>
  Friend Function AddMandate() As Integer
    Dim NewMandateID As Integer = MANDATEIDNONE

    If Licence.IsToIgnore Then
      Throw New ConvertertNoLicenceException
    End If
    If Not Licence.IsValid Then
      Throw New ConverterLicenceNotValidException()
    End If

    Try
      'Neue MandateID reservieren
      Dim DataRow As dtsIsZaltevexBase.tabMandateListRow
      DataRow = _DataSet.tabMandateList.NewtabMandateListRow

      ' The ID comes from the web service, and the first access builds WebServices from
      ' GeneralSettings and the licence customer number.
      DataRow.MandateID = WebServices.GetNewMandateID

      DataRow.MandateName = "Neuer Mandant"
      DataRow.MandateNo = 0
      _DataSet.tabMandateList.AddtabMandateListRow(DataRow)
      ' Accepted before Save so that the new row is part of the saved database.
      _DataSet.tabMandateList.AcceptChanges()

      'Speichern der Datenbank (im Normalfall)
      Save(False, False)

      NewMandateID = DataRow.MandateID
      RaiseEvent MandateAdded(NewMandateID)

    Catch ex As Exception
      Throw New ConverterNewMandateIDException(ex.Message)
    End Try

    'Liste der Daten zum Selection-Listbox anlegen und Ergebnis zurückgeben
    Return NewMandateID
  End Function
  ''' <summary>
  ''' Does nothing without a current session. The session deletes its own data and is disposed
  ''' before its list row is removed, so afterwards no session is current and listeners receive -1.
  ''' </summary>
  Friend Sub DeleteMandate()
    If Not _IsZaltevexSession Is Nothing Then
      Dim LocalIDToDelete = _IsZaltevexSession.MandateID

      _IsZaltevexSession.DeleteDataSet()

      _IsZaltevexSession.Dispose()
      _IsZaltevexSession = Nothing
      GC.Collect()

      'Löschen des Eintrags in der MandantenListe
      DataSet.tabMandateList.FindByMandateID(LocalIDToDelete).Delete()
      DataSet.tabMandateList.AcceptChanges()

      RaiseEvent MandateDeleted(LocalIDToDelete)
      _IsZaltevexSession = Nothing
      RaiseEvent SessionChanged(-1)
    End If
  End Sub
  ''' <summary>
  ''' The new session is built before the old one is saved and disposed. If building fails, the
  ''' previous session is still in _IsZaltevexSession. A user abort or a locked mandate is swallowed.
  ''' Any other error disposes the current session and is rethrown.
  ''' </summary>
  Friend Sub CreateNewSession(MandateID As Integer)
    Dim tmpIsZaltevexSession As IsZaltevexSession = Nothing
    Dim HasSession As Boolean = False
    Dim FirstLoad As Boolean = True

    Dim SessionChangingForm As frmSessionChanging = Nothing

    ' Raised before any work is done, so it is also raised when the switch later fails.
    RaiseEvent SessionChanging(_IsZaltevexSession Is Nothing)

    Try
      If Not _IsZaltevexSession Is Nothing Then
        ' The old session shows no progress forms during the switch, and the Catch turns them back
        ' on when the old session is kept.
        _IsZaltevexSession.EnableProgressForms = False
        HasSession = True
        FirstLoad = False
      End If

      ' Detached from the old session here and attached again to whichever session is current at
      ' the end, so a session never gets the handler twice.
      RemoveSessionHandlers()

      If HasSession Then
        ' Shown only when switching from an existing session, not on the first load.
        SessionChangingForm = New frmSessionChanging
        SessionChangingForm.Show()
      End If

      If Not _IsZaltevexSession Is Nothing Then
        HasSession = True
        FirstLoad = False
      End If

      ' The new session is built while the old one is still open, and FirstLoad is True only when
      ' there was none.
      tmpIsZaltevexSession = New IsZaltevexSession(Me, REGISTRYPATH, GetCommandLinePath(), MandateID, FirstLoad)

      If Not _IsZaltevexSession Is Nothing Then
        _IsZaltevexSession.Save(False)
        _IsZaltevexSession.Dispose()
        _IsZaltevexSession = Nothing
      End If

      _IsZaltevexSession = tmpIsZaltevexSession
      AddSessionHandlers()


      ' Turned on only after the swap, so progress forms stay hidden while the new session is
      ' built.
      _IsZaltevexSession.EnableProgressForms = True

      If Not SessionChangingForm Is Nothing Then
        SessionChangingForm.Close()
        SessionChangingForm.Dispose()
      End If
      RaiseEvent SessionChanged(MandateID)

    Catch ex As Exception
      If Not SessionChangingForm Is Nothing Then
        SessionChangingForm.Close()
        SessionChangingForm.Dispose()
      End If
      If Not tmpIsZaltevexSession Is Nothing Then
        tmpIsZaltevexSession.EnableProgressForms = False
        tmpIsZaltevexSession.Dispose()
        tmpIsZaltevexSession = Nothing
      End If

      Dim ErrHandled = False

      If TypeOf ex Is ixnoviaUniversal.xmlDBManager.UserAbortedException Then
        'Nothing to do
        ErrHandled = True
      End If

      If TypeOf ex Is IsZaltevexSession.MandateLockedException Then
        'Nothing to do
        ErrHandled = True
      End If

      ' For a user abort or a locked mandate, the old session keeps running with its handler and
      ' progress forms restored.
      If ErrHandled AndAlso Not _IsZaltevexSession Is Nothing Then
        AddSessionHandlers()
        _IsZaltevexSession.EnableProgressForms = True
      End If

      ' Any other error closes the old session too, so no session is current when the exception
      ' reaches the caller.
      If Not ErrHandled Then
        If Not _IsZaltevexSession Is Nothing Then
          _IsZaltevexSession.Dispose()
          _IsZaltevexSession = Nothing
        End If
        Throw ex
      End If

    End Try

  End Sub
  ''' <summary>
  ''' Returns MANDATEIDNONE when no session is open. Otherwise it saves the current session, adds a
  ''' new mandate through AddMandate (with the same licence checks), copies the current session file
  ''' to "&lt;new ID&gt;.XML" in the same folder, and clears history tables in the copy. For
  ''' example, with the current file ...\17.XML and new ID 1234, the copy is ...\1234.XML. The new
  ''' mandate is not opened here.
  ''' </summary>
  Friend Function CopyMandate() As Integer
    Dim NewMandateID As Integer = MANDATEIDNONE

    'Es muss zur Kopierzeit ein Mandant gewählt sein
    If Not _IsZaltevexSession Is Nothing Then

      ' Saved first so that the file copied below has the current data.
      _IsZaltevexSession.Save(False)

      'Mandanten-Namen zum Kopieren übernehmen.
      Dim NewMandateName = "Kopie von " + _IsZaltevexSession.DatevSettings.DatevSettingsRow.MandateName

      'Neue MandateID und Einfügen der Mandateninformation im tabMandateList-Table
      NewMandateID = AddMandate()

      'Namen im tabMandateList per sofort ändern 
      Dim MandateListRow = DataSet.tabMandateList.FindByMandateID(NewMandateID)
      MandateListRow.MandateNo = 0
      MandateListRow.MandateName = NewMandateName
      MandateListRow.AcceptChanges()

      Dim CurrentMandateFileName = _IsZaltevexSession.SessionDataSetFileName
      Dim NewMandateFileName = ixnoviaUniversal.Files.SplitFileName(CurrentMandateFileName).Path + "\" + NewMandateID.ToString + ".XML"

      'DataSet auf Platte kopieren
      System.IO.File.Copy(CurrentMandateFileName, NewMandateFileName)

      'Name, Mandanten-No und sonstigen Leichen entfernen.
      Dim tmpIsZaltevexSessionDS As New dtsIsZaltevexSession
      ' IgnoreSchema reads the data into the typed schema of dtsIsZaltevexSession and ignores any
      ' schema stored in the file.
      tmpIsZaltevexSessionDS.ReadXml(NewMandateFileName, System.Data.XmlReadMode.IgnoreSchema)

      ' Expects at least one settings row in the copied file.
      Dim ZaltevexSettingsRow = tmpIsZaltevexSessionDS.tabDatevSettings(0)
      ZaltevexSettingsRow.MandateName = NewMandateName
      ZaltevexSettingsRow.MandateNo = 0

      'Leiche 1: Log
      tmpIsZaltevexSessionDS.tabLog.Clear()

      'Leiche 2: Zahlungen
      tmpIsZaltevexSessionDS.tabDatevOP.Clear()

      'Leiche 3: ScontoSaldierungsinformationen
      tmpIsZaltevexSessionDS.tabSettlementReportHeaderScontoInfos.Clear()

      'Leiche 4: Scontoabrechnungsheader
      tmpIsZaltevexSessionDS.tabSettlementReportHeaders.Clear()


      'Leiche 5: Scontoabrechnungsdateiheader
      tmpIsZaltevexSessionDS.tabSettlementReportFileHeaders.Clear()

      'Leiche 6: Scontoabrechnungsdaten
      tmpIsZaltevexSessionDS.tabSettlementReports.Clear()

      'Leiche 7: Datev-Buchungen
      tmpIsZaltevexSessionDS.tabDatevBookings.Clear()


      tmpIsZaltevexSessionDS.AcceptChanges()

      ' Written with IgnoreSchema, so the file holds the data without an embedded schema, as
      ' ReadXml above expected.
      tmpIsZaltevexSessionDS.WriteXml(NewMandateFileName, System.Data.XmlWriteMode.IgnoreSchema)
      tmpIsZaltevexSessionDS.Dispose()
    End If

    Return NewMandateID
  End Function
#End Region
#Region "Standardfunktionen Iniz als Klassenvariablen"
  ''' <summary>
  ''' Reads three lines in a fixed order: the Imperator password, the web service user and the web
  ''' service password. Each is then decrypted with CSSLayer. Any failure becomes an
  ''' ApplicationException, which Init reports as message 4.
  ''' </summary>
  Private Sub ReadParams()
    Dim fs As System.IO.StreamReader = Nothing

    Try
      'Parameterdatei auslesen:
      fs = New System.IO.StreamReader(My.Application.Info.DirectoryPath + "\" + ISAVISPARAMFILENAME)
      _ImperatorPassword = fs.ReadLine
      _ixnoviaWebServiceUser = fs.ReadLine
      _ixnoviaWebServicePassword = fs.ReadLine
      fs.Close()
      fs.Dispose()

      'Passwortentschlüsselungen
      _ImperatorPassword = Ixnovia.Strings.Stringfunctions.DecryptString(CSSLayer, _ImperatorPassword)
      _ixnoviaWebServiceUser = Ixnovia.Strings.Stringfunctions.DecryptString(CSSLayer, _ixnoviaWebServiceUser)
      _ixnoviaWebServicePassword = Ixnovia.Strings.Stringfunctions.DecryptString(CSSLayer, _ixnoviaWebServicePassword)

    Catch ex As Exception
      If Not fs Is Nothing Then
        fs.Close()
        fs.Dispose()
      End If

      Throw New ApplicationException("Fehler beim Einlesen der Parameter-Datei: " + vbCrLf +
                                     ex.Message)
    End Try

  End Sub
  ''' <summary>
  ''' Returns True only after a file given by the user was validated. An empty
  ''' TriedLicenceFileName marks the first attempt and selects message 807 instead of 808.
  ''' </summary>
  Private Function GetLicence(ByVal TriedLicenceFileName As String) As Boolean
    ' The result is set by assigning to the function name, and the recursive calls below use this
    ' same function.
    GetLicence = False

    Try
      'Prüfen welche Lizenzinformationen vorliegen:
      Licence.Validate()

      ' A successful Validate returns True only on a retry with a file name, so the first call
      ' returns False even when the licence is fine.
      If TriedLicenceFileName.Length > 0 Then
        GetLicence = True
      End If


    Catch ex As Exception
      Dim IsHandled = False
      Dim frmMsg As MsgBoxResult = Nothing

      If TypeOf ex Is Licencing.NoLicInfoAvailableException Then
        IsHandled = True
        If TriedLicenceFileName.Length = 0 Then
          frmMsg = Messenger.Message(807).Show()
        Else
          frmMsg = Messenger.Message(808).Show(TriedLicenceFileName)
        End If
      End If

      If TypeOf ex Is Licencing.LicenceFileDamagedException Then
        IsHandled = True
        frmMsg = Messenger.Message(809).Show
      End If


      ' The answer to the message decides what happens. Cancel aborts, and Init turns that into a
      ' user abort. Yes lets the user pick a licence file. No shows message 810 and sets
      ' IsToIgnore, so the program runs without a licence and AddMandate refuses.
      If IsHandled Then
        Select Case frmMsg
          Case vbCancel
            Throw New ConverterInitLicenceReadAbortException
          Case vbYes
            'Frage, ob Lizenz neu einlesen
            Dim LicenceFileDialog As New OpenFileDialog
            LicenceFileDialog.Title = "Lizenzdatei einlesen"
            LicenceFileDialog.CheckFileExists = True
            LicenceFileDialog.FileName = TriedLicenceFileName

            Dim LicenceFileName = ""
            If LicenceFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
              LicenceFileName = LicenceFileDialog.FileName
            End If

            LicenceFileDialog.Dispose()

            If LicenceFileName.Length > 0 Then
              If System.IO.File.Exists(LicenceFileName) Then
                ' The chosen file replaces the licence file in the application directory, and the
                ' recursive call validates it again and may ask again with message 808.
                Dim FullLicencePath = My.Application.Info.DirectoryPath + "\" + ISAVISLICFILENAME
                If IO.File.Exists(FullLicencePath) Then
                  IO.File.Delete(FullLicencePath)
                End If
                IO.File.Copy(LicenceFileName, FullLicencePath)

                Licence.ReadLicfile()

                GetLicence(LicenceFileName)

                ' After a chosen file was processed, the result is the licence state and not the
                ' value of the recursive call.
                Return Licence.IsValid
              Else
                LicenceFileName = ""
              End If
            End If
            ' A cancelled dialog or a missing file starts over as a first attempt, and the result
            ' of that call is not used, so this path returns False.
            If LicenceFileName.Length = 0 Then
              GetLicence("")
            End If
          Case vbNo
            Messenger.Message(810).Show()
            Licence.IsToIgnore = True
        End Select
      End If
      If Not IsHandled Then
        Throw ex
      End If
    End Try


  End Function
  ''' <summary>
  ''' Returns one of three states. The default DateTime means NoKeyAvailable, a later time means
  ''' Valid, and anything else means Invalid. Because the setter refuses past dates, Invalid only
  ''' happens once an accepted date has passed.
  ''' </summary>
  Friend Function HasValidLicenceBridgingKey() As LicenceBridgingKeyValidity
    Dim NoKeyValue As DateTime
    Dim retVal = LicenceBridgingKeyValidity.NoKeyAvailable
    'Prüfen, ob Überbrückungsschlüssel angegeben wurde
    If Me.ByPassLicencingUntilDateTime <> NoKeyValue Then
      If Me.ByPassLicencingUntilDateTime > Now Then
        retVal = LicenceBridgingKeyValidity.Valid
      Else
        retVal = LicenceBridgingKeyValidity.Invalid
      End If

    End If

    Return retVal
  End Function
  ''' <summary>
  ''' A current licence file is first copied to the backup. If validation fails for any reason, the
  ''' backup is copied back (without one the new file is removed) and read again. Errors from the
  ''' file copies are not caught here.
  ''' </summary>
  Friend Function GetNewLicence(ByVal NewLicenceFileName As String) As Boolean
    Dim IsValid = True
    ' A missing file shows message 811 and returns False without touching any licence file.
    If IO.File.Exists(NewLicenceFileName) = False Then
      IsValid = False
      Messenger.Message(811).Show()
    End If

    If IsValid Then
      Dim LicfileName = My.Application.Info.DirectoryPath + "\" + ISAVISLICFILENAME
      Dim LicBackupFileName = My.Application.Info.DirectoryPath + "\" + ISAVISBACKUPLICFILENAME

      'Bisherige Datei zum Backup kopieren
      If IO.File.Exists(LicfileName) Then IO.File.Copy(LicfileName, LicBackupFileName, True)

      'Lizenzdatei kopieren
      IO.File.Copy(NewLicenceFileName, LicfileName, True)

      'Lizenzinformationen neu einlesen
      Licence.ReadLicfile()

      'Sicherstellen, dass Licencing-Informationen neu einlesen
      _WebServices = Nothing

      Try
        Licence.Validate()
        ' The backup is removed only after validation succeeds.
        IO.File.Delete(LicBackupFileName)
      Catch ex As Exception
        IsValid = False
        Dim IsHandled = False
        If TypeOf ex Is Licencing.LicenceFileDamagedException Then
          IsHandled = True
          Messenger.Message(808).Show()
        End If

        If TypeOf ex Is Licencing.NoLicInfoAvailableException Then
          IsHandled = True
          Messenger.Message(812).Show()
        End If

        If Not IsHandled Then
          Messenger.Message(813).Show(ex.Message)
        End If
      End Try


      'Wenn fehlerhafte Datei, Backupdatei zurückkopieren.
      If IsValid = False Then
        If IO.File.Exists(LicBackupFileName) Then IO.File.Copy(LicBackupFileName, LicfileName, True) Else IO.File.Delete(LicfileName)
        ' File.Delete does not throw for a file that does not exist, so this line also runs when
        ' no backup was made.
        IO.File.Delete(LicBackupFileName)

        'Lizenzinformationen neu einlesen
        Licence.ReadLicfile()
      End If
    End If

    Return IsValid
  End Function

#End Region
#Region "xmlDBManager"
  ''' <summary>
  ''' Does nothing before Init has created the manager.
  ''' </summary>
  Friend Sub XMLUnlock()
    If Not _XMLDBManager Is Nothing Then
      _XMLDBManager.UnlockAll()
    End If
  End Sub

  'Funktion zum Anlegen einer Datenbank
  Friend Sub CreateDatabase(ByVal DataSetToFill As DataSet)
    Dim typedDataSet = CType(DataSetToFill, dtsIsZaltevexBase)

    'Table-Version der DB befüllen
    Dim tabDataBaseVersion = typedDataSet.tabDataBaseVersion
    tabDataBaseVersion.Clear()
    tabDataBaseVersion.AddtabDataBaseVersionRow(REQUIREDDATABASEVERSION)
    tabDataBaseVersion.AcceptChanges()

    'Table-VoucherNoCompare befüllen
    Dim tabVoucherNoCompare = typedDataSet.tabVoucherNoCompareDirections
    tabVoucherNoCompare.Clear()
    tabVoucherNoCompare.AddtabVoucherNoCompareDirectionsRow(0, "von links")
    tabVoucherNoCompare.AddtabVoucherNoCompareDirectionsRow(1, "von rechts")
    tabVoucherNoCompare.AcceptChanges()

    'Table-tabDatevVoucher1MaxLen befüllen
    Dim tabDatevVoucher1Maxlen = typedDataSet.tabDatevVoucher1MaxLen
    tabDatevVoucher1Maxlen.Clear()
    tabDatevVoucher1Maxlen.AddtabDatevVoucher1MaxLenRow(12)
    tabDatevVoucher1Maxlen.AddtabDatevVoucher1MaxLenRow(36)
    tabDatevVoucher1Maxlen.AcceptChanges()

    'GeneralSettings anlegen:
    Dim GeneralSettigsRow As dtsIsZaltevexBase.tabGeneralSettingsRow
    GeneralSettigsRow = _DataSet.tabGeneralSettings.NewtabGeneralSettingsRow

    GeneralSettigsRow.ixnoviaWebServicesTimeout = 15 * 1000
    GeneralSettigsRow.ProxyIP = ""
    GeneralSettigsRow.ProxyPort = 0
    GeneralSettigsRow.ProxyUserName = ""
    GeneralSettigsRow.ProxyPassword = ""
    GeneralSettigsRow.MandateDeletePassword = "ICH_WILL_DIESEN_MANDANTEN_WIRKLICH_LÖSCHEN"
    GeneralSettigsRow.FtpTimeout = 15 * 1000
    _DataSet.tabGeneralSettings.Rows.Add(GeneralSettigsRow)

    _DataSet.AcceptChanges()
  End Sub

  'Funktion zum Update einer Datenbank
  Private Function UpdateDataBase(ByVal datasetFileName As String, ByVal currentDataBaseVersion As String, ByVal requiredDataBaseVersion As String) As Boolean
    Dim RetVal = False

    Dim Updater = New IsZaltevexUpdater(Me)
    RetVal = Updater.Update(datasetFileName, currentDataBaseVersion, requiredDataBaseVersion)

    If Not Updater Is Nothing Then
      GC.Collect()
    End If

    Return RetVal
  End Function
#End Region
#Region "Imperator"
  ''' <summary>
  ''' The event is raised before the flag changes, so handlers still see the old value of
  ''' ImperatorModusIsActive.
  ''' </summary>
  Friend Sub OnImperatorModusActivated()
    RaiseEvent ImperatorModusActivated()
    ImperatorModusIsActive = True
  End Sub
  Friend Sub OnImperatorModusDeactivated()
    RaiseEvent ImperatorModusDeactivated()
    ImperatorModusIsActive = False
  End Sub
#End Region
#Region "Session"
  Private Sub AddSessionHandlers()
    'Die Hooks der Klasse zur Session einhängen.
    If Not _IsZaltevexSession Is Nothing Then
      AddHandler _IsZaltevexSession.MandateSettingsChanged, AddressOf Session_MandateSettingsChangedEventHandler
    End If
  End Sub
  Private Sub RemoveSessionHandlers()
    'Die Hooks der Klasse aushängen, die name und ID in der Liste des IsZaltevexBase.DataSet.tabmandate Liste ändern.
    If Not _IsZaltevexSession Is Nothing Then
      RemoveHandler _IsZaltevexSession.MandateSettingsChanged, AddressOf Session_MandateSettingsChangedEventHandler
    End If
  End Sub
  ''' <summary>
  ''' Updates the current session's row in the mandate list with the new number and name, then
  ''' raises MandateListChanged so views such as MandateSelectionListView can be rebuilt. The list
  ''' itself is not saved here.
  ''' </summary>
  Private Sub Session_MandateSettingsChangedEventHandler(ByVal NewMandateNo As Integer, ByVal NewMandateName As String)
    Dim MandateListRow As dtsIsZaltevexBase.tabMandateListRow = DataSet.tabMandateList.FindByMandateID(_IsZaltevexSession.MandateID)
    MandateListRow.MandateNo = NewMandateNo
    MandateListRow.MandateName = NewMandateName
    MandateListRow.AcceptChanges()
    RaiseEvent MandateListChanged()
  End Sub
  ''' <summary>
  ''' Does nothing before Init, without a manager, or when the database is read-only. Otherwise it
  ''' saves the base database first and then the current session, passing Emergency to both.
  ''' </summary>
  Friend Sub Save(ByVal Emergency As Boolean, ByVal ApplicationIsClosing As Boolean)
    Dim DoSave = True

    If _XMLDBManager Is Nothing Then DoSave = False
    If DoSave Then
      If _XMLDBManager.IsReadonly Then DoSave = False
    End If
    If Not _IsInitialized Then DoSave = False

    If DoSave Then
      Dim MandateID As Integer = -1
      If Not Session Is Nothing Then

        MandateID = Session.MandateID
      End If
      _XMLDBManager.Save(Emergency)
      If Not Session Is Nothing Then
        Session.Save(Emergency)
      End If

    End If
  End Sub
#End Region
#Region "Dispose"
  Private _DisposedValue As Boolean

  ''' <summary>
  ''' Disposes the manager and the session, and later calls do nothing because of _DisposedValue.
  ''' </summary>
  Protected Overridable Sub Dispose(disposing As Boolean)
    If Not Me._DisposedValue Then
      If disposing Then
        If Not _XMLDBManager Is Nothing Then
          _XMLDBManager.Dispose()
          _XMLDBManager = Nothing
        End If
        If Not _IsZaltevexSession Is Nothing Then
          _IsZaltevexSession.Dispose()
        End If
      End If
    End If
    Me._DisposedValue = True
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Me.Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region
#Region "Eigene Funktionen"

  ''' <summary>
  ''' Environment.GetCommandLineArgs includes the program path, and the switch is matched in any
  ''' case. For example, "prog.exe /datapath D:\Daten" gives "D:\Daten". When the switch is the last
  ''' argument or is missing, the result is "".
  ''' </summary>
  Private Function GetCommandLinePath() As String
    Dim args As String() = Environment.GetCommandLineArgs()
    Dim Path = ""
    Dim idx = Array.FindIndex(args, Function(item) item.ToUpper = "/DATAPATH")
    If idx > -1 And args.Length > idx + 1 Then
      Path = args(idx + 1)
    End If

    Return Path
  End Function
#End Region
  ''' <summary>
  ''' Thrown by Init with a Messenger text that explains the failure.
  ''' </summary>
  Friend Class ConverterInitFailedException
    Inherits System.ApplicationException

    Public Sub New(ByVal Message As String)
      MyBase.New(Message)
    End Sub
  End Class
  ''' <summary>
  ''' Thrown by Init with an empty message when the user aborted.
  ''' </summary>
  Friend Class ConverterInitUserAbortedException
    Inherits System.ApplicationException

    Public Sub New(ByVal Message As String)
      MyBase.New(Message)
    End Sub
  End Class
  ''' <summary>
  ''' Thrown by GetLicence on Cancel, and Init turns it into ConverterInitUserAbortedException.
  ''' </summary>
  Friend Class ConverterInitLicenceReadAbortException
    Inherits System.ApplicationException

    Public Sub New()

    End Sub
  End Class
  ''' <summary>
  ''' Thrown by AddMandate when the licence check is being ignored.
  ''' </summary>
  Friend Class ConvertertNoLicenceException
    Inherits System.ApplicationException

    Public Sub New()

    End Sub
  End Class

  ''' <summary>
  ''' Thrown by AddMandate when Licence.IsValid is False.
  ''' </summary>
  Friend Class ConverterLicenceNotValidException
    Inherits System.ApplicationException

    Public Sub New()

    End Sub
  End Class

  ''' <summary>
  ''' Thrown by the LicenceBridgingCode setter when the code cannot be decrypted or parsed as a
  ''' date.
  ''' </summary>
  Friend Class LicenceBridgingCodeIsInvalidException
    Inherits System.ApplicationException

    Public Sub New()

    End Sub
  End Class

  ''' <summary>
  ''' Thrown by the LicenceBridgingCode setter when the decoded date lies in the past.
  ''' </summary>
  Friend Class LicenceBridgingCodeTimeExceededException
    Inherits System.ApplicationException

    Public Sub New()

    End Sub
  End Class
  ''' <summary>
  ''' Wraps any failure inside AddMandate and carries only the original message text.
  ''' </summary>
  Friend Class ConverterNewMandateIDException
    Inherits System.ApplicationException

    Friend Sub New(ByVal Message As String)
      MyBase.New(Message)
    End Sub
  End Class

  ''' <summary>
  ''' Holds a message number with its parameters, an object and the name of a field.
  ''' </summary>
  Friend Structure ValidateResult
    Public MessageID As Integer
    Public MsgParams As String()
    Public LogicObject As Object
    Public InvalidFieldName As String
  End Structure

End Class
