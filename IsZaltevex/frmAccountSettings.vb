''' <summary>
''' Embeds an editor for one AccountSettings row as a borderless, docked, scrolling child panel,
''' with each text box bound to a column of that row. The constructor binds the fields first, then
''' collects every TextBox and ComboBox at any nesting depth into _ControlsToValidate. Validation
''' only runs while _DoValidateEvents is True: the Shown/VisibleChanged handler turns it on with a
''' full pass when the page appears and off when it is hidden. Leaving a field checks that field in
''' Validating and then re-runs the full pass in Validated. The full pass checks each control on its
''' own, then the whole record at Edit level, and points a record-level error back to the control
''' whose data property matches. Errors appear as ErrorProvider icons; exceptions are reported
''' through the messenger.
''' </summary>
Friend Class frmAccountSettings
    Private _AccountSettings As AccountSettings = Nothing
    ''' <summary>
    ''' Taken from the grandparent of AccountSettings; in this form it is only used to reach the
    ''' messenger.
    ''' </summary>
    Private _Converter As IsZaltevexBase = Nothing
    Private _ErrorProvider As ErrorProvider = Nothing
    Private _Messenger As ixnoviaUniversal.Messenger = Nothing

    ''' <summary>
    ''' Gates both Validating and Validated handlers. It stays False until the page is first shown
    ''' and is reset to False while the page is hidden, so focus changes on a hidden page do no
    ''' validation work.
    ''' </summary>
    Private _DoValidateEvents As Boolean = False
    ''' <summary>
    ''' Set by the first Shown or VisibleChanged event; from then on a hidden state disables
    ''' validation.
    ''' </summary>
    Private _HasShown As Boolean = False
    ''' <summary>
    ''' Built once in the constructor, so controls added to the form later are never validated.
    ''' </summary>
    Private _ControlsToValidate As List(Of Control)

    Friend Sub New(AccountSettings As AccountSettings)
        InitializeComponent()

        Me.TopLevel = False
        Me.Dock = DockStyle.Fill
        Me.FormBorderStyle = FormBorderStyle.None
        Me.AutoScroll = True

        _AccountSettings = AccountSettings
        ' AccountSettings must hang two levels below an IsZaltevexBase, or this throws. Its messenger
        ' supplies every error text on this page.
        _Converter = AccountSettings.Parent.Parent
        _Messenger = _Converter.Messenger
        _ErrorProvider = New ErrorProvider
        ' A rate of zero keeps the error icon steady instead of flashing.
        _ErrorProvider.BlinkRate = 0

        Call SetDataBindings()

        ' Runs after the bindings are set, so every collected control already carries the bound
        ' data property that ValidateForm compares against InvalidFieldName.
        _ControlsToValidate = GetControlsToValidate(Me.Controls)
    End Sub
    Private Sub SetDataBindings()
        ' Each block clears before adding because WinForms throws when a second binding targets
        ' the same "Text" property, so this method can be called again without failing.
        With Me.txtBoxCreditorsNoCircleStart.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "CreditorsNoCircleStart")
        End With

        With Me.txtBoxCreditorNoCircleEnd.DataBindings
            .Clear()
            ' The binding goes by the column string "CreditorsNoCircleEnd", not by the control's
            ' name.
            .Add("Text", _AccountSettings.AccountSettingsRow, "CreditorsNoCircleEnd")
        End With

        With Me.txtBoxScontoFullVATBookingKey19.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoFullVATBookingKey19")
        End With

        With Me.txtBoxScontoAccountFullVAT19.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoAccountFullVAT19")
        End With

        With Me.txtBoxScontoCostCenterFullVAT19.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoCostCenterFullVAT19")
        End With

        With Me.txtBoxScontoRedVATBookingKey7.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoRedVATBookingKey7")
        End With

        With Me.txtBoxScontoAccountRedVAT7.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoAccountRedVAT7")
        End With

        With Me.txtBoxScontoCostCenterRedVAT7.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoCostCenterRedVAT7")
        End With

        With Me.txtBoxScontoFullVATBookingKey16.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoFullVATBookingKey16")
        End With

        With Me.txtBoxScontoAccountFullVAT16.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoAccountFullVAT16")
        End With

        With Me.txtBoxScontoCostCenterFullVAT16.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoCostCenterFullVAT16")
        End With

        With Me.txtBoxScontoRedVATBookingKey5.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoRedVATBookingKey5")
        End With

        With Me.txtBoxScontoAccountRedVAT5.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoAccountRedVAT5")
        End With

        With Me.txtBoxScontoCostCenterRedVAT5.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoCostCenterRedVAT5")
        End With

        With Me.txtBoxScontoNoVATBookingKey.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoNoVATBookingKey")
        End With

        With Me.txtBoxScontoAccountNoVAT.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoAccountNoVAT")
        End With

        With Me.txtBoxScontoCostCenterNoVAT.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ScontoCostCenterNoVAT")
        End With

        With Me.txtBoxClearanceAccount.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "ClearanceAccount")
        End With

        With Me.txtBoxUnmappablesAccount.DataBindings
            .Clear()
            .Add("Text", _AccountSettings.AccountSettingsRow, "UnmappablesAccount")
        End With
    End Sub

    Private Sub Textbox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBoxCreditorsNoCircleStart.Validating,
                                                                                                          txtBoxScontoAccountFullVAT19.Validating,
                                                                                                          txtBoxScontoAccountRedVAT7.Validating,
                                                                                                          txtBoxScontoNoVATBookingKey.Validating,
                                                                                                          txtBoxScontoAccountNoVAT.Validating,
                                                                                                          txtBoxScontoCostCenterNoVAT.Validating,
                                                                                                          txtBoxCreditorNoCircleEnd.Validating,
                                                                                                          txtBoxScontoFullVATBookingKey19.Validating,
                                                                                                          txtBoxScontoRedVATBookingKey7.Validating,
                                                                                                          txtBoxScontoCostCenterFullVAT19.Validating,
                                                                                                          txtBoxScontoCostCenterRedVAT7.Validating,
                                                                                                          txtBoxScontoFullVATBookingKey16.Validating,
                                                                                                          txtBoxScontoRedVATBookingKey5.Validating,
                                                                                                          txtBoxScontoAccountFullVAT16.Validating,
                                                                                                          txtBoxScontoAccountRedVAT5.Validating,
                                                                                                          txtBoxScontoCostCenterFullVAT16.Validating,
                                                                                                          txtBoxScontoCostCenterRedVAT5.Validating,
                                                                                                          txtBoxUnmappablesAccount.Validating,
                                                                                                          txtBoxClearanceAccount.Validating
        ' Cancel is never set, so focus is never held in an invalid field; problems are only
        ' signalled by the error icon.
        e.Cancel = False

        If _DoValidateEvents = True Then
            ' The Boolean result is discarded; the visible effect is whatever the per-control
            ' Validate does with _ErrorProvider.
            Call ValidateField(sender)
        End If
    End Sub
    ''' <summary>
    ''' Validated follows Validating once focus leaves the field. Re-running the whole form here
    ''' lets errors on other fields update, e.g. a record-level error reported on one field can
    ''' clear after a related field is corrected.
    ''' </summary>
    Private Sub TextBox_Validated(sender As Object, e As EventArgs) Handles txtBoxCreditorsNoCircleStart.Validated,
                                                                                txtBoxScontoAccountFullVAT19.Validated,
                                                                                txtBoxScontoAccountRedVAT7.Validated,
                                                                                txtBoxScontoNoVATBookingKey.Validated,
                                                                                txtBoxScontoAccountNoVAT.Validated,
                                                                                txtBoxScontoCostCenterNoVAT.Validated,
                                                                                txtBoxCreditorNoCircleEnd.Validated,
                                                                                txtBoxScontoFullVATBookingKey19.Validated,
                                                                                txtBoxScontoRedVATBookingKey7.Validated,
                                                                                txtBoxScontoCostCenterFullVAT19.Validated,
                                                                                txtBoxScontoCostCenterRedVAT7.Validated,
                                                                                txtBoxScontoFullVATBookingKey16.Validated,
                                                                                txtBoxScontoRedVATBookingKey5.Validated,
                                                                                txtBoxScontoAccountFullVAT16.Validated,
                                                                                txtBoxScontoAccountRedVAT5.Validated,
                                                                                txtBoxScontoCostCenterFullVAT16.Validated,
                                                                                txtBoxScontoCostCenterRedVAT5.Validated,
                                                                                txtBoxUnmappablesAccount.Validated,
                                                                                txtBoxClearanceAccount.Validated
        If _DoValidateEvents = True Then
            Call ValidateForm()
        End If
    End Sub

    ''' <summary>
    ''' Both events are handled because an embedded page can be hidden and reshown without a new
    ''' Shown event. Trace: the first event of either kind validates regardless of Visible; after
    ''' that, Visible=False gives _DoValidateEvents=False, and Visible=True validates and enables it
    ''' again.
    ''' </summary>
    Private Sub frmMandateSettings_Shown_Visible_Changed(sender As Object, e As EventArgs) Handles Me.Shown, Me.VisibleChanged
        Dim DoValidate As Boolean = True

        If _HasShown = False Then
            _HasShown = True
        Else
            If Me.Visible = False Then
                DoValidate = False
            End If
        End If

        If DoValidate Then
            Call ValidateForm()
            _DoValidateEvents = True
        Else
            _DoValidateEvents = False
        End If
    End Sub
    ''' <summary>
    ''' Gives two tiers of checks: field-level errors are collected for every control, and the
    ''' record-level check only runs when none were found, so a cross-field error never hides a
    ''' single-field one.
    ''' </summary>
    Private Sub ValidateForm()
        Try
            Dim ValidateResult As IsZaltevexBase.ValidateResult

            Dim ErrorInAtLeastOneControl As Boolean = False

            'Single control validierung
            For Each TextBox As TextBox In _ControlsToValidate
                ValidateResult = _AccountSettings.Validate(TextBox, _ErrorProvider, False)
                ' A MessageID of -1 is treated as success here and throughout this form.
                If ValidateResult.MessageID <> -1 Then
                    ' The loop does not stop at the first failure, so every control gets its own
                    ' check and error state in one pass.
                    ErrorInAtLeastOneControl = True
                End If
            Next

            If ErrorInAtLeastOneControl = False Then
                'Komplettvalidierung
                ValidateResult = _AccountSettings.Validate(ValdiationLevels.Edit)
                If ValidateResult.MessageID <> -1 Then
                    ' Only the first control whose data property equals InvalidFieldName gets the
                    ' message. If no control matches, the record-level failure is not shown on
                    ' this page.
                    For Each FormControl As Control In _ControlsToValidate
                        If Universal.GetControlDataProperty(FormControl) = ValidateResult.InvalidFieldName Then
                            ' The message text is built from the messenger entry for MessageID,
                            ' filled with MsgParams.
                            _ErrorProvider.SetError(FormControl, _Messenger.Message(ValidateResult.MessageID).Text(ValidateResult.MsgParams))
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Any exception in either tier is shown to the user with its message and stack trace
            ' and is not rethrown, so the focus change that triggered validation still completes.
            _Messenger.Message(935).Show(ex.Message & ControlChars.NewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True unless sender is a Control whose per-control validation reports a MessageID
    ''' other than -1. A Nothing or non-Control sender also counts as valid.
    ''' </summary>
    Private Function ValidateField(sender As Object) As Boolean
        Dim ValidControl As Boolean = True
        If sender IsNot Nothing AndAlso TypeOf sender Is Control Then
            Dim FormControl As Control = CType(sender, Control)
            Dim ValidateResult As IsZaltevexBase.ValidateResult = _AccountSettings.Validate(FormControl, _ErrorProvider, True)

            If ValidateResult.MessageID <> -1 Then
                ValidControl = False
            End If
        End If

        Return ValidControl
    End Function

    ''' <summary>
    ''' Walks the control tree depth-first, adding each TextBox or ComboBox before searching its
    ''' children. Example: a Panel holding a GroupBox with two TextBoxes yields both TextBoxes, but
    ''' not the Panel or the GroupBox.
    ''' </summary>
    Private Function GetControlsToValidate(Controls As Control.ControlCollection) As List(Of Control)
        Dim ControlList As New List(Of Control)

        For Each FormControl As Control In Controls
            If TypeOf FormControl Is TextBox Then ControlList.Add(FormControl)
            If TypeOf FormControl Is ComboBox Then ControlList.Add(FormControl)

            ' Recursing into every control, not just containers, means fields nested at any depth
            ' in panels or group boxes are found.
            If FormControl.Controls IsNot Nothing Then
                ControlList.AddRange(GetControlsToValidate(FormControl.Controls))
            End If
        Next

        Return ControlList
    End Function
End Class
