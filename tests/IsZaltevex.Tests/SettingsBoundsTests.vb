''' <summary>
''' The bounds of the checks that the settings rest on, one theory per settings object: a value in
''' the page's bound box, checked by the settings object as the page has it checked (message id,
''' -1 = valid). The program with mandate 25 open is shared by the rows.
''' </summary>
Public Class SettingsBoundsTests
  Implements IClassFixture(Of SettingsBoundsTests.OpenMandate)

  ''' <summary>Mandate 25 open; folders Leer (empty), Datev (with Krexport.exe) and Archiv (the archive root).</summary>
  Public Class OpenMandate
    Implements IDisposable
    ''' <summary>
    ''' One program with mandate 25 open serves every row of every theory. Each row therefore
    ''' restores what it changes, so the rows can run in any order.
    ''' </summary>
    Friend ReadOnly Program As New MandateProgram

    Public Sub New()
      ' Leer stays empty. The DatevFolders rows expect 852 for it as the program folder and -1 for
      ' it as the export folder.
      Directory.CreateDirectory(Path.Combine(Program.DataPath, "Leer"))
      Directory.CreateDirectory(Path.Combine(Program.DataPath, "Datev"))
      ' The file's content does not matter. Its presence is the only difference between Datev and
      ' Leer, and it turns the program-folder result from 852 into -1.
      File.WriteAllText(Path.Combine(Program.DataPath, "Datev", "Krexport.exe"), "")
      Directory.CreateDirectory(Path.Combine(Program.DataPath, "Archiv"))
      ' The archive root is set to the same path that the row "txtBoxWorkFolder", "Archiv" types
      ' in. That row expects 876, so it depends on this assignment.
      Program.Base.Session.PriretroSettings.PriretroSettingsRow.ArchiveRootFolder = Path.Combine(Program.DataPath, "Archiv")
    End Sub

    ''' <summary>
    ''' The program is closed once, after the last row of the class.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
      Program.Dispose()
    End Sub
  End Class

  Private ReadOnly Program As MandateProgram

  ''' <summary>
  ''' xUnit builds a new instance for each row but hands in the same fixture, so this field always
  ''' points at the one shared program.
  ''' </summary>
  Public Sub New(Fixture As OpenMandate)
    Program = Fixture.Program
  End Sub

  ''' <summary>Puts the value into the page's box, checks it and puts the old text back.</summary>
  Private Shared Function Check(Page As Form, BoxName As String, Value As String, Validate As Func(Of Control, IsZaltevexBase.ValidateResult)) As Integer
    ' With searchAll set to True, Find also searches nested containers. Single throws when the
    ' name is missing or appears twice, so a mistyped BoxName fails the row rather than checking
    ' another box.
    Dim Box = Page.Controls.Find(BoxName, True).Single
    Dim OldText = Box.Text
    ' The value goes only into the box's text. The settings object reads it from the box passed to
    ' Validate.
    Box.Text = Value
    Dim Result = Validate(Box).MessageID
    ' The old text is put back before returning, so the next row sees the page as it was, whatever
    ' this row typed.
    Box.Text = OldText
    Return Result
  End Function

  ''' <summary>
  ''' Each bound is tested on both sides. For example, customer numbers 1 and 9999999 pass while 0
  ''' and 10000000 give 877, so the valid range is 1 to 9999999 inclusive; FTP ports 0 to 65535
  ''' pass.
  ''' </summary>
  <Theory>
  <InlineData("txtBoxPriretroCustomerNo", "0", 877)>
  <InlineData("txtBoxPriretroCustomerNo", "1", -1)>
  <InlineData("txtBoxPriretroCustomerNo", "9999999", -1)>
  <InlineData("txtBoxPriretroCustomerNo", "10000000", 877)>
  <InlineData("txtBoxFTPServer", " ", 859)>
  <InlineData("txtBoxFTPPort", "-1", 860)>
  <InlineData("txtBoxFTPPort", "0", -1)>
  <InlineData("txtBoxFTPPort", "65535", -1)>
  <InlineData("txtBoxFTPPort", "65536", 860)>
  <InlineData("txtBoxFTPUserName", "", 861)>
  <InlineData("txtBoxFTPPassword", "", 862)>
  <InlineData("TextBoxProxyPort", "-1", 955)>
  <InlineData("TextBoxProxyPort", "65535", -1)>
  <InlineData("TextBoxProxyPort", "65536", 955)>
  Public Sub PriretroSettings(BoxName As String, Value As String, Expected As Integer)
    Dim Settings = Program.Base.Session.PriretroSettings
    ' PageOf takes the page from the tree node's tag without selecting the node, so the page is
    ' checked while it is not shown.
    Assert.Equal(Expected, Check(PageOf(Of frmPrireTroSettings)(Program, "Priretro"), BoxName, Value, Function(b) Settings.Validate(b, Nothing, False)))
  End Sub

  ''' <summary>
  ''' For the fiscal year begin, "" and "01.07." give 854, a day of 0 or 32 gives 855, a month of 0
  ''' or 13 gives 856, and "31.12" passes. Fiscal years 2000 to 2030 pass.
  ''' </summary>
  <Theory>
  <InlineData("txtBoxDatevBeraterNo", "1000", 850)>
  <InlineData("txtBoxDatevBeraterNo", "1001", -1)>
  <InlineData("txtBoxDatevBeraterNo", "99999999", -1)>
  <InlineData("txtBoxDatevBeraterNo", "100000000", 850)>
  <InlineData("txtBoxMandateNo", "0", 846)>
  <InlineData("txtBoxMandateNo", "1", -1)>
  <InlineData("txtBoxMandateNo", "99999999", -1)>
  <InlineData("txtBoxMandateNo", "100000000", 846)>
  <InlineData("txtBoxMandateName", " ", 849)>
  <InlineData("txtBoxFiscalYear", "1999", 853)>
  <InlineData("txtBoxFiscalYear", "2000", -1)>
  <InlineData("txtBoxFiscalYear", "2030", -1)>
  <InlineData("txtBoxFiscalYear", "2031", 853)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "", 854)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "01.07.", 854)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "0.7", 855)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "32.7", 855)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "1.0", 856)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "1.13", 856)>
  <InlineData("txtBoxFiscalYearBeginDayAndMonth", "31.12", -1)>
  <InlineData("txtBoxDatevOPDataCategoryID", "0", 871)>
  <InlineData("txtBoxDatevOPDataCategoryID", "1", -1)>
  <InlineData("txtBoxDatevOPDataCategoryID", "999", -1)>
  <InlineData("txtBoxDatevOPDataCategoryID", "1000", 871)>
  <InlineData("txtBoxDatevOPFormatVersion", "0", 872)>
  <InlineData("txtBoxDatevOPFormatVersion", "1", -1)>
  <InlineData("txtBoxDatevOPFormatVersion", "99", -1)>
  <InlineData("txtBoxDatevOPFormatVersion", "100", 872)>
  Public Sub DatevSettings(BoxName As String, Value As String, Expected As Integer)
    Dim Settings = Program.Base.Session.DatevSettings
    Assert.Equal(Expected, Check(PageOf(Of frmDatevSettings)(Program, "Datev"), BoxName, Value, Function(b) Settings.Validate(b, Nothing, False)))
  End Sub

  ''' <summary>
  ''' No folder named fehlt is created, so it stands for a folder that does not exist. An empty data
  ''' folder passes, while an empty work folder gives 863.
  ''' </summary>
  <Theory>
  <InlineData("txtBoxDatevProgFolder", "fehlt", 851)>
  <InlineData("txtBoxDatevProgFolder", "Leer", 852)>
  <InlineData("txtBoxDatevProgFolder", "Datev", -1)>
  <InlineData("txtBoxDatevDataFolder", "", -1)>
  <InlineData("txtBoxDatevDataFolder", "fehlt", 857)>
  <InlineData("txtBoxWorkFolder", "", 863)>
  <InlineData("txtBoxWorkFolder", "Archiv", 876)>
  <InlineData("txtBoxExportFolder", "fehlt", 864)>
  <InlineData("txtBoxExportFolder", "Leer", -1)>
  Public Sub DatevFolders(BoxName As String, Folder As String, Expected As Integer)
    Dim Settings = Program.Base.Session.DatevSettings
    ' An empty value is kept empty, because Path.Combine with "" would return DataPath itself, an
    ' existing folder.
    Dim Value = If(Folder = "", "", Path.Combine(Program.DataPath, Folder))
    Assert.Equal(Expected, Check(PageOf(Of frmDatevSettings)(Program, "Datev"), BoxName, Value, Function(b) Settings.Validate(b, Nothing, False)))
  End Sub

  ''' <summary>
  ''' The cost center rows bound the length: the 36-character text passes and the 37-character one
  ''' gives 947. Booking keys pass from 0 to 9999.
  ''' </summary>
  <Theory>
  <InlineData("txtBoxCreditorsNoCircleStart", "9999", 847)>
  <InlineData("txtBoxCreditorsNoCircleStart", "10000", -1)>
  <InlineData("txtBoxCreditorNoCircleEnd", "99999", -1)>
  <InlineData("txtBoxCreditorNoCircleEnd", "100000", 847)>
  <InlineData("txtBoxScontoAccountFullVAT19", "0", 874)>
  <InlineData("txtBoxScontoAccountFullVAT19", "1", -1)>
  <InlineData("txtBoxClearanceAccount", "9999", -1)>
  <InlineData("txtBoxClearanceAccount", "10000", 874)>
  <InlineData("txtBoxUnmappablesAccount", "9999", -1)>
  <InlineData("txtBoxUnmappablesAccount", "10000", 874)>
  <InlineData("txtBoxScontoFullVATBookingKey19", "-1", 906)>
  <InlineData("txtBoxScontoFullVATBookingKey19", "0", -1)>
  <InlineData("txtBoxScontoNoVATBookingKey", "9999", -1)>
  <InlineData("txtBoxScontoNoVATBookingKey", "10000", 906)>
  <InlineData("txtBoxScontoCostCenterRedVAT7", "KOST-1234567890-1234567890-123456789", -1)>
  <InlineData("txtBoxScontoCostCenterRedVAT7", "KOST-1234567890-1234567890-1234567890", 947)>
  Public Sub AccountSettings(BoxName As String, Value As String, Expected As Integer)
    Dim Settings = Program.Base.Session.AccountSettings
    Assert.Equal(Expected, Check(PageOf(Of frmAccountSettings)(Program, "Kontierung"), BoxName, Value, Function(b) Settings.Validate(b, Nothing, False)))
  End Sub

  <Theory>
  <InlineData("txtIxnoviaWebServicesTimeOut", "9", 830)>
  <InlineData("txtIxnoviaWebServicesTimeOut", "10", -1)>
  <InlineData("txtIxnoviaWebServicesTimeOut", "600000", -1)>
  <InlineData("txtIxnoviaWebServicesTimeOut", "600001", 830)>
  <InlineData("txtFTPTimeout", "9", 956)>
  <InlineData("txtFTPTimeout", "600000", -1)>
  <InlineData("txtProxyPort", "-1", 831)>
  <InlineData("txtProxyPort", "0", -1)>
  <InlineData("txtProxyPort", "65535", -1)>
  <InlineData("txtProxyPort", "65536", 831)>
  <InlineData("txtProxyPasswort", "kennwort", 833)>
  Public Sub GeneralSettings(BoxName As String, Value As String, Expected As Integer)
    Dim Settings = Program.Base.GeneralSettings
    ' The general settings are not a page of the mandate tree, so a dialog is built on
    ' Base.GeneralSettings. It is never shown, and Using disposes it after the row.
    Using Dialog As New frmGeneralSettings(Settings)
      Assert.Equal(Expected, Check(Dialog, BoxName, Value, Function(b) Settings.Validate(b, Nothing, False)))
    End Using
  End Sub
End Class
