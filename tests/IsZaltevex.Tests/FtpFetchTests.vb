Imports ixnoviaUniversal

''' <summary>
''' Fetching payment advices from the Priretro FTP server in the advice list (J12) and the
''' connection test on the Priretro page (J8), against a local FTP server.
''' </summary>
Public Class FtpFetchTests

  ''' <summary>
  ''' The program started on a mandate set up for advices and for this server, with account
  ''' settings that pass the fetch's check; no messages shown yet.
  ''' </summary>
  Private Shared Function StartWithServer(Server As FtpServer) As TestProgram
    Dim Program = StartWithAdviceMandate()
    ' Server setup follows the mandate start, and the accounts follow the server, so the fetch's
    ' checks find all three parts in place.
    Server.SetUp(Program)
    SetUpAccounts(Program)
    ' Clearing here makes ShownIDs hold only the messages raised by the test's own actions.
    Messenger.ShownMessages.Clear()
    Return Program
  End Function

  ''' <summary>Sconto, clearance and unmappables accounts, which the defaults leave at 0.</summary>
  Private Shared Sub SetUpAccounts(Program As TestProgram)
    ' Any of these left at 0 fails the fetch's check; the incomplete-settings test zeroes
    ' UnmappablesAccount to trigger that.
    With Program.Base.Session.AccountSettings.AccountSettingsRow
      .ScontoAccountFullVAT19 = 3736
      .ScontoAccountFullVAT16 = 3735
      .ScontoAccountRedVAT7 = 3731
      .ScontoAccountRedVAT5 = 3733
      .ScontoAccountNoVAT = 3730
      .ClearanceAccount = 1360
      .UnmappablesAccount = 1590
    End With
  End Sub

  ''' <summary>Selects the tree node of that text and returns its page.</summary>
  Private Shared Function ShowNode(Of T As Form)(Program As TestProgram, NodeText As String) As T
    Dim Tree = Program.MainWindow.MainTreeview1
    ' Searches the top-level nodes plus the children of the third top-level node. Single throws if
    ' no node or several nodes carry that text.
    Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).Concat(Tree.Nodes(2).Nodes.Cast(Of TreeNode)).Single(Function(n) n.Text = NodeText)
    Application.DoEvents()
    ' The page is the form stored in the node's tag info, cast to the requested type.
    Return CType(CType(Tree.SelectedNode.Tag, MainTreeview.NodeTagInfo).Form, T)
  End Function

  ''' <summary>"Neue Priretro Zahlungsavis abholen" in the advice list; answers that many messages with OK.</summary>
  Private Shared Sub Fetch(Program As TestProgram, Optional Messages As Integer = 1)
    ' One OK is queued per expected message before the click, since the messages appear while it
    ' runs.
    For i = 1 To Messages
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
    Next
    ShowNode(Of frmSettlementReports)(Program, "Avisenliste").ToolStripButtonGetNewSettlementReports.PerformClick()
    Application.DoEvents()
  End Sub

  ''' <summary>"FTP-Verbindung testen" on the Priretro page.</summary>
  Private Shared Sub TestConnection(Program As TestProgram)
    ShowNode(Of frmPrireTroSettings)(Program, "Priretro").ToolStripButtonTestFTP.PerformClick()
  End Sub

  ''' <summary>Extras ▸ Interne Funktionen (shown with the switch \IMPERATOR), with the imperator password.</summary>
  Private Shared Sub InternalFunctions(Program As TestProgram, Answer As Action(Of frmInternalFunctions))
    ' The item is made visible first because it is hidden without the switch.
    Program.MainWindow.ToolStripMenuItemInternalFunctions.Visible = True
    TestProgram.AnswerDialog(Of dlgInputBox)(Sub(d)
                                               ' The inner answer is registered inside the password
                                               ' answer, so it waits for the dialog that opens
                                               ' after the password is accepted.
                                               TestProgram.AnswerDialog(Answer)
                                               d.TextBoxValue.Text = Program.Base.ImperatorPassword
                                               d.OK_Button.PerformClick()
                                             End Sub)
    Program.MainWindow.ToolStripMenuItemInternalFunctions.PerformClick()
  End Sub

  Private Shared Function ArchivedFiles(Program As TestProgram) As String()
    Dim Archive = Path.Combine(Program.DataPath, "Archiv")
    ' Paths are relative to Archiv and sorted ordinally, so upper-case names come first:
    ' RA_08XXXXXXXXX.ZIP sorts before ra_07000012345.zip.
    Return Directory.GetFiles(Archive, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(Archive.Length + 1)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray
  End Function

  Private Shared Function ReadDecades(Program As TestProgram) As Integer()
    Return Program.Base.Session.DataSet.tabSettlementReports.Select(Function(r) r.Decade).OrderBy(Function(d) d).ToArray
  End Function

  <Fact>
  Public Sub Fetch_ReadsArchivesAndRemovesTheMandatesAdvices_LeavesOthers_AndSaves()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      ' Two archives for this mandate's member 12345 (decades 5 and 6) and one for member 54321,
      ' which must stay on the server.
      MakeAdviceZip(Server.Folder, Decade:=5)
      MakeAdviceZip(Server.Folder, Decade:=6, SettlementDate:=#2/25/2023#)
      MakeAdviceZip(Server.Folder, MemberNo:=54321, Decade:=5)

      Fetch(Program)

      ' Message 891 is shown with "2", one per advice read for this member.
      Assert.Equal("891: " & Program.Base.Messenger.Message(891).Text("2"), Messenger.ShownMessages.Single)
      Assert.Equal({5, 6}, ReadDecades(Program))
      Assert.Equal({Path.Combine("2023", "2", "RA_05000012345.ZIP"), Path.Combine("2023", "2", "RA_06000012345.ZIP")}, ArchivedFiles(Program))
      Assert.Equal({"RA_05000054321.ZIP"}, Server.Files)
      Assert.Contains("RA_06000012345.ZIP", File.ReadAllText(Path.Combine(Program.DataPath, "25.XML")))

      ' A second fetch finds nothing new, shows 885, and leaves the decades unchanged, so nothing
      ' was read twice.
      Fetch(Program)

      Assert.Equal({891, 885}, Program.ShownIDs.ToArray)
      Assert.Equal({5, 6}, ReadDecades(Program))
    End Using
  End Sub

  <Fact>
  Public Sub TestConnection_Shows879_WhenTheServerTakesTheLogin()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      TestConnection(Program)

      Assert.Equal({879}, Program.ShownIDs.ToArray)
    End Using
  End Sub

  <Fact>
  Public Sub WrongPassword_ConnectionTestShows880_AndTheFetchLogsItsFailure()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      MakeAdviceZip(Server.Folder)
      Dim Page = ShowNode(Of frmPrireTroSettings)(Program, "Priretro")
      ' Focus is moved onto and off the password box so the changed text is taken over before the
      ' test runs.
      Page.ActiveControl = Page.txtBoxFTPPassword
      Page.txtBoxFTPPassword.Text = "falsch"
      Page.ActiveControl = Page.txtBoxFTPUserName

      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      TestConnection(Program)
      ' 886, then the log goes to the viewer, which Mono cannot start here (887).
      Fetch(Program, 2)

      Assert.Equal({880, 886, 887}, Program.ShownIDs.ToArray)
      Assert.Contains("Verbindung zum FTP-Server konnte nicht hergestellt werden.", File.ReadAllText(Path.Combine(Program.DataPath, "Arbeit", "LOG_1001_56.txt"), Text.Encoding.GetEncoding(1252)))
      Assert.Empty(Program.Base.Session.DataSet.tabSettlementReports)
      ' A failed fetch removes nothing from the server.
      Assert.Equal({"RA_05000012345.ZIP"}, Server.Files)
    End Using
  End Sub

  <Fact>
  Public Sub IncompleteSettings_ConnectionTestShows878_AndTheFetchOpensThePageToComplete()
    Using Program = StartWithAdviceMandate()
      Dim Settings = Program.Base.Session
      ' A server but no user name makes the Priretro settings incomplete; the unmappables account
      ' is zeroed as well.
      Settings.PriretroSettings.PriretroSettingsRow.FTPServer = "127.0.0.1"
      Settings.PriretroSettings.PriretroSettingsRow.FTPUserName = ""
      SetUpAccounts(Program)
      Settings.AccountSettings.AccountSettingsRow.UnmappablesAccount = 0
      Messenger.ShownMessages.Clear()
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)

      ' The connection test shows 878, and the fetch shows 881 and selects the Priretro page.
      TestConnection(Program)
      Fetch(Program)
      Assert.Equal("Priretro", Program.MainWindow.MainTreeview1.SelectedNode.Text)
      Settings.PriretroSettings.PriretroSettingsRow.FTPUserName = FtpServer.USER
      ' Each fix lets the fetch get one step further: with MandateNo 0 it stops at the Datev page
      ' (882), then at the accounts page (883).
      Settings.DatevSettings.DatevSettingsRow.MandateNo = 0
      Fetch(Program)
      Assert.Equal("Datev", Program.MainWindow.MainTreeview1.SelectedNode.Text)
      Settings.DatevSettings.DatevSettingsRow.MandateNo = 56
      Fetch(Program)
      Assert.Equal("Kontierung", Program.MainWindow.MainTreeview1.SelectedNode.Text)
      Assert.Equal({878, 881, 882, 883}, Program.ShownIDs.ToArray)

      ' The user completes the page.
      Dim Page = PageOf(Of frmAccountSettings)(Program, "Kontierung")
      ' Switching focus commits the typed unmappables account, after which validation for
      ' conversion returns -1 as its message ID.
      Page.ActiveControl = Page.txtBoxUnmappablesAccount
      Page.txtBoxUnmappablesAccount.Text = "1590"
      Page.ActiveControl = Page.txtBoxClearanceAccount
      Assert.Equal(-1, Settings.Validate(ValdiationLevels.Convert).MessageID)
    End Using
  End Sub

  <Fact>
  Public Sub MemberNumberFilter_TakesRAZipsOfThisMemberInAnyCase_AndOnesWithoutANumber()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      ' The lower-case name is still taken, and so is a name with X in place of the member number.
      ' Names too short, with another prefix or with another extension stay on the server.
      File.Move(MakeAdviceZip(Server.Folder, Decade:=7), Path.Combine(Server.Folder, "ra_07000012345.zip"))
      File.Move(MakeAdviceZip(Server.Folder, Decade:=8), Path.Combine(Server.Folder, "RA_08XXXXXXXXX.ZIP"))
      For Each Other In {"RA_12345.ZIP", "AB_05000012345.ZIP", "RA_05000012345.PDF"}
        File.WriteAllText(Path.Combine(Server.Folder, Other), "")
      Next

      Fetch(Program)

      Assert.Equal({891}, Program.ShownIDs.ToArray)
      Assert.Equal({7, 8}, ReadDecades(Program))
      Assert.Equal({Path.Combine("2023", "2", "RA_08XXXXXXXXX.ZIP"), Path.Combine("2023", "2", "ra_07000012345.zip")}, ArchivedFiles(Program))
      Assert.Equal({"AB_05000012345.ZIP", "RA_05000012345.PDF", "RA_12345.ZIP"}, Server.Files)
    End Using
  End Sub

  <Fact>
  Public Sub KeepFilesSwitch_ReadsAndArchives_ButLeavesTheServerFiles()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      MakeAdviceZip(Server.Folder)
      ' With DoNoDeleteFTPFiles set, the advice is read and archived but the server copy stays.
      InternalFunctions(Program, Sub(f)
                                   f.CheckBoxDoNoDeleteFTPFiles.Checked = True
                                   f.OK_Button.PerformClick()
                                 End Sub)

      Fetch(Program)

      Assert.Equal({891}, Program.ShownIDs.ToArray)
      Assert.Equal({5}, ReadDecades(Program))
      Assert.Equal({Path.Combine("2023", "2", "RA_05000012345.ZIP")}, ArchivedFiles(Program))
      Assert.Equal({"RA_05000012345.ZIP"}, Server.Files)
    End Using
  End Sub

  <Fact>
  Public Sub DebugImportFolder_IsReadInsteadOfTheServer_NeitherArchivedNorRemoved()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      ' The server holds decade 6 and the debug folder decade 5; only decade 5 is read.
      MakeAdviceZip(Server.Folder, Decade:=6, SettlementDate:=#2/25/2023#)
      Dim DebugFolder = Path.Combine(Program.DataPath, "Debug")
      Dim Zip = MakeAdviceZip(DebugFolder, Decade:=5)
      InternalFunctions(Program, Sub(f)
                                   f.ActiveControl = f.TextBoxDebugImportFolder
                                   f.TextBoxDebugImportFolder.Text = DebugFolder
                                   f.ActiveControl = f.OK_Button
                                   f.OK_Button.PerformClick()
                                 End Sub)

      Fetch(Program, 2)

      ' 943 names the debug folder. The debug ZIP is neither moved nor archived, and the server is
      ' not touched.
      Assert.Equal({943, 891}, Program.ShownIDs.ToArray)
      Assert.Contains(DebugFolder, Messenger.ShownMessages(0))
      Assert.Equal({5}, ReadDecades(Program))
      Assert.True(File.Exists(Zip))
      Assert.Empty(ArchivedFiles(Program))
      Assert.Equal({"RA_06000012345.ZIP"}, Server.Files)
    End Using
  End Sub

  <Fact>
  Public Sub CancelDuringDownload_ReadsWhatCame_AndLeavesTheRestOnTheServer()
    Using Server As New FtpServer, Program = StartWithServer(Server)
      MakeAdviceZip(Server.Folder, Decade:=5)
      MakeAdviceZip(Server.Folder, Decade:=6, SettlementDate:=#2/25/2023#)
      ' The user presses "Abbrechen" in the progress window while the first file comes.
      AddHandler Program.Base.Session.ProcessProgress,
        Sub(Value As Integer, Message As String, ByRef Cancel As Boolean)
          ' The handler cancels on the progress message for the first download. Which file comes
          ' first is not fixed, so the assertions take the fetched name from the data.
          If Message.StartsWith("Abruf neue Zahlungsavise 1 ") Then Application.OpenForms.OfType(Of frmProgress).Single.ButtonCancel.PerformClick()
        End Sub

      Fetch(Program)

      Assert.Equal("891: " & Program.Base.Messenger.Message(891).Text("1"), Messenger.ShownMessages.Single)
      Dim Fetched = Program.Base.Session.DataSet.tabSettlementReports.Single.ZIPFileName
      Assert.Equal({Path.Combine("2023", "2", Fetched)}, ArchivedFiles(Program))
      Assert.Equal({If(Fetched = "RA_05000012345.ZIP", "RA_06000012345.ZIP", "RA_05000012345.ZIP")}, Server.Files)
    End Using
  End Sub
End Class
