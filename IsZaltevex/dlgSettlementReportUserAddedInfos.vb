Option Explicit On
Option Strict On

''' <summary>
''' Verarbeitungsinformationen eines Zahlungsavis ergänzen: Datum der Wertstellung, Datum, an dem
''' der Datev-Vorlauf eingelesen wurde, und ob alles vollständig zugeordnet ist.
''' </summary>
Friend Class dlgSettlementReportUserAddedInfos

    ' refs from parents
    Private _SettlementReports As SettlementReports = Nothing
    Private _SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
    Private _Messenger As ixnoviaUniversal.Messenger = Nothing

    Friend Sub New(ByVal SettlementReports As SettlementReports, ByVal Row As dtsIsZaltevexSession.tabSettlementReportsRow)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _SettlementReports = SettlementReports
        _SettlementReport = Row
        _Messenger = _SettlementReports.Parent.Parent.Messenger
    End Sub

    ''' <summary>
    ''' The default Date stands for "no date stored", so its box stays empty. Import date and
    ''' "mapped complete" can only be entered once a DATEV batch has been created.
    ''' </summary>
    Private Sub InitForm()
        Dim d1 As Date

        Me.LabelSettlementInfo.Text = _SettlementReports.GetSettlementInfoText(_SettlementReport)

        If _SettlementReport.PaymentDate <> d1 Then
            Me.TextBoxPaymentDate.Text = Format(_SettlementReport.PaymentDate, "dd.MM.yyyy")
        End If
        If _SettlementReport.DatevImportedDate <> d1 Then
            Me.TextBoxDatevImportedDate.Text = Format(_SettlementReport.DatevImportedDate, "dd.MM.yyyy")
        End If
        Me.CheckBoxMappedComplete.Checked = _SettlementReport.MappedComplete

        Dim CanAdd As Boolean = _SettlementReports.CanUserInfosAdded(_SettlementReport.ID)
        Me.TextBoxDatevImportedDate.Enabled = CanAdd
        Me.CheckBoxMappedComplete.Enabled = CanAdd
    End Sub

    Private Sub dlgSettlementReportUserAddedInfos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.CenterToScreen()
        InitForm()
    End Sub

    ''' <summary>
    ''' An invalid entry shows its message, focuses the field and keeps the dialog open. Text that
    ''' is empty (or no date) is stored as the default Date, as the validation treats it.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        Dim Result As IsZaltevexBase.ValidateResult = _SettlementReports.ValidateUserAddedInfos(_SettlementReport,
                                                                                                TextBoxPaymentDate.Text,
                                                                                                TextBoxDatevImportedDate.Text,
                                                                                                CheckBoxMappedComplete.Checked)
        If Result.MessageID <> -1 Then
            _Messenger.Message(Result.MessageID).Show()
            Select Case Result.InvalidFieldName
                Case "PaymentDate"
                    TextBoxPaymentDate.Focus()
                Case "DatevImportDate"
                    TextBoxDatevImportedDate.Focus()
                Case "MappedComplete"
                    CheckBoxMappedComplete.Focus()
            End Select
            Return
        End If

        Dim PaymentDate As Date
        Dim DatevImportedDate As Date
        Date.TryParse(TextBoxPaymentDate.Text.Trim, PaymentDate)
        Date.TryParse(TextBoxDatevImportedDate.Text.Trim, DatevImportedDate)

        ' Only the import date and "mapped complete" decide the status; without a change to them the
        ' status stays as it is (e.g. "Fertig" set by hand, or "in Bearbeitung" after reading).
        Dim StatusInfosChanged As Boolean = _SettlementReport.DatevImportedDate <> DatevImportedDate.Date OrElse _SettlementReport.MappedComplete <> CheckBoxMappedComplete.Checked
        _SettlementReport.PaymentDate = PaymentDate.Date
        _SettlementReport.DatevImportedDate = DatevImportedDate.Date
        _SettlementReport.MappedComplete = CheckBoxMappedComplete.Checked
        If StatusInfosChanged Then _SettlementReports.SetTotalStatus(_SettlementReport)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
