''' <summary>
''' Reading advice files: manual import from the advice list (J13), the reader's reject paths and
''' showing an advice's PDF (J18).
''' </summary>
Public Class AdviceImportTests

  ''' <summary>Functions ▸ "Zaltevex manuell einlesen", the file dialog answered with ZipFile.</summary>
  Private Shared Sub ImportManually(Program As TestProgram, ZipFile As String)
    TestProgram.ChooseFile(ZipFile)
    AdviceList(Program).ToolStripMenuItemReadSettlementManually.PerformClick()
    Application.DoEvents()
  End Sub

  Private Shared Function WorkFile(Program As TestProgram, Name As String) As String
    Return Path.Combine(Program.Base.Session.DatevSettings.WorkFolder, Name)
  End Function

  <Fact>
  Public Sub ManualImport_AddsTheAdvice_ArchivesTheZip_AndSavesIt()
    Using Program = StartWithAdviceMandate()
      Dim Zip = MakeAdviceZip(Path.Combine(Program.DataPath, "Eingang"))

      ImportManually(Program, Zip)

      Assert.Empty(Program.ShownIDs)
      Assert.False(File.Exists(Zip))
      Dim Archived = Path.Combine(Program.DataPath, "Archiv", "2023", "2", "RA_05000012345.ZIP")
      Assert.True(File.Exists(Archived))
      Assert.Contains("RA_05000012345.ZIP", File.ReadAllText(Path.Combine(Program.DataPath, "25.XML")))

      Program.Close()
      Program.Start()
      Program.MainWindow.OpenMandate(25)
      Dim Data = Program.Base.Session.DataSet
      Dim Advice = Data.tabSettlementReports.Single
      Assert.Equal({"5", "01.02.2023", "10.02.2023", "15.02.2023", "174,93", "Manuell"},
                   {CStr(Advice.Decade), Advice.DateFrom.ToString("dd.MM.yyyy"), Advice.DateTo.ToString("dd.MM.yyyy"),
                    Advice.SettlementDate.ToString("dd.MM.yyyy"), Advice.TotalPaymentAmount.ToString("0.00"), Advice.ImportSource})
      Assert.Equal({3.57D, 3.57D, 0D, 0D, 0D, 0D},
                   {Advice.ScontoTotalAmount, Advice.ScontoAmountFullVAT19, Advice.ScontoAmountFullVAT16,
                    Advice.ScontoAmountRedVAT7, Advice.ScontoAmountRedVAT5, Advice.ScontoAmountNoVAT})
      Assert.Equal(17, Advice.SettlementFileNo)
      Assert.Equal(Path.GetDirectoryName(Archived), Advice.ArchiveFolder.Replace("\", "/"))
      Assert.Equal("RA_05000012345.ZIP", Advice.ZIPFileName)
      Assert.Equal({"RE-2023-0815", "RE-2023-0816"}, Data.tabSettlementReportHeaders.Select(Function(h) h.RechnungsNummerLieferant).ToArray)
    End Using
  End Sub

  ''' <summary>
  ''' The reader compares the file's sums with the PDF's and needs one "Zahlbetrag" in the PDF. A
  ''' refused ZIP adds nothing, stays where it was, and the log (written to the work folder) says why.
  ''' Mono cannot hand the log to a viewer here, so 887 follows (see ShowPDF).
  ''' </summary>
  <Theory>
  <InlineData(AdviceVariant.ControlSumDiffers, "Der Skonto-Betrag volle USt. (19%) aus der Datei (3,57) stimmt nicht mit dem Skonto-Betrag volle USt. (19%) aus dem Abrechnungs-PDF (3,50) überein.")>
  <InlineData(AdviceVariant.WithoutZahlbetrag, "Unerwarteter Fehler beim Auslesen der Informationen aus dem Abrechnungs-PDF.")>
  Public Sub ManualImport_RefusesAnAdviceWhosePDFDoesNotAgree(Refused As Integer, LogText As String)
    Using Program = StartWithAdviceMandate()
      Dim Zip = MakeAdviceZip(Path.Combine(Program.DataPath, "Eingang"), [Variant]:=Refused)

      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ImportManually(Program, Zip)

      Assert.Equal({909, 887}, Program.ShownIDs.ToArray)
      Assert.Empty(Program.Base.Session.DataSet.tabSettlementReports)
      Assert.Empty(Program.Base.Session.DataSet.tabSettlementReportHeaders)
      Assert.True(File.Exists(Zip))
      Dim Log = File.ReadAllText(WorkFile(Program, "LOG_1001_56.txt"), Text.Encoding.GetEncoding(1252))
      Assert.Contains(LogText, Log)
    End Using
  End Sub

  ''' <summary>
  ''' The discount of an invoice goes to the rate that its VAT amount fits. RE-2023-0816 with 20,00 at 7 %
  ''' beside 50,00 at 19 %: its 1,19 stays at 19 %, the advice is read, and the log lists both rates. With
  ''' 50,00 and a VAT amount that fits no rate (5,00), the log says that the discount could not be
  ''' assigned, and the file's sums then differ from the PDF's.
  ''' </summary>
  <Theory>
  <InlineData("+000002000;+000000140;+000005000;+000000950", 1, "Netto-Betrag Regel-Umsatzsteuer (19%):    50,00")>
  <InlineData("+000000000;+000000000;+000005000;+000000500", 0, "Der Skontobetrag konnte nicht zugeordnet werden. Rechnung-Nr:2")>
  Public Sub ManualImport_AssignsTheDiscountToTheRateItsVATAmountFits(SecondInvoiceVat As String, Advices As Integer, LogText As String)
    Using Program = StartWithAdviceMandate()
      Dim Zip = MakeAdviceZip(Path.Combine(Program.DataPath, "Eingang"), SecondInvoiceVat:=SecondInvoiceVat)

      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ImportManually(Program, Zip)

      Assert.Equal(Advices, Program.Base.Session.DataSet.tabSettlementReports.Count)
      Dim Log = File.ReadAllText(WorkFile(Program, "LOG_1001_56.txt"), Text.Encoding.GetEncoding(1252))
      Assert.Contains(LogText, Log)
    End Using
  End Sub

  ''' <summary>
  ''' Functions ▸ "Zaltevex anzeigen (PDF)" unpacks the archived ZIP into the work folder, keeps the
  ''' PDF and hands it to Process.Start. Mono 6.8 starts no document opener (its ShellExecute
  ''' emulation only runs the file itself and refuses a file without execute permission with
  ''' "Access denied"), so the program shows 893 with that error.
  ''' </summary>
  <Fact>
  Public Sub ShowPDF_UnpacksTheAdvicesPDF_AndHandsItToTheSystem()
    Using Program = StartWithAdviceMandate()
      ImportManually(Program, MakeAdviceZip(Path.Combine(Program.DataPath, "Eingang")))
      Dim Page = AdviceList(Program)
      Page.DataGridviewSettlementReports.CurrentCell = Page.DataGridviewSettlementReports.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)

      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Page.ShowPDFToolStripMenuItem.PerformClick()

      Assert.Equal({"ABR_000012345_2023_05.pdf"}, Directory.GetFiles(Program.Base.Session.DatevSettings.WorkFolder).Select(Function(f) Path.GetFileName(f)).ToArray)
      Assert.Equal(893, Program.ShownIDs.Last)
      Assert.Contains("Access denied", ixnoviaUniversal.Messenger.ShownMessages.Last)
    End Using
  End Sub
End Class
