' Collects a payment date and batch name for one settlement report in a modal dialog. The
' constructor takes the booker and messenger from the parents, and the fields are filled when the
' form is shown. OK passes the raw text to the booker's validation and stores trimmed values only
' if it passes. The caller reads the two properties after the dialog closes.
Option Explicit On
Option Strict On

Friend Class dlgDatevBookerParameters

    ' refs from parents
    Private _SettlementReports As SettlementReports = Nothing
    Private _SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing

    Private _DatevBooker As DatevBooker = Nothing
    Private _Messenger As ixnoviaUniversal.Messenger = Nothing


    Private _PaymentDate As Date
    Private _DatevBatchName As String = ""

    Friend Sub New(ByVal SettlementReports As SettlementReports, ByVal SettlementReport As dtsIsZaltevexSession.tabSettlementReportsRow)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _SettlementReports = SettlementReports
        _SettlementReport = SettlementReport

        ' The booker and messenger come through the parent chain of SettlementReports and are used
        ' by InitForm and the OK handler.
        _DatevBooker = _SettlementReports.Parent.DatevBooker
        _Messenger = _SettlementReports.Parent.Parent.Messenger
    End Sub

    Private Sub InitForm()

        Me.LabelSettlementInfo.Text = _SettlementReports.GetSettlementInfoText(_SettlementReport)

        ' d1 is never assigned, so it holds Date's default; a stored date equal to it counts as
        ' unset and leaves the box as designed.
        Dim d1 As Date
        Dim PaymentDate As Date = _SettlementReport.PaymentDate
        Dim DatevBatchName As String = _SettlementReport.DatevBatchName

        If PaymentDate <> d1 Then
            Me.TextBoxPaymentDate.Text = Format(PaymentDate, "dd.MM.yyyy")
        End If

        ' An empty stored name is replaced by the booker's proposal for this report's ID.
        If DatevBatchName = "" Then
            DatevBatchName = _DatevBooker.GetDatevBatchNameProposal(_SettlementReport.ID)
        End If

        Me.TextBoxDatevBatchName.Text = DatevBatchName


        If _SettlementReport.ImportSource = "Archiv" Then
            Me.LabelRebookingInfo.Text = "Erneute Verbuchung. " & vbCrLf & "Das Zaltevex ist bereits archviert."
            Me.LabelRebookingInfo.Visible = True
        Else
            Me.LabelRebookingInfo.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Initialization runs on Shown, after the constructor has stored the report.
    ''' </summary>
    Private Sub dlgSetllementReport_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.CenterToScreen()
        InitForm()
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        Dim OK As Boolean = True

        Dim Result As IsZaltevexBase.ValidateResult

        Result = _DatevBooker.ValidateBookingParameters(_SettlementReport, TextBoxPaymentDate.Text, TextBoxDatevBatchName.Text)
        ' A MessageID of -1 means valid; otherwise the message shows, the named field gets focus,
        ' and the dialog stays open.
        If Result.MessageID <> -1 Then
            OK = False
            _Messenger.Message(Result.MessageID).Show()

            Select Case Result.InvalidFieldName
                Case "PaymentDate"
                    TextBoxPaymentDate.Focus()
                Case "DatevBatchName"
                    TextBoxDatevBatchName.Focus()
            End Select

        End If


        ' all input values valid
        If OK Then

            ' CDate relies on validation having accepted this text; .Date drops any time part.
            _PaymentDate = CDate(TextBoxPaymentDate.Text.Trim).Date
            _DatevBatchName = TextBoxDatevBatchName.Text.Trim

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        End If


    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Cancel resets both results to the default date and an empty name.
        Dim d1 As Date
        _PaymentDate = d1
        _DatevBatchName = ""

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Friend ReadOnly Property PaymentDate As Date
        Get
            Return _PaymentDate
        End Get
    End Property
    Friend ReadOnly Property DatevBatchName As String
        Get
            Return _DatevBatchName
        End Get
    End Property

End Class
