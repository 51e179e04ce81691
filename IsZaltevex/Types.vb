' Holds a session's DATEV settings and checks the values a user enters for them. DatevSettings
' reads the first row of the session's tabDatevSettings table. It sets up its range validators
' once in the constructor. Every public validation path, whether a whole-row check or one bound
' control, ends in the private per-field Validate, which returns a MessageID of -1 when the value
' is valid. Folder fields are also compared with each other and with the archive root. Changes to
' mandate number or name are forwarded to the session until Dispose unhooks the table event.
' BillingInfo is a small value holder for a mandate's payable bookings on a date.
Imports ixnoviaUniversal

''' <summary>
''' Owns no data of its own: every setting is read live from the session dataset row, so a value
''' validated here is always the value currently in the table.
''' </summary>
Friend Class DatevSettings
    Implements IDisposable

#Region " Member "

    Private _Session As IsZaltevexSession = Nothing
    Private _Messenger As Messenger = Nothing
    ''' <summary>
    ''' The same table that AddHandlers subscribes to; RemoveHandlers needs this reference to detach
    ''' the handler again.
    ''' </summary>
    Private _dtDatevSettings As dtsIsZaltevexSession.tabDatevSettingsDataTable = Nothing
    ''' <summary>
    ''' Maps settings column names to the German display labels that fill the two placeholders of
    ''' message 870 when two folders collide.
    ''' </summary>
    Private _FolderDictonary As Dictionary(Of String, String) = Nothing

    'Validators
    Private _PathValidator As Validators.PathValidator
    ''' <summary>
    ''' Each integer validator has its bounds, empty rule and zero rule fixed once in InitValidators
    ''' and is never reconfigured afterwards, unlike the shared path validator.
    ''' </summary>
    Private _MandateNoValidator As Validators.IntegerValidator
    Private _DatevBeraterNoValidator As Validators.IntegerValidator
    Private _FiscalYearValidator As Validators.IntegerValidator
    Private _DatevOPDataCategoryValidator As Validators.IntegerValidator
    Private _DatevOPFormatVersionValidator As Validators.IntegerValidator
    Private _DatevImpersonalAccountLengthValidator As Validators.IntegerValidator

    ''' <summary>
    ''' Set after the first Dispose so that later calls do nothing.
    ''' </summary>
    Private _DisposedValue As Boolean = False        ' To detect redundant calls

#End Region

#Region " Konstruktoren"

    ''' <summary>
    ''' Initialisert die Klasse
    ''' </summary>
    Friend Sub New(ByVal Session As IsZaltevexSession)
        ' The messenger is taken from the session's parent; it turns message IDs into the texts
        ' shown by the control-based Validate.
        _Session = Session
        _Messenger = Session.Parent.Messenger
        _dtDatevSettings = _Session.DataSet.tabDatevSettings
        'Validatoren erzeugen
        InitValidators()
        'Verzeichnisse
        _FolderDictonary = New Dictionary(Of String, String)
        ' Keys must match the column names exactly, because ValidateFoldersForConflicts looks
        ' labels up by column name.
        _FolderDictonary.Add("DatevProgFolder", "Datev-Programmverzeichnis")
        _FolderDictonary.Add("DatevDataFolder", "Abweichender Datev-Datenpfad")
        _FolderDictonary.Add("WorkFolder", "Arbeitsverzeichnis")
        _FolderDictonary.Add("ExportFolder", "Exportverzeichnis")
        _FolderDictonary.Add("ArchiveRootPath", "Archiv-Basisverzeichnis")

        ' Subscribes last, after all fields are set, so a ColumnChanged event can only reach a
        ' fully built object.
        AddHandlers()
    End Sub


#End Region

#Region " Validatoren "

    ''' <summary>
    ''' Ranges are inclusive; for example a MandateNo of 0 fails both the zero rule and the lower
    ''' bound of 1, while 99999999 is the largest accepted number.
    ''' </summary>
    Private Sub InitValidators()
        'Pfade
        _PathValidator = New Validators.PathValidator("Pfade")
        ' Only the general message is set here; EmptyAllowed is overwritten by each folder case in
        ' the private Validate before every use.
        With _PathValidator
            .EmptyAllowed = False
            .GeneralMessage = 858 'Die angegebenen Pfade sind ungültig.
        End With

        'MandateNo
        _MandateNoValidator = New Validators.IntegerValidator("MandanteNo")
        With _MandateNoValidator
            .BasicType = GetType(Int32)
            .LowerBound = 1
            .UpperBound = 99999999
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 846  'Die angegebene Datev-Mandantennummer ist ungültig.
        End With

        'DatevBeraterNo
        _DatevBeraterNoValidator = New Validators.IntegerValidator("DatevBeraterNo")
        With _DatevBeraterNoValidator
            .BasicType = GetType(Int32)
            ' Consultant numbers below 1001 are rejected, so 1000 fails while 1001 passes.
            .LowerBound = 1001
            .UpperBound = 99999999
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 850  'Die angegebene Datev-Beraternummer ist ungültig.
        End With

        'FiscalYear
        _FiscalYearValidator = New Validators.IntegerValidator("Fiscalyear")
        With _FiscalYearValidator
            .BasicType = GetType(Int32)
            .LowerBound = 2000
            .UpperBound = 2030
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 853  'Das abweichend angegebene Wirtschaftsjahr ist ungültig.
        End With

        'DatevOPDataCategoryValidator
        _DatevOPDataCategoryValidator = New Validators.IntegerValidator("DatevOPDataCategorieID")
        With _DatevOPDataCategoryValidator
            .BasicType = GetType(Int32)
            .LowerBound = 1
            .UpperBound = 999
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 871  'Die eingegebene ID ist ungültig.
        End With

        'DatevOPFormatVersionValidator
        _DatevOPFormatVersionValidator = New Validators.IntegerValidator("DatevOPFormatVersion")
        With _DatevOPFormatVersionValidator
            .BasicType = GetType(Int32)
            .LowerBound = 1
            .UpperBound = 99
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 872  'Die eingegebene Formatversion ist ungültig.
        End With

        'DatevImpersonalAccountLengthValidator
        _DatevImpersonalAccountLengthValidator = New Validators.IntegerValidator("ImpersonalAccountLength")
        With _DatevImpersonalAccountLengthValidator
            .BasicType = GetType(Int32)
            ' Accepts account lengths from 4 to 8 digits inclusive.
            .LowerBound = 4
            .UpperBound = 8
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 942  'Die eingegebene Sachkontenlänge ist ungültig.
        End With

    End Sub

#End Region

#Region " Properties "

    Friend ReadOnly Property Parent() As IsZaltevexSession
        Get
            Return _Session
        End Get
    End Property

    ''' <summary>
    ''' Builds a new unfiltered, unsorted view over the base dataset's table on every call, so
    ''' callers get independent views of the current rows.
    ''' </summary>
    Friend ReadOnly Property DatevVoucherNo1LenView() As DataView
        Get
            Return New DataView(_Session.Parent.DataSet.tabDatevVoucher1MaxLen, "", "", DataViewRowState.CurrentRows)
        End Get
    End Property

    ''' <summary>
    ''' Always returns row 0, so the table must hold at least one row before any property or
    ''' validation that uses this is called.
    ''' </summary>
    Friend ReadOnly Property DatevSettingsRow() As dtsIsZaltevexSession.tabDatevSettingsRow
        Get
            Return _Session.DataSet.tabDatevSettings.Rows(0)
        End Get
    End Property

    ''' <summary>
    ''' Lists the four DATEV-side folders in a fixed order; ArchiveRootPath is not part of this
    ''' list.
    ''' </summary>
    Friend ReadOnly Property UsedFolders() As List(Of String)
        Get
            Return New List(Of String)(New String() {DatevSettingsRow.DatevProgFolder, DatevSettingsRow.DatevDataFolder, _
                                                     DatevSettingsRow.WorkFolder, DatevSettingsRow.ExportFolder})
        End Get
    End Property

    ''' <summary>
    ''' Returns the compare-direction table from the session's parent dataset, not from the session
    ''' dataset.
    ''' </summary>
    Friend Function VoucherNoComapreDirections() As dtsIsZaltevexBase.tabVoucherNoCompareDirectionsDataTable
        Return Parent.Parent.DataSet.tabVoucherNoCompareDirections
    End Function

    ''' <summary>
    ''' Plain string concatenation: a WorkFolder of "C:\Work" gives "C:\Work\Temp".
    ''' </summary>
    Friend ReadOnly Property TempWorkFolder() As String
        Get
            Return DatevSettingsRow.WorkFolder & "\Temp"
        End Get
    End Property

    Friend ReadOnly Property WorkFolder() As String
        Get
            Return DatevSettingsRow.WorkFolder
        End Get
    End Property

#End Region

#Region " Validierung "

    ''' <summary>
    ''' Stößt die Validierung aller Felder an
    ''' </summary>
    Friend Function Validate(ByVal Level As ValdiationLevels) As IsZaltevexBase.ValidateResult
        Dim result As New IsZaltevexBase.ValidateResult

        result = New IsZaltevexBase.ValidateResult
        ' A MessageID of -1 means valid; the result stays like this if the table has no columns.
        result.MessageID = -1
        result.MsgParams = New String() {}
        result.InvalidFieldName = ""
        result.LogicObject = Me

        Try
            ' Checks columns in table order and stops at the first failure, so at most one invalid
            ' field is reported. Any exception, including the one the private Validate throws for
            ' an unrecognised column, leaves the loop and returns the result of the last field
            ' that completed.
            For Each column As DataColumn In _Session.DataSet.tabDatevSettings.Columns
                'Feld der Tabelle validieren
                result = Validate(column.ColumnName, DatevSettingsRow.Item(column.ColumnName).ToString())
                'Bei ungültigem Wert, Validierung abbrechen!
                If Not (result.MessageID = -1) Then Exit For
            Next
        Catch

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Stößt die Validierung eines Feldes an
    ''' </summary>
    Friend Function Validate(ByVal Control As Control, ByVal ErrorProvider As ErrorProvider, ByVal ShowMsg As Boolean) As IsZaltevexBase.ValidateResult
        Dim result As New IsZaltevexBase.ValidateResult
        Dim hasValue As Boolean = False
        Dim value As String = ""
        Dim fieldName As String = ""


        'Ergebnis initialisieren
        result = New IsZaltevexBase.ValidateResult
        ' Controls that are neither TextBox nor ComboBox skip validation and get this valid result
        ' back unchanged.
        result.MessageID = -1
        result.MsgParams = New String() {}
        result.InvalidFieldName = ""
        result.LogicObject = Me
        'Variablen initialisieren
        hasValue = False
        value = ""
        fieldName = ""


        ' Rejects a missing control before anything else happens.
        If Control Is Nothing Then Throw New ArgumentException("Control wurde nicht angegeben!")
        'Wert ermitteln
        If TypeOf (Control) Is TextBox Then
            Dim txt As TextBox = DirectCast(Control, TextBox)
            hasValue = True
            value = txt.Text
        End If
        If TypeOf (Control) Is ComboBox Then
            Dim cmb As ComboBox = DirectCast(Control, ComboBox)
            hasValue = True
            value = ""
            Try
                ' If SelectedValue is Nothing, ToString throws; the exception is swallowed and the
                ' value stays empty, so the field is then validated as empty.
                value = cmb.SelectedValue.ToString()
            Catch ex As Exception

            End Try
        End If
        'Feldname ermitteln
        If hasValue Then
            ' The field name given by Universal.GetControlDataProperty must be one of the names
            ' handled by the private Validate, or that call throws.
            fieldName = Universal.GetControlDataProperty(Control)
            If fieldName = "" Then Throw New ArgumentException("Feldname konnte nicht ermittelt werden!")
            'Validieren
            result = Validate(fieldName, value)
            'Gegebenenfalls Fehler ausgeben
            If Not ErrorProvider Is Nothing Then
                ' The previous error text is cleared first, so a control that has become valid
                ' loses its old error mark.
                ErrorProvider.SetError(Control, "")
                ErrorProvider.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            End If

            ' Any ID of 0 or above counts as an error; the same MsgParams fill the placeholders of
            ' both the provider text and the message box.
            If result.MessageID >= 0 Then
                If Not ErrorProvider Is Nothing Then ErrorProvider.SetError(Control, _Messenger.Message(result.MessageID).Text(result.MsgParams))
                If ShowMsg Then _Messenger.Message(result.MessageID).Show(result.MsgParams)
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Validiert ein Feld
    ''' </summary>
    Private Function Validate(ByVal FieldName As String, ByVal Value As String) As IsZaltevexBase.ValidateResult
        ' Keeps -1 unless a case below finds a problem; params stays empty except when a folder
        ' check supplies its own parameters.
        Dim msg As Integer = -1
        Dim params() As String = New String() {}
        Dim result As IsZaltevexBase.ValidateResult

        Select Case FieldName
            ' Listed fields are accepted with any value; a column missing from every case ends in
            ' the ArgumentException of Case Else.
            Case "ID", "AutoExportToDatev", "VoucherNoCompareDirectionID", "DatevMaxVoucherNo1Len", _
                 "DatevKrExportTimeout", "DatevKrStapVTimeout"  'Bei diesen Eintragungen ist es egal, welchen Wert sie enthalten.
            Case "ImpersonalAccountsLength"
                If Not _DatevImpersonalAccountLengthValidator.Validate(Value.Trim) Then msg = _DatevImpersonalAccountLengthValidator.InValidateMessage
            Case "DatevBeraterNo"
                If _DatevBeraterNoValidator.Validate(Value) = False Then msg = _DatevBeraterNoValidator.InValidateMessage
            Case "MandateName"
                If Value.Trim.Length = 0 Then msg = 849
            Case "MandateNo"
                If _MandateNoValidator.Validate(Value) = False Then msg = _MandateNoValidator.InValidateMessage
            Case "FiscalYear"
                ' Uses a fixed message 853 here, while the other integer fields take their
                ' validator's InValidateMessage.
                If _FiscalYearValidator.Validate(Value) = False Then msg = 853
            Case "FiscalYearBeginDayAndMonth"
                msg = ValidateFiscalYearBeginDayAndMonth(Value)
            Case "DatevProgFolder"
                ' _PathValidator is shared by all folder fields, so each case must set
                ' EmptyAllowed before validating. DatevDataFolder turns it on, and without these
                ' resets a later required folder would accept an empty path.
                _PathValidator.EmptyAllowed = False
                msg = ValidateDatevProgFolder(Value)
                If msg = -1 Then
                    'Nun noch gegen die anderen Verzeichnisse vergleichen
                    result = ValidateExternalFoldersForConflicts(Value)
                    msg = result.MessageID : params = result.MsgParams
                End If
            Case "DatevDataFolder"
                ' Only the alternate data folder may be empty; the external-conflict check ignores
                ' an empty value, so an empty entry passes.
                _PathValidator.EmptyAllowed = True
                If _PathValidator.Validate(Value) = False Then msg = 857
                If msg = -1 Then
                    'Nun noch gegen die anderen Verzeichnisse vergleichen
                    result = ValidateExternalFoldersForConflicts(Value)
                    msg = result.MessageID : params = result.MsgParams
                End If
            Case "WorkFolder"
                _PathValidator.EmptyAllowed = False
                ' Required folders are checked trimmed, but the untrimmed value is passed on to
                ' the conflict check, which trims it itself.
                If _PathValidator.Validate(Value.Trim) = False Then msg = 863
                If msg = -1 Then
                    'Nun noch gegen die anderen Verzeichnisse vergleichen
                    result = ValidateExternalFoldersForConflicts(Value)
                    msg = result.MessageID : params = result.MsgParams
                End If
            Case "ExportFolder"
                _PathValidator.EmptyAllowed = False
                If _PathValidator.Validate(Value.Trim) = False Then msg = 864
                If msg = -1 Then
                    'Nun noch gegen die anderen Verzeichnisse vergleichen
                    result = ValidateExternalFoldersForConflicts(Value)
                    msg = result.MessageID : params = result.MsgParams
                End If
            Case "DatevOPDataCategoryID"
                If Not _DatevOPDataCategoryValidator.Validate(Value.Trim) Then msg = _DatevOPDataCategoryValidator.InValidateMessage
            Case "DatevOPFormatVersion"
                If Not _DatevOPFormatVersionValidator.Validate(Value.Trim) Then msg = _DatevOPFormatVersionValidator.InValidateMessage
            Case Else
                Throw New ArgumentException(String.Format("Feld {0} nicht bekannt!", FieldName))
        End Select

        Return New IsZaltevexBase.ValidateResult With {.MessageID = msg, .MsgParams = params, .InvalidFieldName = FieldName, .LogicObject = Me}
    End Function

    Private Function ValidateFiscalYearBeginDayAndMonth(ByVal Value As String) As Integer
        Dim msg As Integer = -1
        Dim result As Boolean = True

        Dim fiscalYearBeginDayAndMonth() As String = New String() {}

        ' Expects "day.month" with exactly one dot; for example " 01.07 " trims to "01.07", splits
        ' into "01" and "07", and passes with -1.
        Value = Value.Trim

        If Value.Length = 0 Then
            result = False
            msg = 854 'Die Angabe des Wirtschaftsjahres ist ungültig.
        End If
        If result Then
            ' Three parts such as "1.7.2020" or no dot at all such as "0107" give message 854.
            fiscalYearBeginDayAndMonth = Value.Split(New String() {"."}, StringSplitOptions.None)
            If fiscalYearBeginDayAndMonth Is Nothing OrElse fiscalYearBeginDayAndMonth.Length <> 2 Then
                result = False
                msg = 854 'Die Angabe des Wirtschaftsjahres ist ungültig.
            End If
        End If

        'Tag prüfen
        If result Then
            ' Starts with the day error and clears it only when the day parses to a number from 1
            ' to 31; the month is checked only after the day has passed.
            msg = 855 'Der Tag der Angabe des Wirtschaftsjahres ist ungültig.
            If fiscalYearBeginDayAndMonth(0).Trim.Length > 0 Then
                Dim tmpDay As Integer = 0
                If Integer.TryParse(fiscalYearBeginDayAndMonth(0).Trim, tmpDay) Then
                    'Day zulässig?
                    If tmpDay >= 1 And tmpDay <= 31 Then
                        msg = -1
                    End If
                End If
            End If
        End If
        'Monat Prüfen
        If result AndAlso msg = -1 Then
            ' Same pattern for the month: "15.13" ends with 856 because 13 is outside 1 to 12.
            msg = 856 'Der Monat der Angabe des Wirtschaftsjahres ist ungültig.
            If fiscalYearBeginDayAndMonth(1).Trim.Length > 0 Then
                Dim tmpMonth As Integer = 0
                If Integer.TryParse(fiscalYearBeginDayAndMonth(1).Trim, tmpMonth) Then
                    'Monat zulässig?
                    If tmpMonth >= 1 And tmpMonth <= 12 Then
                        msg = -1
                    End If
                End If
            End If
        End If

        Return msg
    End Function

    ''' <summary>
    ''' Stoesst die Validierung des Feldes DatevProgFolder an
    ''' </summary>
    Private Function ValidateDatevProgFolder(ByVal DatevProgFolder As String) As Integer
        ' An empty or non-existent directory gives 851. An existing directory without Krexport.exe
        ' gives 852. Only when both checks pass does the result stay -1.
        Dim result As Integer = -1
        Dim success As Boolean = True

        'Format prüfen
        If DatevProgFolder.Trim.Length = 0 Then success = False
        'Ixnovia-Standard-Prüfung
        If success Then
            If Not IO.Directory.Exists(DatevProgFolder) Then success = False
        End If
        If Not success Then result = 851 'Der Ordner ist ungültig.

        'Es muss die Krexport.exe vorhanden sein.
        If success Then
            ' Appends "\Krexport.exe" directly, so "C:\Datev" is checked as
            ' "C:\Datev\Krexport.exe".
            If Not IO.File.Exists(DatevProgFolder & "\Krexport.exe") Then result = 852
        End If

        Return result
    End Function


    ''' <summary>
    ''' Prüft, ob zwei Ordner der Datev-Einstellungen auf dasselbe Verzeichnis weisen. 
    ''' </summary>
    Friend Function ValidateFoldersForConflicts() As IsZaltevexBase.ValidateResult
        Dim result As New IsZaltevexBase.ValidateResult

        'Ergebnis initialisieren
        result = New IsZaltevexBase.ValidateResult
        result.MessageID = -1
        result.InvalidFieldName = ""
        result.MsgParams = New String() {}
        result.LogicObject = Me

        Dim hasConflict As Boolean = False

        ' Compares every pair among the columns whose name contains "folder", case-insensitively.
        Dim columnNames As List(Of String) = (From e As DataColumn In _dtDatevSettings.Columns Where e.ColumnName.ToLower.Contains("folder") Select e.ColumnName).ToList
        For i As Integer = 0 To columnNames.Count - 1
            For j As Integer = 0 To columnNames.Count - 1
                ' Each unordered pair is visited twice, but the loops exit at the first match, so
                ' the reported field is the earlier column of the first equal pair in column
                ' order.
                If i <> j Then
                    ' Trailing backslashes are removed before comparing, so "C:\Datev\" and
                    ' "C:\Datev" match.
                    Dim folderI As String = DatevSettingsRow.Item(columnNames(i)).ToString.Trim.ToLower.TrimEnd("\"c)
                    Dim folderII As String = DatevSettingsRow.Item(columnNames(j)).ToString.Trim.ToLower.TrimEnd("\"c)

                    ' Empty folders never conflict, so several unset folders are allowed together.
                    ' "C:\Datev\" and "c:\datev" both become "c:\datev" and conflict.
                    If folderI.Length <> 0 AndAlso folderII.Length <> 0 Then
                        If folderI = folderII Then
                            'Fehler!
                            Dim params(1) As String
                            params(0) = _FolderDictonary.Item(columnNames(i))
                            params(1) = _FolderDictonary.Item(columnNames(j))

                            result.MessageID = 870 'Der Pfad von "{0}" ist identisch mit dem Pfad von "{1}".

                            ' Names the outer column as the invalid field; the two labels from
                            ' _FolderDictonary fill the message's {0} and {1}.
                            result.InvalidFieldName = columnNames(i)
                            result.MsgParams = params
                            hasConflict = True
                        End If
                    End If
                End If

                ' Together with the outer check below, this stops both loops after the first
                ' conflict, so the first match is the one returned.
                If hasConflict Then Exit For
            Next
            If hasConflict Then Exit For
        Next

        Return result
    End Function

    Private Function ValidateExternalFoldersForConflicts(ByVal Folder As String) As IsZaltevexBase.ValidateResult
        Dim result As New IsZaltevexBase.ValidateResult

        'Ergebnis initialisieren
        result = New IsZaltevexBase.ValidateResult
        result.MessageID = -1
        result.InvalidFieldName = ""
        result.MsgParams = New String() {}
        result.LogicObject = Me

        ' Every backslash is removed from the archive root and the folder before comparing, so
        ' "D:\Archiv\" becomes "d:archiv". A trailing backslash or a difference in case therefore
        ' does not hide a match.
        Dim archiveFolder As String = _Session.PriretroSettings.ArchiveRootPath.Trim.ToLower.Replace("\", "")

        ' The parameter is reassigned locally; the caller's value is not changed.
        Folder = Folder.Trim.ToLower.Replace("\", "")

        'ArchiveRootPath
        If Folder.Trim.Length > 0 AndAlso archiveFolder.Trim.Length > 0 AndAlso Folder = archiveFolder Then
            result.MessageID = 876 'Das Verzeichnis darf nicht identisch mit ... sein.
        End If

        Return result
    End Function

#End Region

#Region " EventHandler "


    ''' <summary>
    ''' Fügt Eventhandler an die Fehlertabelle an.
    ''' </summary>
    Private Sub AddHandlers()
        ' Does nothing if the session had no settings table at construction time.
        If _dtDatevSettings IsNot Nothing Then
            AddHandler _dtDatevSettings.ColumnChanged, AddressOf dtDatevSettings_ColumnChangedEventHandler
        End If
    End Sub

    ''' <summary>
    ''' Entfernt die Handler wieder.
    ''' </summary>
    Private Sub RemoveHandlers()
        If _dtDatevSettings IsNot Nothing Then
            RemoveHandler _dtDatevSettings.ColumnChanged, AddressOf dtDatevSettings_ColumnChangedEventHandler
        End If
    End Sub

    ''' <summary>
    ''' Reacts only to changes in mandate number or name on rows that still belong to the table, and
    ''' passes the row's current values on to the session.
    ''' </summary>
    Private Sub dtDatevSettings_ColumnChangedEventHandler(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        Dim go As Boolean = True

        If e.Row Is Nothing Then go = False
        If go Then
            ' Deleted or detached rows are skipped, because their values are not current table
            ' data.
            If e.Row.RowState = DataRowState.Deleted Or e.Row.RowState = DataRowState.Detached Then go = False
        End If

        If go Then
            Dim colName As String = e.Column.ColumnName

            Select Case colName
                ' Compares against the typed table's column names, so a renamed column still
                ' matches without a string literal here.
                Case _dtDatevSettings.MandateNoColumn.ColumnName, _dtDatevSettings.MandateNameColumn.ColumnName
                    'MandateNo oder MandateName wurde geändert
                    Dim row As dtsIsZaltevexSession.tabDatevSettingsRow = DirectCast(e.Row, dtsIsZaltevexSession.tabDatevSettingsRow)
                    ' Raised once for each changed column, so a change to both number and name
                    ' notifies the session twice.
                    _Session.OnMandateSettingsChanged(row.MandateNo, row.MandateName)
            End Select

        End If
    End Sub


#End Region

#Region " IDisposable Support "

    ''' <summary>
    ''' Managed cleanup runs only when disposing is True; _DisposedValue guards against running it
    ''' twice.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._DisposedValue Then
            If disposing Then
                ' Detaching first stops the settings table from calling into this object after
                ' disposal.
                RemoveHandlers()

                If _FolderDictonary IsNot Nothing Then
                    _FolderDictonary.Clear()
                    _FolderDictonary = Nothing
                End If

                If _PathValidator IsNot Nothing Then _PathValidator = Nothing
                If _MandateNoValidator IsNot Nothing Then _MandateNoValidator = Nothing
                If _DatevBeraterNoValidator IsNot Nothing Then _DatevBeraterNoValidator = Nothing
                If _FiscalYearValidator IsNot Nothing Then _FiscalYearValidator = Nothing
                If _DatevOPDataCategoryValidator IsNot Nothing Then _DatevOPDataCategoryValidator = Nothing
                If _DatevOPFormatVersionValidator IsNot Nothing Then _DatevOPFormatVersionValidator = Nothing

            End If

        End If
        ' Set even when disposing is False, so a later call with True will not remove the handler.
        Me._DisposedValue = True
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in Dispose(ByVal disposing As Boolean) weiter oben ein.
        Dispose(True)
    End Sub

#End Region
End Class

''' <summary>
''' Groups a mandate, a booking date and a count of payable bookings; only the count can change
''' after construction.
''' </summary>
Friend Class BillingInfo

    Private _MandateID As Integer = -1
    Private _BookingDate As Date = Date.MinValue
    Private _PayableBookings As Integer = 0

    ''' <summary>
    ''' Initialisiert die Klasse.
    ''' </summary>
    Friend Sub New(ByVal MandateID As Integer, ByVal BookingDate As Date, ByVal PayableBookings As Integer)
        ' Zero is an accepted mandate ID; only negative IDs are rejected. The date and booking
        ' count are stored without any check.
        If MandateID < 0 Then Throw New ApplicationException("Die MandantenID darf nicht kleiner 0 sein.")

        _MandateID = MandateID
        _BookingDate = BookingDate
        _PayableBookings = PayableBookings
    End Sub

#Region " Properties "

    Friend ReadOnly Property MandateID() As Integer
        Get
            Return _MandateID
        End Get
    End Property

    Friend ReadOnly Property BookingDate() As Date
        Get
            Return _BookingDate
        End Get
    End Property

    ''' <summary>
    ''' The only writable member, so the count can be adjusted after the object is built, for
    ''' example while bookings are being counted up.
    ''' </summary>
    Friend Property PayableBookings() As Integer
        Get
            Return _PayableBookings
        End Get
        Set(ByVal value As Integer)
            _PayableBookings = value
        End Set
    End Property

#End Region

End Class
