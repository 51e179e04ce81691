Imports System.Drawing
Imports System.Reflection
Imports ixnoviaUniversal

''' <summary>
''' The advice list's other functions on advices read in through its menu: processing information
''' (J15), filters (J16), columns (J17), log (J19), archive folder (J20), delete (J21), set
''' completed (J22), billing log (J23), control-sum check (J24) and the grid's status images and
''' empty state (J25). Under Mono here Process.Start of a document fails with "Access denied", so
''' the log views end in the code's own error messages.
''' </summary>
Public Class AdviceListTests

  ''' <summary>
  ''' Starts with the advice mandate and reads in, in one file choice, RA_05 (15.02.2023) and, with
  ''' Two, RA_33 (15.11.2022).
  ''' </summary>
  Private Shared Function StartWithAdvices(Optional Two As Boolean = False) As TestProgram
    Dim Program = StartWithAdviceMandate()
    Dim Inbox = Path.Combine(Program.DataPath, "Eingang")
    Dim Chosen = """" & MakeAdviceZip(Inbox) & """"
    If Two Then Chosen &= " """ & MakeAdviceZip(Inbox, Decade:=33, SettlementDate:=#11/15/2022#) & """"
    ReadIn(Program, Chosen)
    Messenger.ShownMessages.Clear()
    Return Program
  End Function

  Private Shared Sub ReadIn(Program As TestProgram, Chosen As String)
    TestProgram.ChooseFile(Chosen)
    AdviceList(Program).ToolStripMenuItemReadSettlementManually.PerformClick()
    Application.DoEvents()
  End Sub

  Private Shared Function Advice(Program As TestProgram, Decade As Integer) As dtsIsZaltevexSession.tabSettlementReportsRow
    Return Program.Base.Session.DataSet.tabSettlementReports.Single(Function(r) r.Decade = Decade)
  End Function

  Private Shared Function GridRow(Program As TestProgram, Decade As Integer) As DataGridViewRow
    Return AdviceList(Program).DataGridviewSettlementReports.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("Decade").Value) = Decade)
  End Function

  ''' <summary>Makes the advice's row the grid's current row, as a click on it does.</summary>
  Private Shared Sub SelectAdvice(Program As TestProgram, Decade As Integer)
    AdviceList(Program).DataGridviewSettlementReports.CurrentCell = GridRow(Program, Decade).Cells("SettlementDate")
  End Sub

  ''' <summary>Decades of the rows the grid shows.</summary>
  Private Shared Function ListedDecades(Program As TestProgram) As Integer()
    Return AdviceList(Program).DataGridviewSettlementReports.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("Decade").Value)).OrderBy(Function(d) d).ToArray
  End Function

  ''' <summary>
  ''' Clicks an item of the grid's context menu. Mono raises ItemClicked only from the mouse, not
  ''' from PerformClick, so the menu's OnItemClicked is called as the mouse click does.
  ''' </summary>
  Private Shared Sub ClickContextMenu(Program As TestProgram, Text As String)
    Dim Menu = AdviceList(Program).DataGridviewSettlementReports.ContextMenuStrip
    Dim Item = Menu.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = Text)
    GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Menu, {New ToolStripItemClickedEventArgs(Item)})
  End Sub

  ''' <summary>Double-clicks the current row's first visible cell, as the mouse does.</summary>
  Private Shared Sub DoubleClickCurrentRow(Program As TestProgram)
    Dim Grid = AdviceList(Program).DataGridviewSettlementReports
    Dim Args As New DataGridViewCellMouseEventArgs(Grid.CurrentCell.ColumnIndex, Grid.CurrentCell.RowIndex, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
    GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {Args})
  End Sub

  ''' <summary>
  ''' Leaves the advice as a booking (J14) does: batch date, name, DATEV file and log names on the
  ''' row, the DATEV file's copy and the log in the archive folder.
  ''' </summary>
  Private Shared Sub MarkBooked(Program As TestProgram, Decade As Integer, BatchDate As Date)
    Dim Row = Advice(Program, Decade)
    Dim Body = Path.GetFileNameWithoutExtension(Row.ZIPFileName)
    Row.DatevBatchDate = BatchDate
    Row.DatevBatchName = "ISprt #" & Decade
    Row.DatevFileName = "EXTF_1001_56_" & Body & ".csv"
    Row.LogFileName = "LOG_1001_56_" & Body & ".txt"
    Row.AcceptChanges()
    File.WriteAllText(Row.ArchiveFolder & "\" & Row.DatevFileName, "EXTF")
    File.WriteAllText(Row.ArchiveFolder & "\" & Row.LogFileName, "Protokoll")
  End Sub

  Private Shared Function SavedMandate(Program As TestProgram) As String
    Return File.ReadAllText(Path.Combine(Program.DataPath, "25.XML"))
  End Function

  '''
  ''' Which status image (gelb, grün, rot) the grid draws for the advice: the one nearest in centre
  ''' colour, as the image list keeps its images in 8-bit colour.
  '''
  Private Shared Function StatusImage(Program As TestProgram, Decade As Integer) As String
    Dim Drawn = CType(GridRow(Program, Decade).Cells("TotalStatusImage").FormattedValue, Bitmap).GetPixel(14, 14)
    Dim Images = {("gelb", Global.IsZaltevex.My.Resources.Resources.gelb), ("grün", Global.IsZaltevex.My.Resources.Resources.grün), ("rot", Global.IsZaltevex.My.Resources.Resources.rot)}
    Return Images.OrderBy(Function(i)
                            Dim c = i.Item2.GetPixel(8, 8)
                            Return Math.Abs(CInt(c.R) - Drawn.R) + Math.Abs(CInt(c.G) - Drawn.G) + Math.Abs(CInt(c.B) - Drawn.B)
                          End Function).First.Item1
  End Function

  <Fact>
  Public Sub ProcessingInfo_RefusesAnImportDateBeforeTheBatch_AndAcceptsAValidOne()
    Using Program = StartWithAdvices()
      MarkBooked(Program, 5, #2/20/2023#)
      SelectAdvice(Program, 5)
      Dim StayedOpen As Boolean
      TestProgram.AnswerDialog(Of dlgSettlementReportUserAddedInfos)(
        Sub(d)
          d.TextBoxDatevImportedDate.Text = "19.02.2023"
          d.OK_Button.PerformClick()
          StayedOpen = d.DialogResult = DialogResult.None
          d.TextBoxDatevImportedDate.Text = "21.02.2023"
          d.CheckBoxMappedComplete.Checked = True
          d.OK_Button.PerformClick()
        End Sub)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      AdviceList(Program).ToolStripButtonSettlementReportUserAddedInfos.PerformClick()

      Assert.True(StayedOpen)
      Assert.Equal({899}, Program.ShownIDs.ToArray)
      Dim Row = Advice(Program, 5)
      Assert.Equal(#2/21/2023#, Row.DatevImportedDate)
      Assert.True(Row.MappedComplete)
      Assert.Equal(TotalStatus.Complete, CType(Row.TotalStatus, TotalStatus))
      Assert.Equal("21.02.2023", GridRow(Program, 5).Cells("DatevImportedDate").FormattedValue)
      Assert.Contains("<DatevImportedDate>2023-02-21", SavedMandate(Program))
    End Using
  End Sub

  <Fact>
  Public Sub ProcessingInfo_ValidationBranches()
    Using Program = StartWithAdvices()
      SelectAdvice(Program, 5)
      ' No batch yet: import date and "mapped complete" are locked; a payment date before the
      ' settlement date gives 903 and the dialog stays open.
      Dim Locked As Boolean
      TestProgram.AnswerDialog(Of dlgSettlementReportUserAddedInfos)(
        Sub(d)
          Locked = Not d.TextBoxDatevImportedDate.Enabled AndAlso Not d.CheckBoxMappedComplete.Enabled
          d.TextBoxPaymentDate.Text = "14.02.2023"
          d.OK_Button.PerformClick()
          d.Cancel_Button.PerformClick()
        End Sub)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ClickContextMenu(Program, "Verarbeitungsinformationen ergänzen")
      Assert.True(Locked)
      Assert.Equal(903, Program.ShownIDs.Last)
      Assert.Equal(Nothing, Advice(Program, 5).PaymentDate)
      ' The rule behind the locked field: an import date without a batch gives 950.
      Assert.Equal(950, Program.Base.Session.SettlementReports.ValidateUserAddedInfos(Advice(Program, 5), "", "21.02.2023", False).MessageID)

      ' With a batch: "mapped complete" without an import date gives 900.
      MarkBooked(Program, 5, #2/20/2023#)
      TestProgram.AnswerDialog(Of dlgSettlementReportUserAddedInfos)(
        Sub(d)
          d.CheckBoxMappedComplete.Checked = True
          d.OK_Button.PerformClick()
          d.Cancel_Button.PerformClick()
        End Sub)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      DoubleClickCurrentRow(Program)
      Assert.Equal(900, Program.ShownIDs.Last)
      Assert.False(Advice(Program, 5).MappedComplete)

      ' No advice chosen (the filter "Fertig" lists none) gives 897.
      AdviceList(Program).ToolStripComboBoxTotalStatus.ComboBox.SelectedItem = "Fertig"
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      AdviceList(Program).ToolStripButtonSettlementReportUserAddedInfos.PerformClick()
      Assert.Equal(897, Program.ShownIDs.Last)
    End Using
  End Sub

  <Fact>
  Public Sub ProcessingInfo_WithoutImportDateOrMappedComplete_KeepsTheStatus()
    Using Program = StartWithAdvices()
      SelectAdvice(Program, 5)
      TestProgram.AnswerDialog(Of dlgSettlementReportUserAddedInfos)(
        Sub(d)
          d.TextBoxPaymentDate.Text = "20.02.2023"
          d.OK_Button.PerformClick()
        End Sub)
      AdviceList(Program).ToolStripButtonSettlementReportUserAddedInfos.PerformClick()
      Assert.Equal(#2/20/2023#, Advice(Program, 5).PaymentDate)
      Assert.Equal(TotalStatus.Working, CType(Advice(Program, 5).TotalStatus, TotalStatus))
      AdviceList(Program).ToolStripButtonResetFilter.PerformClick()
      Assert.Equal({5}, ListedDecades(Program))
    End Using
  End Sub

  <Fact>
  Public Sub Filters_NarrowTheList_AndReset()
    Using Program = StartWithAdvices(Two:=True)
      ' After a visit to another page the list still filters.
      ShowPage(Of frmDatevSettings)(Program, "Datev")
      Program.MainWindow.MainTreeview1.SelectedNode = Program.MainWindow.MainTreeview1.Nodes(1)
      Dim List = AdviceList(Program)
      Assert.Equal({5, 33}, ListedDecades(Program))

      List.ToolStripComboBoxYears.ComboBox.SelectedItem = "2022"
      Assert.Equal({33}, ListedDecades(Program))
      List.ToolStripComboBoxTotalStatus.ComboBox.SelectedItem = "Fertig"
      Assert.Empty(ListedDecades(Program))

      List.ToolStripButtonResetFilter.PerformClick()
      Assert.Equal("in Bearbeitung", List.ToolStripComboBoxTotalStatus.ComboBox.SelectedItem)
      Assert.Equal("Alle Jahre", List.ToolStripComboBoxYears.ComboBox.SelectedItem)
      Assert.Equal({5, 33}, ListedDecades(Program))
    End Using
  End Sub

  <Fact>
  Public Sub Columns_SwitchBetweenStandardAndAll()
    Using Program = StartWithAdvices()
      Dim List = AdviceList(Program)
      Dim Columns = List.DataGridviewSettlementReports.Columns
      Assert.False(Columns("ZIPFileName").Visible)

      List.SetColumnsVisibilityToolStripMenuItem.PerformClick()
      Assert.True(Columns("ZIPFileName").Visible)
      Assert.False(Columns("ID").Visible)
      Assert.Equal("Zeigt die Standard-Informationen", List.SetColumnsVisibilityToolStripMenuItem.Text)

      List.SetColumnsVisibilityToolStripMenuItem.PerformClick()
      Assert.False(Columns("ZIPFileName").Visible)
      Assert.True(Columns("SettlementDate").Visible)
    End Using
  End Sub

  <Fact>
  Public Sub ShowLog_WithoutLogFile_Says920_ElseHandsTheArchivedLogToTheViewer()
    Using Program = StartWithAdvices()
      SelectAdvice(Program, 5)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ClickContextMenu(Program, "Verarbeitungsprotokoll anzeigen")
      Assert.Equal(920, Program.ShownIDs.Last)

      MarkBooked(Program, 5, #2/20/2023#)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      AdviceList(Program).ShowLogToolStripMenuItem.PerformClick()
      ' Process.Start(<log>) fails under Mono here; the code shows 922 with the file and the error.
      Assert.Equal(922, Program.ShownIDs.Last)
      Assert.Contains(Advice(Program, 5).ArchiveFolder & "\LOG_1001_56_RA_05000012345.txt", Messenger.ShownMessages.Last)
      Assert.Contains("Access denied", Messenger.ShownMessages.Last)
    End Using
  End Sub

  <Fact>
  Public Sub ArchiveFolder_ReachesTheFileManager()
    Using Program = StartWithAdvices()
      Dim OpenedLog = Path.Combine(Program.DataPath, "geoeffnet.log")
      Environment.SetEnvironmentVariable("ISZALTEVEX_OPENED_LOG", OpenedLog)
      SelectAdvice(Program, 5)
      AdviceList(Program).ToolStripMenuItemShowArchiveFolder.PerformClick()

      Dim Until = Now.AddSeconds(10)
      While Not File.Exists(OpenedLog) AndAlso Now < Until
        Threading.Thread.Sleep(100)
      End While
      ' The folder arrives whole; the stand-in records it in this machine's form.
      Dim Opened = File.ReadAllText(OpenedLog).TrimEnd
      Assert.Equal("explorer.exe " & Advice(Program, 5).ArchiveFolder.Replace("\", "/"), Opened)
      Assert.True(Directory.Exists(Opened.Substring("explorer.exe ".Length)))
      Assert.Empty(Messenger.ShownMessages)
    End Using
  End Sub

  <Fact>
  Public Sub Delete_RefusesAWrongCode_ThenRemovesTheAdviceAndItsArchiveFiles()
    Using Program = StartWithAdvices(Two:=True)
      MarkBooked(Program, 5, #2/20/2023#)
      Dim Row = Advice(Program, 5)
      Dim ArchiveFiles = {Row.ZIPFileName, Row.DatevFileName, Row.LogFileName}.Select(Function(f) Row.ArchiveFolder & "\" & f).ToArray
      Assert.All(ArchiveFiles, Sub(f) Assert.True(File.Exists(f)))
      SelectAdvice(Program, 5)

      ' The box asks again after a wrong code.
      TestProgram.AnswerDialog(Of dlgInputBox)(Sub(d)
                                                 TestProgram.EnterText("ZALTEVEX_LÖSCHEN")
                                                 d.TextBoxValue.Text = "falsch"
                                                 d.OK_Button.PerformClick()
                                               End Sub)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      AdviceList(Program).ToolStripMenuItemDeleteSettlement.PerformClick()

      Assert.Equal({910, 816, 912}, Program.ShownIDs.ToArray)
      Assert.Equal({33}, ListedDecades(Program))
      Assert.Equal({33}, Program.Base.Session.DataSet.tabSettlementReports.Select(Function(r) r.Decade).ToArray)
      Assert.All(ArchiveFiles, Sub(f) Assert.False(File.Exists(f)))
      Assert.DoesNotContain("<ZIPFileName>RA_05000012345.ZIP<", SavedMandate(Program))
      Assert.Contains("<ZIPFileName>RA_33000012345.ZIP<", SavedMandate(Program))
    End Using
  End Sub

  <Fact>
  Public Sub SetCompleted_MarksTheAdviceComplete()
    Using Program = StartWithAdvices()
      Assert.Equal("gelb", StatusImage(Program, 5))
      SelectAdvice(Program, 5)
      TestProgram.EnterText("ZALTEVEX_FERTIG")
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      AdviceList(Program).ToolStripMenuItemSetStatusCompleted.PerformClick()

      Assert.Equal({913, 915}, Program.ShownIDs.ToArray)
      Dim Row = Advice(Program, 5)
      Assert.Equal(TotalStatus.Complete, CType(Row.TotalStatus, TotalStatus))
      Assert.StartsWith("Manuell gesetzt am ", Row.TotalStatusInfo)
      Assert.Contains("<TotalStatusInfo>Manuell gesetzt am ", SavedMandate(Program))
      ' The grid keeps the row in view until the filter is set again, now with the green image.
      Assert.Equal("grün", StatusImage(Program, 5))
      Assert.Equal(Row.TotalStatusInfo, GridRow(Program, 5).Cells("TotalStatusImage").ToolTipText)
      AdviceList(Program).ToolStripButtonResetFilter.PerformClick()
      Assert.Empty(ListedDecades(Program))
    End Using
  End Sub

  <Fact>
  Public Sub DeleteAndComplete_CancelEnds_ImperatorModeNeedsNoCode()
    Using Program = StartWithAdvices()
      Dim List = AdviceList(Program)
      SelectAdvice(Program, 5)
      Messenger.Answers.Enqueue(MsgBoxResult.Cancel)
      List.ToolStripMenuItemDeleteSettlement.PerformClick()
      TestProgram.AnswerDialog(Of dlgInputBox)(Sub(d) d.Cancel_Button.PerformClick())
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      List.ToolStripMenuItemSetStatusCompleted.PerformClick()
      Assert.Equal({910, 913}, Program.ShownIDs.ToArray)
      Assert.Equal(TotalStatus.Working, CType(Advice(Program, 5).TotalStatus, TotalStatus))

      ' "Interne Funktionen" (shown with the switch \IMPERATOR), leaving imperator mode on.
      Program.MainWindow.ToolStripMenuItemInternalFunctions.Visible = True
      TestProgram.AnswerDialog(Of dlgInputBox)(Sub(d)
                                                 TestProgram.AnswerDialog(Of frmInternalFunctions)(Sub(f) f.ButtonOKHoldImperator.PerformClick())
                                                 d.TextBoxValue.Text = Program.Base.ImperatorPassword
                                                 d.OK_Button.PerformClick()
                                               End Sub)
      Program.MainWindow.ToolStripMenuItemInternalFunctions.PerformClick()
      Assert.True(Program.Base.ImperatorModusIsActive)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      List.ToolStripMenuItemDeleteSettlement.PerformClick()
      Assert.Equal({910, 912}, Program.ShownIDs.Skip(2).ToArray)
      Assert.Empty(Program.Base.Session.DataSet.tabSettlementReports)
    End Using
  End Sub

  <Fact>
  Public Sub BillingLog_ShowsThisMandatesLines()
    Using Program = StartWithAdviceMandate()
      Dim List = AdviceList(Program)
      Messenger.ShownMessages.Clear()
      ' An empty list offers only manual import and the billing log.
      Assert.True(List.LabelNoSettlementsAvailable.Visible)
      Assert.False(List.DataGridviewSettlementReports.Visible)
      Assert.True(List.ToolStripMenuItemReadSettlementManually.Available AndAlso List.ToolStripMenuItemShowBillingLog.Available)
      Assert.False(List.ShowLogToolStripMenuItem.Available OrElse List.ToolStripMenuItemDeleteSettlement.Available)

      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      List.ToolStripMenuItemShowBillingLog.PerformClick()
      Assert.EndsWith("Keine Logdaten vorhanden!", Messenger.ShownMessages.Last)

      ' Billing's own writer for this mandate, and a line of mandate 26 encrypted as it does.
      GetType(Billing).GetMethod("WriteBillingInfoToLog", BindingFlags.NonPublic Or BindingFlags.Instance).
        Invoke(Program.Base.Session.Billing, New Object() {2023, 2, #2/1/2023#, #2/20/2023#, 2, 2})
      File.AppendAllText(Path.Combine(Program.DataPath, "IsZaltevexPDFParameters.PRM"),
                         Ixnovia.Strings.Stringfunctions.EncryptString(Program.Base.CSSLayer, "26;X;01.02.2023 10:00:00;2023;2;01.02.2023;20.02.2023;7;7") & vbCrLf,
                         System.Text.Encoding.GetEncoding(1252))
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      List.ToolStripMenuItemShowBillingLog.PerformClick()

      Dim Shown = File.ReadAllLines(Path.Combine(Program.DataPath, "Arbeit", "AbrechnungsLog.txt"), System.Text.Encoding.GetEncoding(1252))
      Assert.Equal(2, Shown.Length)
      Assert.StartsWith("Mandaten-ID;Benutzer;", Shown(0))
      Assert.StartsWith("25;", Shown(1))
      Assert.EndsWith(";2023;2;01.02.2023;20.02.2023;2;2", Shown(1))
      ' Process.Start(<text file>) fails under Mono here; the code shows 925 with the error.
      Assert.Equal({925, 925}, Program.ShownIDs.ToArray)
      Assert.EndsWith("Access denied", Messenger.ShownMessages.Last)
    End Using
  End Sub

  <Fact>
  Public Sub ControlSumCheckOff_LetsADifferingAdviceIn_On_RefusesIt()
    Using Program = StartWithAdviceMandate()
      Dim List = AdviceList(Program)
      Dim Inbox = Path.Combine(Program.DataPath, "Eingang")
      Messenger.ShownMessages.Clear()
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      List.DoNotCheckControlAmountsToolStripMenuItem.PerformClick()
      Assert.Equal("Kontrollsummenprüfung aktivieren", List.DoNotCheckControlAmountsToolStripMenuItem.Text)
      ' Read in with a warning (945); the log shown then goes to Process.Start, which fails here (887).
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ReadIn(Program, MakeAdviceZip(Inbox, [Variant]:=AdviceVariant.ControlSumDiffers))
      Assert.Equal(1, Program.Base.Session.DataSet.tabSettlementReports.Count)
      Assert.Contains("KEINE HAFTUNG", File.ReadAllText(Path.Combine(Program.DataPath, "Arbeit", "LOG_1001_56.txt"), System.Text.Encoding.Default))

      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      List.DoNotCheckControlAmountsToolStripMenuItem.PerformClick()
      Assert.Equal("Kontrollsummenprüfung temporär deaktivieren", List.DoNotCheckControlAmountsToolStripMenuItem.Text)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ReadIn(Program, MakeAdviceZip(Inbox, Decade:=6, [Variant]:=AdviceVariant.ControlSumDiffers))
      Assert.Equal(1, Program.Base.Session.DataSet.tabSettlementReports.Count)
      Assert.Equal({951, 945, 887, 954, 909, 887}, Program.ShownIDs.ToArray)
    End Using
  End Sub
End Class
