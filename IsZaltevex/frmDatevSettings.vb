' A settings page that is hosted inside another container. It binds text boxes, a check box and
' two combo boxes to the DatevSettingsRow of a DatevSettings object, and it checks their values
' through that object. Each text box is checked on its own in Validating. The whole form is
' checked in ValidateForm, which runs after Validated, after a folder is picked, and when the page
' is shown or becomes visible. _DoValidateEvents gates both event handlers: it turns on once the
' page first shows, turns off when the page is hidden, and turns off briefly around
' ValidateChildren in SelectFolder.
Imports System.ComponentModel
Friend Class frmDatevSettings

    Private _DatevSettings As DatevSettings = Nothing
    Private _Converter As IsZaltevexBase = Nothing
    Private _ErrorProvider As ErrorProvider = Nothing
    Private _Messenger As ixnoviaUniversal.Messenger = Nothing
    ''' <summary>
    ''' Starts False, so the Validating and Validated handlers do nothing until the first Shown or
    ''' VisibleChanged event has run ValidateForm.
    ''' </summary>
    Private _DoValidateEvents As Boolean = False
    ''' <summary>
    ''' Set by whichever of Shown or VisibleChanged fires first, so later events can be told apart
    ''' from the first one.
    ''' </summary>
    Private _HasShown As Boolean = False
    ''' <summary>
    ''' Filled once in the constructor. ValidateForm walks it in the order GetControlsToValidate
    ''' builds it.
    ''' </summary>
    Private _ControlsToValidate As List(Of Control)

    Friend Sub New(ByVal DatevSettings As DatevSettings)
        InitializeComponent()
        ' TopLevel False, together with no border and Dock Fill, lets the form sit inside a parent
        ' control like a panel.
        Me.TopLevel = False
        Me.Dock = DockStyle.Fill
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.AutoScroll = True

        _DatevSettings = DatevSettings
        ' The converter two levels above the settings; here it is only used to reach its
        ' Messenger.
        _Converter = _DatevSettings.Parent.Parent
        _Messenger = _Converter.Messenger
        _ErrorProvider = New ErrorProvider()
        _ErrorProvider.BlinkRate = 0

        SetDataBindings()
        _ControlsToValidate = GetControlsToValidate(Me.Controls)
        LabelMandateID.Text = "(Mandanten-ID = " & _DatevSettings.Parent.MandateID.ToString & ")"
    End Sub

    ''' <summary>
    ''' Each text box's bindings are cleared before one is added, so a text box never holds two
    ''' bindings for the same property.
    ''' </summary>
    Private Sub SetDataBindings()
        With txtBoxDatevBeraterNo.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "DatevBeraterNo")
        End With
        With txtBoxMandateName.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "MandateName")
        End With
        With txtBoxMandateNo.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "MandateNo")
        End With
        With txtBoxFiscalYear.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "FiscalYear")
        End With
        With txtBoxFiscalYearBeginDayAndMonth.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "FiscalYearBeginDayAndMonth")
        End With
        With txtBoxDatevProgFolder.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "DatevProgFolder")
        End With
        With txtBoxDatevDataFolder.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "DatevDataFolder")
        End With
        With chkBoxAutoExportToDatev.DataBindings
            .Clear()
            .Add("Checked", _DatevSettings.DatevSettingsRow, "AutoExportToDatev")
        End With
        With txtBoxDatevOPDataCategoryID.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "DatevOPDataCategoryID")
        End With
        With txtBoxDatevOPFormatVersion.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "DatevOPFormatVersion")
        End With
        With txtBoxImpersonalAccountsLength.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "ImpersonalAccountsLength")
        End With

        ' DatevMaxVoucherNo1Len:
        With ComboBoxDatevMaxVoucherNo1Len
            ' The data source is set before SelectedValue is bound. Display and value are both
            ' MaxLen, so the row stores exactly the length the user sees.
            .DataSource = _DatevSettings.DatevVoucherNo1LenView
            .DisplayMember = "MaxLen"
            .ValueMember = "MaxLen"
            .DataBindings.Add("SelectedValue", _DatevSettings.DatevSettingsRow, "DatevMaxVoucherNo1Len")
        End With

        ' VoucherNoCompareDirection-ID:
        With ComboBoxVoucherNoCompareDirection
            ' The list shows Description but writes the matching ID into
            ' VoucherNoCompareDirectionID.
            .DataSource = _DatevSettings.VoucherNoComapreDirections()
            .DisplayMember = "Description"
            .ValueMember = "ID"
            .DataBindings.Add("SelectedValue", _DatevSettings.DatevSettingsRow, "VoucherNoCompareDirectionID")
        End With

        With txtBoxWorkFolder.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "WorkFolder")
        End With
        With txtBoxExportFolder.DataBindings
            .Clear()
            .Add("Text", _DatevSettings.DatevSettingsRow, "ExportFolder")
        End With
    End Sub

    ''' <summary>
    ''' Does nothing when FolderTextBox is Nothing. The dialog starts at the current text only if
    ''' that text, trimmed, names an existing directory. On Cancel, neither the text nor the row
    ''' changes.
    ''' </summary>
    Private Sub SelectFolder(ByVal FolderTextBox As TextBox, ByVal Capture As String)
        If FolderTextBox IsNot Nothing Then
            Dim FolderBrowserDlg As FolderBrowserDialog = New FolderBrowserDialog()
            FolderBrowserDlg.ShowNewFolderButton = False
            FolderBrowserDlg.Description = Capture
            Dim AktFolder As String = FolderTextBox.Text.Trim
            If AktFolder.Length > 0 Then
                If IO.Directory.Exists(AktFolder) Then
                    FolderBrowserDlg.SelectedPath = AktFolder
                End If
            End If
            If FolderBrowserDlg.ShowDialog() = DialogResult.OK Then
                FolderTextBox.Text = FolderBrowserDlg.SelectedPath
                _DoValidateEvents = False 'Damit die Daten nicht zweifach gespeichert werden beim SetDataBind und dem Validieren der Textbox
                ' With the default OnValidation update mode, ValidateChildren raises Validating on
                ' the bound controls, which pushes the new path into the row before ValidateForm
                ' reads it. Because events are off, the per-field checks are skipped during this
                ' call.
                ValidateChildren()
                ' Set to True afterward whatever it was before, so this also re-enables events
                ' that were off.
                _DoValidateEvents = True
                ValidateForm()
            End If
            ' Disposed on both OK and Cancel, so a fresh dialog is made on every click.
            FolderBrowserDlg.Dispose()
        End If
    End Sub

    Private Sub btnSelectDatevProgFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDatevProgFolder.Click
        SelectFolder(txtBoxDatevProgFolder, "Datev Programmverzeichnis auswählen")
    End Sub

    Private Sub btnSelectDatevDataPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDatevDataPath.Click
        SelectFolder(txtBoxDatevDataFolder, "Datev Datenverzeichnis auswählen")
    End Sub

    Private Sub btnSelectWorkFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectWorkFolder.Click
        SelectFolder(txtBoxWorkFolder, "Datev Arbeitsverzeichnis auswählen")
    End Sub

    Private Sub btnSelectExportFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectExportFolder.Click
        SelectFolder(txtBoxExportFolder, "Datev Exportverzeichnis auswählen")
    End Sub


    ''' <summary>
    ''' Only the text boxes are wired here; the combo boxes and the check box are checked only
    ''' through ValidateForm. e.Cancel is never set, so a failed check never keeps the focus in the
    ''' box.
    ''' </summary>
    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBoxFiscalYear.Validating, txtBoxFiscalYearBeginDayAndMonth.Validating, txtBoxDatevProgFolder.Validating, txtBoxDatevDataFolder.Validating, txtBoxDatevOPDataCategoryID.Validating, txtBoxDatevOPFormatVersion.Validating, txtBoxDatevBeraterNo.Validating, txtBoxMandateNo.Validating, txtBoxMandateName.Validating, txtBoxWorkFolder.Validating, txtBoxExportFolder.Validating, txtBoxImpersonalAccountsLength.Validating
        If _DoValidateEvents Then
            ValidateField(sender)
        End If
    End Sub

    ''' <summary>
    ''' Windows Forms raises Validated after Validating, so leaving any text box re-runs the
    ''' whole-form check.
    ''' </summary>
    Private Sub TextBox__Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBoxFiscalYear.Validated, txtBoxFiscalYearBeginDayAndMonth.Validated, txtBoxDatevProgFolder.Validated, txtBoxDatevDataFolder.Validated, txtBoxDatevOPDataCategoryID.Validated, txtBoxDatevOPFormatVersion.Validated, txtBoxDatevBeraterNo.Validated, txtBoxMandateNo.Validated, txtBoxMandateName.Validated, txtBoxWorkFolder.Validated, txtBoxExportFolder.Validated, txtBoxImpersonalAccountsLength.Validated
        If _DoValidateEvents Then
            ValidateForm()
        End If
    End Sub

    ''' <summary>
    ''' Example: the page is made visible, so VisibleChanged fires first; _HasShown becomes True,
    ''' the form is validated and events turn on. When it is hidden, Visible is False, so events
    ''' turn off without validating. When it is shown again, it is validated and events turn back
    ''' on.
    ''' </summary>
    Private Sub frmDatevSettings_Shown_Visible_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged, Me.Shown
        Dim DoValidate As Boolean = True

        If Not _HasShown Then
            _HasShown = True
        Else
            If Me.Visible = False Then
                DoValidate = False
            End If
        End If

        If DoValidate Then
            ValidateForm()
            _DoValidateEvents = True
        Else
            _DoValidateEvents = False
        End If
    End Sub

    ''' <summary>
    ''' Success ends True when at least one field reports an error, meaning a MessageID other than
    ''' -1. Only when every field passes does the row-level check at ValdiationLevels.Edit run. Its
    ''' error is attached to the first collected control whose bound data property equals
    ''' InvalidFieldName; if no control matches, no error is shown.
    ''' </summary>
    Private Sub ValidateForm()
        Dim MessageResult As IsZaltevexBase.ValidateResult
        Dim Success As Boolean
        Try
            'Zuerst die Felder auf Datenkonsistenz prüfen, dann die Form über DoAdditionalValidations validieren
            Success = False
            For Each Control As Control In _ControlsToValidate
                MessageResult = _DatevSettings.Validate(Control, _ErrorProvider, False)
                If MessageResult.MessageID <> -1 Then
                    Success = True
                End If
            Next Control
            If Success = False Then 'Konsistenzprüfung der einzelnen Felder erfolgreich
                MessageResult = _DatevSettings.Validate(ValdiationLevels.Edit)
                If MessageResult.MessageID <> -1 Then
                    For Each Ctrl As Control In _ControlsToValidate
                        If Universal.GetControlDataProperty(Ctrl) = MessageResult.InvalidFieldName Then
                            _ErrorProvider.SetError(Ctrl, _Messenger.Message(MessageResult.MessageID).Text(MessageResult.MsgParams))
                            Exit For
                        End If
                    Next Ctrl
                End If
            End If
        Catch ex As Exception
            ' Any exception is reported through message 935, with the exception's message and
            ' stack trace as text, so the form stays open.
            _Messenger.Message(935).Show(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for Nothing or for a non-Control sender. It returns False only when
    ''' DatevSettings.Validate reports a MessageID other than -1. The form-wide pass passes False
    ''' where this passes True.
    ''' </summary>
    Private Function ValidateField(ByVal sender As Object) As Boolean
        Dim Success As Boolean = True
        If sender IsNot Nothing AndAlso TypeOf sender Is Control Then
            Dim ctrl As Control = sender
            Dim MessageResult As IsZaltevexBase.ValidateResult
            MessageResult = _DatevSettings.Validate(ctrl, _ErrorProvider, True)
            If MessageResult.MessageID <> -1 Then 'Datenkonsistenz verletzt, also true überspringen
                Success = False
            End If
        End If
        Return Success
    End Function

    ''' <summary>
    ''' Walks the controls recursively, depth first, adding each TextBox or ComboBox before
    ''' descending into any child controls. Example: a group box holding txtBoxFiscalYear
    ''' contributes that text box right where the group box sits in its parent's collection. Check
    ''' boxes are not collected.
    ''' </summary>
    Private Function GetControlsToValidate(ByVal Controls As Control.ControlCollection) As List(Of Control)
        Dim Result As New List(Of Control)
        For Each Ctrl As Control In Controls
            If TypeOf Ctrl Is TextBox Then
                Result.Add(Ctrl)
            End If

            If TypeOf Ctrl Is ComboBox Then
                Result.Add(Ctrl)
            End If

            If Ctrl.Controls IsNot Nothing AndAlso Ctrl.Controls.Count > 0 Then
                Result.AddRange(GetControlsToValidate(Ctrl.Controls))
            End If
        Next Ctrl
        Return Result
    End Function
End Class
