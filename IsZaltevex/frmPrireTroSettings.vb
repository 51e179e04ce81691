' Hosts the editing panel for one PriretroSettings object and binds its text boxes and
' passive-mode checkbox to the settings row. Validation runs in two ways: a whole-form pass when
' the panel becomes visible or a folder is picked, and a per-field pass from each text box's
' Validating event, gated by _DoValidateEvents. Both passes hand controls to
' PriretroSettings.Validate, which marks errors on the shared ErrorProvider. A toolbar button
' checks the settings and then runs an FTP connection test through the parent's reader.
Imports System.ComponentModel
Imports ixnoviaUniversal

Friend Class frmPrireTroSettings
    Private _Priretrosettings As PriretroSettings = Nothing
    Private _Converter As IsZaltevexBase = Nothing
    Private _ErrorProvider As ErrorProvider = Nothing
    Private _Messenger As Messenger = Nothing
    ''' <summary>
    ''' When False, Validating events skip field checks; it is True only while the panel is visible
    ''' after its first display.
    ''' </summary>
    Private _DoValidateEvents As Boolean = False
    Private _HasShown As Boolean = False
    ''' <summary>
    ''' Filled once in the constructor, so controls added later are never validated.
    ''' </summary>
    Private _ControlsToValidate As List(Of Control)


    Friend Sub New(Priretrosettings As PriretroSettings)
        InitializeComponent()
        Me.TopLevel = False
        Me.Dock = DockStyle.Fill
        Me.FormBorderStyle = FormBorderStyle.None

        Me.AutoScroll = True

        _Priretrosettings = Priretrosettings
        ' The second parent is used as the converter here, and its Messenger supplies every
        ' message box this form shows.
        _Converter = Priretrosettings.Parent.Parent
        _Messenger = _Converter.Messenger

        _ErrorProvider = New ErrorProvider
        ' A blink rate of 0 keeps the error icon steady.
        _ErrorProvider.BlinkRate = 0

        ' Bindings need the controls from InitializeComponent, and the control list is gathered
        ' only after binding.
        SetDataBindings()

        _ControlsToValidate = GetControlsToValidate(Me.Controls)
    End Sub

    Private Sub SetDataBindings()
        Dim Bindings As ControlBindingsCollection

        Bindings = Me.txtBoxPriretroCustomerNo.DataBindings
        ' Clearing first avoids the exception WinForms raises when a second binding is added for
        ' the same property.
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "PriretroCustomerNo")

        Bindings = Me.txtBoxFTPServer.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "FTPServer")

        Bindings = Me.txtBoxFTPPort.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "FTPPort")

        Bindings = Me.txtBoxFTPRootDirectory.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "FTPRootDirectory")

        Bindings = Me.txtBoxFTPUserName.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "FTPUserName")

        Bindings = Me.txtBoxFTPPassword.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "FTPPassword")

        Bindings = Me.chkBoxFTPPassive.DataBindings
        Bindings.Clear()
        Bindings.Add("Checked", _Priretrosettings.PriretroSettingsRow, "FTPPassive")

        Bindings = Me.TextBoxProxyIP.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "ProxyIP")

        Bindings = Me.TextBoxProxyPort.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "ProxyPort")

        Bindings = Me.TextBoxProxyUserName.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "ProxyUserName")

        Bindings = Me.TextBoxProxyPasswort.DataBindings
        Bindings.Clear()
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "ProxyPassword")

        Bindings = Me.txtBoxArchiveRootFolder.DataBindings
        Bindings.Clear()
        ' Only this binding writes on every text change, so a path set from the folder dialog
        ' reaches the row at once; the other bindings write when their control validates.
        Bindings.Add("Text", _Priretrosettings.PriretroSettingsRow, "ArchiveRootFolder", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub btnSelectArchiveRootFolder_Click(sender As Object, e As EventArgs) Handles btnSelectArchiveRootFolder.Click
        Dim FolderBrowseDialog As New System.Windows.Forms.FolderBrowserDialog

        FolderBrowseDialog.ShowNewFolderButton = False
        FolderBrowseDialog.Description = "Archiv-Basisverzeichnis auswählen"
        Dim InputFolder As String = Me.txtBoxArchiveRootFolder.Text.Trim

        ' An empty or missing path leaves the dialog at its default start folder.
        If InputFolder.Length > 0 AndAlso System.IO.Directory.Exists(InputFolder) Then
            FolderBrowseDialog.SelectedPath = InputFolder
        End If

        If FolderBrowseDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.txtBoxArchiveRootFolder.Text = FolderBrowseDialog.SelectedPath

            ' ValidateChildren commits pending bindings while per-field checks are switched off,
            ' then one full form check runs over the committed values.
            _DoValidateEvents = False
            Me.ValidateChildren()
            _DoValidateEvents = True
            Me.ValidateForm()
        End If
        FolderBrowseDialog.Dispose()
    End Sub

    Private Sub Textbox_Validating(sender As Object, e As CancelEventArgs) Handles txtBoxPriretroCustomerNo.Validating, txtBoxFTPServer.Validating, txtBoxFTPPort.Validating, txtBoxFTPRootDirectory.Validating, txtBoxFTPUserName.Validating, txtBoxFTPPassword.Validating, txtBoxArchiveRootFolder.Validating
        ' Never cancelling lets focus leave a field even when it fails; the error icon is the only
        ' feedback.
        e.Cancel = False

        If _DoValidateEvents Then ValidateField(sender)
    End Sub

    Private Sub frmPriretrosettings_Shown_Visible_Changed(sender As Object, e As EventArgs) Handles Me.Shown, Me.VisibleChanged
        Dim DoValidate As Boolean = True

        ' The first Shown or VisibleChanged event always validates. Later, hiding turns per-field
        ' checks off and showing again revalidates the whole form.
        If Not _HasShown Then
            _HasShown = True
        ElseIf Not Me.Visible Then
            DoValidate = False
        End If

        If DoValidate Then
            ValidateForm()
            _DoValidateEvents = True
        Else
            _DoValidateEvents = False
        End If
    End Sub

    Private Sub ToolStripButtonTestFTP_Click(sender As Object, e As EventArgs) Handles ToolStripButtonTestFTP.Click
        Dim DoTest As Boolean = True
        Dim ValidateResult As IsZaltevexBase.ValidateResult

        ' A MessageID other than -1 counts as a failure, so invalid settings stop the connection
        ' test.
        ValidateResult = _Priretrosettings.Validate(ValdiationLevels.Import)

        If ValidateResult.MessageID <> -1 Then
            DoTest = False
            _Messenger.Message(878).Show()
        End If

        If DoTest Then
            If _Priretrosettings.Parent.PriretroReader.TestConnection Then
                _Messenger.Message(879).Show()
            Else
                _Messenger.Message(880).Show()
            End If
        End If
    End Sub

    Private Sub ValidateForm()
        Dim ValidateResult As IsZaltevexBase.ValidateResult
        Dim RowHasInvalidFields As Boolean

        Try
            RowHasInvalidFields = False
            ' The first pass checks each control on its own. The second, row-level Edit check runs
            ' only when no single field failed.
            For Each Textbox As TextBox In _ControlsToValidate
                ValidateResult = _Priretrosettings.Validate(Textbox, _ErrorProvider, False)
                If ValidateResult.MessageID <> -1 Then
                    RowHasInvalidFields = True
                End If
            Next

            If Not RowHasInvalidFields Then
                ValidateResult = _Priretrosettings.Validate(ValdiationLevels.Edit)
                If ValidateResult.MessageID <> -1 Then
                    For Each ctrl In _ControlsToValidate
                        ' The first control whose bound property matches the reported field name
                        ' gets the message, formatted with MsgParams.
                        If GetControlDataProperty(ctrl) = ValidateResult.InvalidFieldName Then
                            _ErrorProvider.SetError(ctrl, _Messenger.Message(ValidateResult.MessageID).Text(ValidateResult.MsgParams))
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Exceptions are shown to the user with their stack trace rather than rethrown.
            _Messenger.Message(935).Show(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Function ValidateField(sender As Object) As Boolean
        Dim IsValid As Boolean = True

        If Not sender Is Nothing AndAlso TypeOf sender Is Control Then
            Dim Ctrl As Control = sender

            ' Unlike the form-wide pass, this call passes True as the third argument.
            If _Priretrosettings.Validate(Ctrl, _ErrorProvider, True).MessageID <> -1 Then IsValid = False
        End If

        Return IsValid
    End Function

    ''' <summary>
    ''' Walks the control tree depth-first, collecting text boxes and combo boxes at every nesting
    ''' level, including inside group boxes and panels.
    ''' </summary>
    Private Function GetControlsToValidate(Controls As Control.ControlCollection) As List(Of Control)
        Dim Result As New List(Of Control)

        For Each ctrl As Control In Controls
            If TypeOf ctrl Is TextBox Then Result.Add(ctrl)
            If TypeOf ctrl Is ComboBox Then Result.Add(ctrl)
            If Not ctrl.Controls Is Nothing Then Result.AddRange(GetControlsToValidate(ctrl.Controls))
        Next

        Return Result
    End Function

End Class
