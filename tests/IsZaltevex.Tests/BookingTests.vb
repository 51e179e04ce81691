Imports System.Reflection
Imports System.Text
Imports ixnoviaUniversal

''' <summary>
''' Booking an advice against the DATEV open items from the advice list (J14): the parameters dialog,
''' Krexport for the open items, the booking batch, billing, KrStapV for the import into DATEV.
''' </summary>
Public Class BookingTests

  ''' <summary>
  ''' Starts the program with an advice mandate whose DATEV program folder holds the built stand-ins
  ''' Krexport.exe and KrStapV.exe, whose DATEV data folder (Datenpfad) holds the open items file
  ''' OPOS_1001_56.csv with OpenItems, and whose accounts are set; then reads the advice ZIP from the
  ''' advice list's menu.
  ''' </summary>
  Private Shared Function StartWithImportedAdvice(Version As String, ParamArray OpenItems() As String) As TestProgram
    Dim Program = StartWithAdviceMandate()
    ' The two tool executables are taken from a "Datev" folder beside the test assembly, so
    ' File.Copy throws at start-up if the build did not place them there.
    Dim StandIns = Path.Combine(Path.GetDirectoryName(GetType(BookingTests).Assembly.Location), "Datev")
    Dim Session = Program.Base.Session
    With Session.DatevSettings.DatevSettingsRow
      For Each Tool In {"Krexport.exe", "KrStapV.exe"}
        ' Overwrite is True, so a start in a folder that already holds the tools replaces them
        ' rather than failing.
        File.Copy(Path.Combine(StandIns, Tool), Path.Combine(.DatevProgFolder, Tool), True)
      Next
      ' CreateDirectory returns the folder's info whether or not it already exists, so FullName
      ' gives an absolute data folder in one step.
      .DatevDataFolder = Directory.CreateDirectory(Path.Combine(Program.DataPath, "DatevDaten")).FullName
      .FiscalYear = 2023
      ' The file gets a header line and then one row per OpenItems string, each in the header's
      ' column order; with no OpenItems it holds the header only.
      File.WriteAllLines(Path.Combine(.DatevDataFolder, "OPOS_1001_56.csv"),
                         {"Konto;Betrag;RgNr;RgDatum;Gegenkonto;USt;Buchungstext"}.Concat(OpenItems), Encoding.UTF8)
    End With
    ' The booking test expects these numbers back in the batch rows: 1599 as unmappables, 1590 as
    ' clearance and 3736 as the 19 % sconto account.
    With Session.AccountSettings.AccountSettingsRow
      .ScontoAccountFullVAT19 = 3736
      .ScontoAccountFullVAT16 = 3735
      .ScontoAccountRedVAT7 = 3731
      .ScontoAccountRedVAT5 = 3730
      .ScontoAccountNoVAT = 3700
      .ClearanceAccount = 1590
      .UnmappablesAccount = 1599
    End With
    ' ChooseFile is set before the click because the menu item opens the file dialog during
    ' PerformClick and takes the ZIP path from it.
    TestProgram.ChooseFile(MakeAdviceZip(Path.Combine(Program.DataPath, "Eingang"), Version:=Version))
    AdviceList(Program).ToolStripMenuItemReadSettlementManually.PerformClick()
    ' DoEvents runs the window messages the click left queued before the program is handed back.
    Application.DoEvents()
    Return Program
  End Function

  ''' <summary>Presses the advice list's convert button and answers the parameters dialog with Answer.</summary>
  Private Shared Sub Book(Program As TestProgram, Answer As Action(Of dlgDatevBookerParameters))
    ' The answer is registered before the click because the parameters dialog is shown while
    ' PerformClick runs.
    TestProgram.AnswerDialog(Answer)
    AdviceList(Program).ToolStripButtonConvert.PerformClick()
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' One case uses an export folder name without a space and one with a space, so both path forms
  ''' reach the import step.
  ''' </summary>
  <Theory>
  <InlineData("Export")>
  <InlineData("Datev Export")>
  Public Sub Booking_WithoutMatchingOpenItems_BooksOnTheUnmappablesAccount_AndImportsIntoDatev(ExportFolder As String)
    ' The only open item has invoice number RE-2023-0999, so nothing in the advice matches it and
    ' the payment goes to the unmappables account.
    Using Program = StartWithImportedAdvice("1.3", "70001;-500,00;RE-2023-0999;01.02.2023;3400;19,00;Anderer Lieferant")
      Program.Base.Session.DatevSettings.DatevSettingsRow.ExportFolder = Directory.CreateDirectory(Path.Combine(Program.DataPath, ExportFolder)).FullName
      Dim Proposal = ""
      Dim OpenAfter904 = False
      ' One OK is queued per expected message, in order; the trailing numbers are the message IDs
      ' each answer is meant for.
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)   ' 904
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)   ' 907
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)   ' 917
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)   ' 887 (no viewer for the log)
      Dim Started = Now
      ' The answer records the proposed batch name and sets the payment date. It then clears the
      ' name and presses OK, which must show 904 and leave the dialog open. OpenAfter904 captures
      ' that before the proposal is restored and OK is pressed again.
      Book(Program, Sub(d)
                      Proposal = d.TextBoxDatevBatchName.Text
                      d.TextBoxPaymentDate.Text = "20.02.2023"
                      d.TextBoxDatevBatchName.Text = ""
                      d.OK_Button.PerformClick()
                      OpenAfter904 = d.Visible
                      d.TextBoxDatevBatchName.Text = Proposal
                      d.OK_Button.PerformClick()
                    End Sub)

      Assert.Equal("ISprt #5, 01.02.23-10.02.23", Proposal)
      Assert.True(OpenAfter904)
      ' Only IDs of 900 and above are compared, so 887 from the log viewer, answered above, does
      ' not take part.
      Assert.Equal({904, 907, 917}, Program.ShownIDs.Where(Function(id) id >= 900).ToArray)
      ' The open-items result file in the work folder shows the export of open items ran before
      ' the booking.
      Assert.True(File.Exists(Path.Combine(Program.DataPath, "Arbeit", "1001_56_OPExport.csv")))
      ' The archive path is year and month of the payment date 20.02.2023, giving Archiv\2023\2.
      Dim Archive = Path.Combine(Program.DataPath, "Archiv", "2023", "2")
      Dim Batch = File.ReadAllLines(Path.Combine(Program.DataPath, ExportFolder, "EXTF_1001_56_RA_05000012345.csv"), Encoding.GetEncoding(1252))
      ' The export copy and the archived copy must match line for line.
      Assert.Equal(Batch, File.ReadAllLines(Path.Combine(Archive, "EXTF_1001_56_RA_05000012345.csv"), Encoding.GetEncoding(1252)))
      Assert.StartsWith("""EXTF"";", Batch(0))
      Assert.Contains("ISprt #5, 01.02.23-10.02.23", Batch(0))
      Assert.Equal(6, Batch.Length)
      ' The two booking rows sum to 116,62 + 2,38 = 119,00, with 2,38 being 2 % of 119,00. The net
      ' payment goes from 1599 to clearance account 1590 and the sconto to 19 % account 3736.
      Assert.StartsWith("116,62;""S"";"""";;;"""";1599;1590;", Batch(2))
      Assert.StartsWith("2,38;""S"";"""";;;"""";1599;3736;", Batch(3))
      Assert.True(File.Exists(Path.Combine(Archive, "1001_56_RA_05000012345_KRSVPROT.HTM")))
      ' The protocol must be gone from the export folder, so it was moved into the archive under
      ' the batch's name rather than copied.
      Assert.False(File.Exists(Path.Combine(Program.DataPath, ExportFolder, "KRSVPROT.HTM")))
      Assert.Contains("Die Buchungsdatei wurde erfolgreich an Datev-Rewe übergeben.",
                      File.ReadAllText(Path.Combine(Archive, "LOG_1001_56_RA_05000012345.txt"), Encoding.GetEncoding(1252)))

      Dim Advice = Program.Base.Session.DataSet.tabSettlementReports.Single
      Assert.Equal(#2/20/2023#, Advice.PaymentDate)
      Assert.Equal(Proposal, Advice.DatevBatchName)
      ' Started is read before Book, so the batch date must fall inside the booking call; the
      ' import date may not precede the batch date.
      Assert.InRange(Advice.DatevBatchDate, Started, Now)
      Assert.InRange(Advice.DatevImportedDate, Advice.DatevBatchDate, Now)
      Assert.False(Advice.MappedComplete)
      Assert.Equal(TotalStatus.Working, CType(Advice.TotalStatus, TotalStatus))
      Assert.Equal("LOG_1001_56_RA_05000012345.txt", Advice.LogFileName)
      ' After a successful import no header rows remain, while the failed billing case below
      ' expects two.
      Assert.Empty(Program.Base.Session.DataSet.tabSettlementReportHeaders)
      ' The saved data file must name the batch file, showing the advice was saved after booking.
      Assert.Contains("EXTF_1001_56_RA_05000012345.csv", File.ReadAllText(Path.Combine(Program.DataPath, "25.XML")))
    End Using
  End Sub

  <Theory>
  <InlineData("1.3")>
  <InlineData("1.5")>
  Public Sub Booking_WithPayableRows_StopsAtBilling_AndRemovesTheBatch(Version As String)
    ' Two open items of 119,00 and 59,50 on creditor 70001 match the advice, so four bookings are
    ' billable. Billing then fails, and the batch is taken back.
    Using Program = StartWithImportedAdvice(Version, "70001;-119,00;RE-2023-0815;01.02.2023;3400;19,00;Muster Lieferant",
                                            "70001;-59,50;RE-2023-0816;03.02.2023;3400;19,00;Muster Lieferant")
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)   ' 887 (no viewer for the log)
      Book(Program, Sub(d)
                      d.TextBoxPaymentDate.Text = "20.02.2023"
                      d.OK_Button.PerformClick()
                    End Sub)

      Assert.Empty(Directory.GetFiles(Path.Combine(Program.DataPath, "Export")))
      Assert.False(File.Exists(Path.Combine(Program.DataPath, "Archiv", "2023", "2", "EXTF_1001_56_RA_05000012345.csv")))
      Dim Log = File.ReadAllText(Path.Combine(Program.DataPath, "Arbeit", "LOG_1001_56.txt"), Encoding.GetEncoding(1252))
      Assert.Contains("Buchungen abrechenbar:       4", Log)
      Assert.Contains("Fehler bei der Übermittlung der Abrechnungsinformationen.", Log)
      Dim Advice = Program.Base.Session.DataSet.tabSettlementReports.Single
      ' File name and batch name of the advice are emptied again, and both header rows are kept.
      Assert.Equal("", Advice.DatevFileName)
      Assert.Equal("", Advice.DatevBatchName)
      Assert.Equal(2, Program.Base.Session.DataSet.tabSettlementReportHeaders.Count)
    End Using
  End Sub

  ''' <summary>
  ''' Krexport's result file: a row with another field count than 15 ends the read; rows outside the
  ''' creditor range or without invoice number are left out.
  ''' </summary>
  <Fact>
  Public Sub OpenItemsFile_RejectsWrongFieldCount_AndSkipsAccountsOutOfRange()
    Using Program = StartWithAdviceMandate()
      Dim Session = Program.Base.Session
      Dim OpFile = Path.Combine(Session.DatevSettings.WorkFolder, "1001_56_OPExport.csv")
      ' ReadDatevOpFile is non-public, so it is invoked by reflection; Invoke wraps any exception
      ' in TargetInvocationException, which the second half unwraps.
      Dim Read = Function() GetType(DatevCommunicator).GetMethod("ReadDatevOpFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Session.DatevCommunicator, {OpFile})
      Dim Header = """Konto"";""Betrag"";""RgNr"";""RgDatum"";""WKZ"";""EingBetrag"";""Kurs"";""Gegenkonto"";""KZ"";""Text"";""USt"";""Stapel"";""BSNr"";""GU"";""OPNr"""
      ' Every row has 15 fields, yet only the first is kept. Accounts 1600 and 100000 fall outside
      ' the creditor range, and the last row has an empty invoice number. The seven-digit date
      ' 1022023 still reads as 1 February 2023.
      File.WriteAllLines(OpFile, {Header,
        "70001;-119,00;""RE-2023-0815"";1022023;""EUR"";;;3400;"""";""Muster"";19,00;""1"";1;"""";""1""",
        "1600;-10,00;""RE-1"";01022023;""EUR"";;;3400;"""";""Bank"";;""1"";2;"""";""2""",
        "100000;-10,00;""RE-2"";01022023;""EUR"";;;3400;"""";""Zu lang"";;""1"";3;"""";""3""",
        "70002;-20,00;"""";01022023;""EUR"";;;3400;"""";""Ohne RgNr"";;""1"";4;"""";""4"""}, Encoding.GetEncoding(1252))
      ' Read returns the number of open items kept.
      Assert.Equal(1, Read())
      Dim Item = Session.DataSet.tabDatevOP.Single
      Assert.Equal("RE-2023-0815", Item.RGNr)
      Assert.Equal(#2/1/2023#, Item.RgDatum)
      Assert.Equal(-119D, Item.Betrag)

      ' This row ends one field short at 14 fields, so the read stops with DatevOPCallException
      ' and logs an error.
      File.WriteAllLines(OpFile, {Header, "70001;-119,00;""RE-2023-0815"";01022023;""EUR"";;;3400;"""";""Muster"";19,00;""1"";1;"""""}, Encoding.GetEncoding(1252))
      Dim Thrown = Assert.Throws(Of TargetInvocationException)(Sub() Read())
      Assert.IsType(Of DatevCommunicator.DatevOPCallException)(Thrown.InnerException)
      Assert.True(Session.Log.HasErrors)
    End Using
  End Sub

  ''' <summary>
  ''' KrStapV's protocol: after the "Verarbeitungsstatus" header, the line after each booking file's
  ''' name must say "wurde verarbeitet"; a file missing from the protocol is an error of its own.
  ''' </summary>
  <Fact>
  Public Sub DatevProtocolCheck_WantsEachFileProcessed()
    Using Program = StartWithAdviceMandate()
      Dim Communicator = Program.Base.Session.DatevCommunicator
      Dim Protocol = Path.Combine(Program.DataPath, "Export", "KRSVPROT.HTM")
      Dim Files = New List(Of String) From {Path.Combine(Program.DataPath, "Archiv", "EXTF_1001_56_RA_05000012345.csv")}
      Dim Check = Function(NameLine As String, StatusLine As String)
                    ' Check writes a minimal protocol with the Verarbeitungsstatus header row,
                    ' then the given name and status lines, and validates it against Files.
                    File.WriteAllLines(Protocol, {"<html><body><table>", "<tr><th>Datei</th><th>Verarbeitungsstatus</th></tr>"}.Concat({NameLine, StatusLine, "</table></body></html>"}), Encoding.GetEncoding(1252))
                    Return Communicator.ValidateAutoExportProtocol(Files, Protocol)
                  End Function

      ' True even though the extension's case and the status word's case differ from Files and
      ' from the expected text.
      Assert.True(Check("<tr><td>EXTF_1001_56_RA_05000012345.CSV</td>", "<td>Wurde verarbeitet</td></tr>"))
      ' A status other than processed gives False rather than an exception.
      Assert.False(Check("<tr><td>EXTF_1001_56_RA_05000012345.csv</td>", "<td>nicht verarbeitet: Zeile 1 beginnt nicht mit EXTF</td></tr>"))
      ' A protocol naming only another file leaves the entry in Files unlisted, which throws.
      Assert.Throws(Of DatevCommunicator.AutoExportToDatevException)(Sub() Check("<tr><td>EXTF_1001_56_RA_05000099999.csv</td>", "<td>wurde verarbeitet</td></tr>"))
    End Using
  End Sub
End Class
