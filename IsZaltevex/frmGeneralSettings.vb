' Edits the general settings row of a GeneralSettings object in a dialog, with six text boxes
' bound to its columns. Once the form is shown, each box is checked by the object's Validate when
' it loses focus. The constructor accepts pending changes on the row, so the row's state on
' opening becomes the baseline. OK validates all boxes and accepts the edits, while Cancel and any
' other close reject them back to that baseline. The parent's data path is only displayed, not
' bound.
Option Explicit On
Friend Class frmGeneralSettings
#Region "Declarations"

    Private _GeneralSettings As GeneralSettings
    Private _Messenger As ixnoviaUniversal.Messenger
    Private _ErrorProvider As ErrorProvider
    ''' <summary>
    ''' Stays False until the form is shown, so Validating events raised while the form is built and
    ''' bound run no checks.
    ''' </summary>
    Private _DoValidateEvents As Boolean = False

#End Region

#Region "Constructors"
    Friend Sub New(ByVal LogicObject As GeneralSettings)
        InitializeComponent()
        _GeneralSettings = LogicObject
        _Messenger = _GeneralSettings.Parent.Messenger
        ' Accepting here makes the current values the baseline that the RejectChanges calls in
        ' Cancel and FormClosed return to, so only edits made in this dialog are undone.
        _GeneralSettings.GeneralSettingsRow.AcceptChanges()
        _ErrorProvider = New ErrorProvider
        ' A blink rate of zero keeps the error icon steady instead of flashing.
        _ErrorProvider.BlinkRate = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        SetDataBindings()
    End Sub

#End Region

#Region "Private Methods"
    Private Sub SetDataBindings()

        With Me.txtIxnoviaWebServicesTimeOut.DataBindings
            ' Clearing first leaves one Text binding per box even if bindings are set again, since
            ' two bindings to the same property would throw; the same holds for each box below.
            .Clear()
            .Add("Text", _GeneralSettings.GeneralSettingsRow, "ixnoviaWebServicesTimeout")
        End With


        With Me.txtFTPTimeout.DataBindings
            .Clear()
            .Add("Text", _GeneralSettings.GeneralSettingsRow, "FtpTimeout")
        End With

        With Me.txtProxyIP.DataBindings
            .Clear()
            .Add("Text", _GeneralSettings.GeneralSettingsRow, "ProxyIP")
        End With

        With Me.txtProxyPort.DataBindings
            .Clear()
            .Add("Text", _GeneralSettings.GeneralSettingsRow, "ProxyPort")
        End With

        With Me.txtProxyUserName.DataBindings
            .Clear()
            .Add("Text", _GeneralSettings.GeneralSettingsRow, "ProxyUserName")
        End With

        With Me.txtProxyPasswort.DataBindings
            .Clear()
            .Add("Text", _GeneralSettings.GeneralSettingsRow, "ProxyPassword")
        End With

    End Sub

#End Region

#Region "Event Handlers"
    Private Sub frmGeneralSettings_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        _DoValidateEvents = True
        Me.CenterToScreen()
        ' The data path is copied once into this control and is not bound, so it is not part of
        ' the row's edits.
        DataBasePath.Text = _GeneralSettings.Parent.DataPath
    End Sub

    Private Sub frmGeneralSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' OK has accepted its edits before closing, so this undoes only the edits of a dialog closed
        ' otherwise, also with the window's close box.
        _GeneralSettings.GeneralSettingsRow.RejectChanges()
    End Sub

#End Region

#Region "Properties"
    Friend ReadOnly Property LogicObject() As GeneralSettings
        Get
            Return _GeneralSettings
        End Get
    End Property

#End Region

    Private Sub txtControls_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtProxyPort.Validating, _
                                                                                                                        txtProxyPasswort.Validating, _
                                                                                                                        txtProxyIP.Validating, _
                                                                                                                        txtProxyUserName.Validating, _
                                                                                                                        txtIxnoviaWebServicesTimeOut.Validating, _
                                                                                                                        txtFTPTimeout.Validating
        e.Cancel = False
        ' Checks run only after Shown and with a sender, which the DirectCast below needs to be a
        ' TextBox.
        Dim DoValidate As Boolean = True
        If Not _DoValidateEvents Then DoValidate = False
        If sender Is Nothing Then DoValidate = False
        If DoValidate Then
            Dim ValidateResult As IsZaltevexBase.ValidateResult = _GeneralSettings.Validate(DirectCast(sender, TextBox), _ErrorProvider, False)
            ' A MessageID of -1 means the value passed; any other ID names the message shown with
            ' its parameters, and cancelling keeps focus in the box.
            If ValidateResult.MessageID <> -1 Then
                _Messenger.Message(ValidateResult.MessageID).Show(ValidateResult.MsgParams)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' ValidateChildren raises Validating on each box, so any failure from the handler above
        ' makes it return False and keeps the dialog open with its edits.
        If Me.ValidateChildren() Then
            ' Accepting before Close leaves nothing for the FormClosed handler to reject.
            _GeneralSettings.GeneralSettingsRow.AcceptChanges()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' FormClosed rejects again after this, which finds no changes left and has no further
        ' effect.
        _GeneralSettings.GeneralSettingsRow.RejectChanges()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
