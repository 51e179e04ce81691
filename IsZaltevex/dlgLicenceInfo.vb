' Shows the customer number and name held by the converter's licence, and lets the user load a new
' licence file or enter a temporary bridging code. The converter passed to the constructor is the
' one shared source for every handler: it supplies the licence data, applies new licences and
' codes, and provides numbered messages through its Messenger.
Imports Ixnovia
Imports Ixnovia.Security

Public Class dlgLicenceInfo

    ''' <summary>
    ''' <c>Converter</c> wird vom  Konstruktor initialisiert.
    ''' </summary>
    Private MyConverter As IsZaltevexBase = Nothing

    ''' <summary>
    ''' Konstruktor der Formklasse.
    ''' </summary>
    ''' <param name="Converter">Objektinstanz der Konverterklasse.</param>
    Friend Sub New(ByVal Converter As IsZaltevexBase)

        ' Dieser Aufruf ist für den Designer erforderlich.
        Call InitializeComponent()

        ' Alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        Me.KeyPreview = True
        Me.CenterToScreen()
        MyConverter = Converter

        ' The labels are emptied first so that, if reading the licence throws, they stay blank;
        ' that exception is swallowed.
        LabelCustomerNameInfo.Text = ""
        LabelCustomerNoInfo.Text = ""

        Try
            LabelCustomerNoInfo.Text = MyConverter.Licence.CustomerNo.ToString()
            LabelCustomerNameInfo.Text = MyConverter.Licence.CustomerName()
        Catch ex As Exception
        End Try

    End Sub


    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape reaches this handler even when a child control has focus, because KeyPreview is set
    ''' in the constructor.
    ''' </summary>
    Private Sub dlgLicenceInfo_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripButtonReadLicenceFile_Click(sender As Object, e As EventArgs) Handles ToolStripButtonReadLicenceFile.Click
        Dim OFD As New OpenFileDialog()

        OFD.Multiselect = False
        OFD.CheckFileExists = True
        OFD.Filter = "Lizenzdatei | *.LIC"

        If OFD.ShowDialog() = DialogResult.OK Then
            ' The labels are refreshed and message 937 is shown only when GetNewLicence returns
            ' True; otherwise the dialog stays as it was.
            If MyConverter.GetNewLicence(OFD.FileName) = True Then
                LabelCustomerNoInfo.Text = MyConverter.Licence.CustomerNo.ToString()
                LabelCustomerNameInfo.Text = MyConverter.Licence.CustomerName()
                MyConverter.Messenger.Message(937).Show()
            End If
        End If

        OFD.Dispose()

    End Sub

    Private Sub ToolStripButtonGetLicenceBridgingCode_Click(sender As Object, e As EventArgs) Handles ToolStripButtonGetLicenceBridgingCode.Click
        Dim Code As String = ""
        Dim MsgText As String = ""

        Code = InputBox("Überbrückungscode eingeben", "Temporäre Lizenzüberbrückung")

        ' InputBox returns an empty string both on Cancel and on empty input, so either case
        ' leaves the converter untouched.
        If Code = "" Then
            Exit Sub
        End If

        Try
            MyConverter.LicenceBridgingCode = Code
            ' The code must be assigned first, since the end time is read after it; the text is
            ' day.month.year, a comma, 24-hour time and " Uhr".
            MsgText = Format(MyConverter.ByPassLicencingUntilDateTime(), "dd.MM.yyyy") & ", " &
                           Format(MyConverter.ByPassLicencingUntilDateTime(), "HH:mm") & " Uhr"
            MyConverter.Messenger.Message(938).Show(MsgText)
        Catch ex As Exception
            ' Shown records whether one of the two known exception types got its own message; any
            ' other exception falls through to message 941 with its text.
            Dim Shown As Boolean = False
            If TypeOf (ex) Is IsZaltevexBase.LicenceBridgingCodeIsInvalidException Then
                Shown = True
                MyConverter.Messenger.Message(939).Show()
            End If

            If TypeOf (ex) Is IsZaltevexBase.LicenceBridgingCodeTimeExceededException Then
                Shown = True
                MyConverter.Messenger.Message(940).Show()
            End If

            If Shown = False Then
                MyConverter.Messenger.Message(941).Show(ex.Message)
            End If

        End Try

    End Sub

End Class
