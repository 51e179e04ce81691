Imports System.IO.Compression
Imports System.Text
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' Test data: Priretro advice ZIPs (RA*.ZIP with an .ASC file of version 1.3 and an ABR*.PDF laid
''' out as the program reads it) and a mandate whose settings let the program read them.
''' The advice is the worked example of the file formats: two invoices of 119,00 and 59,50 at 19 %
''' (RE-2023-0815 dated on DateFrom, RE-2023-0816 two days later; supplier 4711), discount 2,38 + 1,19
''' = 3,57, Zahlbetrag 174,93.
''' </summary>
Friend Module AdviceFiles

  Friend Const MEMBERNO As Integer = 12345

  Friend Enum AdviceVariant
    Valid
    ''' <summary>The PDF's discount at 19 % is 3,50 instead of 3,57.</summary>
    ControlSumDiffers
    ''' <summary>The PDF has no "Zahlbetrag" line.</summary>
    WithoutZahlbetrag
  End Enum

  ''' <summary>
  ''' Writes RA_&lt;decade 2 digits&gt;&lt;member number 9 digits&gt;.ZIP (e.g. RA_05000012345.ZIP, the member
  ''' number in characters 6-14) into Folder and returns its full name. Dekade, dates and Belegdatum
  ''' of the PDF: Decade, SettlementDate - 14 days to SettlementDate - 5 days, SettlementDate.
  ''' SecondInvoiceVat: fields 9 to 12 of RE-2023-0816 (net and VAT at the reduced rate, net and VAT at
  ''' the full rate).
  ''' </summary>
  Friend Function MakeAdviceZip(Folder As String,
                                Optional MemberNo As Integer = MEMBERNO,
                                Optional Decade As Integer = 5,
                                Optional [Variant] As AdviceVariant = AdviceVariant.Valid,
                                Optional SettlementDate As Date = #2/15/2023#,
                                Optional Version As String = "1.3",
                                Optional SecondInvoiceVat As String = "+000000000;+000000000;+000005000;+000000950") As String
    Directory.CreateDirectory(Folder)
    Dim Body = "RA_" & Decade.ToString("00") & MemberNo.ToString("000000000")
    Dim ZipName = Path.Combine(Folder, Body & ".ZIP")
    Dim DateFrom = SettlementDate.AddDays(-14)
    Dim DateTo = SettlementDate.AddDays(-5)
    If File.Exists(ZipName) Then File.Delete(ZipName)
    Using Zip = ZipFile.Open(ZipName, ZipArchiveMode.Create)
      Using Writer As New StreamWriter(Zip.CreateEntry(Body & ".ASC").Open(), Encoding.GetEncoding(1252))
        Writer.Write(AscText(MemberNo, DateFrom, DateTo, SettlementDate, Version, SecondInvoiceVat))
      End Using
      Dim Pdf = AdvicePdf(MemberNo, Decade, DateFrom, DateTo, SettlementDate, [Variant])
      Using Stream = Zip.CreateEntry("ABR_" & MemberNo.ToString("000000000") & "_" & SettlementDate.Year & "_" & Decade.ToString("00") & ".pdf").Open()
        Stream.Write(Pdf, 0, Pdf.Length)
      End Using
    End Using
    Return ZipName
  End Function

  Private Function AscText(MemberNo As Integer, DateFrom As Date, DateTo As Date, SettlementDate As Date, Version As String, SecondInvoiceVat As String) As String
    Dim Booked = DateTo.ToString("yyyyMMdd")
    Return String.Join(vbCrLf,
      "D;" & SettlementDate.ToString("yyyyMMdd") & ";RA;" & MemberNo & ";17;" & Version,
      "K;+4012345000009;+0000004711;Muster Lieferant GmbH;RE-2023-0815;+000000001;" & DateFrom.ToString("yyyyMMdd") &
        ";EUR;+000000000;+000000000;+000000000;+000010000;+000001900;+000000000;+000000000;+000011900;+000011900;+000000238;" & Booked,
      "K;+4012345000009;+0000004711;Muster Lieferant GmbH;RE-2023-0816;+000000002;" & DateFrom.AddDays(2).ToString("yyyyMMdd") &
        ";EUR;+000000000;" & SecondInvoiceVat & ";+000000000;+000000000;+000005950;+000005950;+000000119;" & Booked) & vbCrLf
  End Function

  ''' <summary>One A4 page, Helvetica 10 pt; each text at (x, baseline from the top) as in the format description.</summary>
  Private Function AdvicePdf(MemberNo As Integer, Decade As Integer, DateFrom As Date, DateTo As Date, SettlementDate As Date,
                             [Variant] As AdviceVariant) As Byte()
    Dim Texts As New List(Of (X As Double, Y As Double, Text As String)) From {
      (50, 60, "Priretro Abrechnung"),
      (50, 100, "Mitglieds-Nr."), (300, 100, "Dekade"), (360, 100, "von"), (430, 100, "bis"), (500, 100, "Belegdatum"),
      (50, 118, CStr(MemberNo)), (300, 118, CStr(Decade)), (360, 118, DateFrom.ToString("dd.MM.yyyy")),
      (430, 118, DateTo.ToString("dd.MM.yyyy")), (500, 118, SettlementDate.ToString("dd.MM.yyyy")),
      (50, 136, "Straße Hauptweg 1, 12345 Musterstadt"),
      (50, 280, "Zahlungsziel"), (250, 280, "Ziel 1"), (400, 280, "Ziel 2"),
      (50, 298, "Skonto (St. 19%)"), (250, 298, If([Variant] = AdviceVariant.ControlSumDiffers, "3,50", "3,57")), (400, 298, "0,00"),
      (50, 316, "Skonto gesamt"), (250, 316, "3,57")}
    If [Variant] <> AdviceVariant.WithoutZahlbetrag Then
      Texts.Add((50, 350, "Zahlbetrag EUR"))
      Texts.Add((250, 350, "174,93"))
    End If
    Dim Builder As New PdfDocumentBuilder
    Dim Font = Builder.AddStandard14Font(Standard14Font.Helvetica)
    Dim Page = Builder.AddPage(PageSize.A4)
    For Each Item In Texts
      Page.AddText(Item.Text, 10, New PdfPoint(Item.X, 842 - Item.Y), Font)
    Next
    Return Builder.Build()
  End Function

  ''' <summary>
  ''' Sets the open mandate of a started program so that Session.Validate(Import) passes and the
  ''' advices of MemberNo can be read: Priretro member number, FTP user and password, archive folder;
  ''' DATEV mandate number, OP data category, program folder with a Krexport.exe (an empty file unless
  ''' one is there already), work and export folders. The folders are made under the program's data
  ''' folder: Datev, Arbeit, Export, Archiv.
  ''' </summary>
  Friend Sub SetUpMandate(Program As TestProgram, Optional MemberNo As Integer = MEMBERNO)
    Dim Folder = Function(Name As String) Directory.CreateDirectory(Path.Combine(Program.DataPath, Name)).FullName
    Dim Session = Program.Base.Session
    With Session.PriretroSettings.PriretroSettingsRow
      .PriretroCustomerNo = MemberNo
      .FTPUserName = "priretro"
      .FTPPassword = "geheim"
      .ArchiveRootFolder = Folder("Archiv")
    End With
    With Session.DatevSettings.DatevSettingsRow
      .MandateNo = 56
      .DatevOPDataCategoryID = 1
      .DatevProgFolder = Folder("Datev")
      If Not File.Exists(Path.Combine(.DatevProgFolder, "Krexport.exe")) Then File.WriteAllText(Path.Combine(.DatevProgFolder, "Krexport.exe"), "")
      .WorkFolder = Folder("Arbeit")
      .ExportFolder = Folder("Export")
    End With
  End Sub

  ''' <summary>Starts the program on a data folder whose base database lists mandate 25 "Muster (4711)".</summary>
  Friend Function StartWithListedMandate() As TestProgram
    Dim Program As New TestProgram
    Program.Start()
    Dim Row = Program.Base.DataSet.tabMandateList.NewtabMandateListRow
    Row.MandateID = 25
    Row.MandateName = "Muster"
    Row.MandateNo = 4711
    Program.Base.DataSet.tabMandateList.AddtabMandateListRow(Row)
    Program.Close()
    Program.Start()
    Return Program
  End Function

  ''' <summary>
  ''' Starts the program on a data folder whose base database lists mandate 25, opens it, sets it up
  ''' with SetUpMandate and shows its advice list. The messages of the start are cleared from
  ''' Messenger.ShownMessages.
  ''' </summary>
  Friend Function StartWithAdviceMandate() As TestProgram
    Dim Program = StartWithListedMandate()
    Program.MainWindow.OpenMandate(25)
    SetUpMandate(Program)
    ixnoviaUniversal.Messenger.ShownMessages.Clear()
    Return Program
  End Function

  ''' <summary>The advice list page of the open mandate.</summary>
  Friend Function AdviceList(Program As TestProgram) As frmSettlementReports
    Return Program.MainWindow.SplitContainer1.Panel2.Controls.OfType(Of frmSettlementReports).Single
  End Function
End Module
