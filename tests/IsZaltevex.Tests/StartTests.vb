''' <summary>
''' The program's start, the mandate list of the main window, new/delete mandate and save on close.
''' </summary>
Public Class StartTests

  Private Shared Function MandateEntries(Program As TestProgram) As List(Of String)
    ' Each row of the mandate selection view has an "Entry" column with text such as "Muster (0)".
    Return Program.Base.MandateSelectionListView.Cast(Of DataRowView).Select(Function(r) CStr(r("Entry"))).ToList
  End Function

  <Fact>
  Public Sub EmptyDataFolder_CreatesDatabase_AndRunsOnWithoutLicence()
    Using Program As New TestProgram
      Assert.True(Program.Start())
      Assert.True(File.Exists(Path.Combine(Program.DataPath, "IsZaltevexDatabase.xml")))
      ' An empty data folder leads to exactly two messages, 807 then 810. The program runs on
      ' without a licence, and with no mandate open the tree stays empty.
      Assert.Equal({807, 810}, Program.ShownIDs.ToArray)
      Assert.True(Program.Base.Licence.IsToIgnore)
      Assert.Empty(Program.MainWindow.MainTreeview1.Nodes)
    End Using
  End Sub

  <Fact>
  Public Sub CancelAtLicenceQuestion_EndsTheStart_AndReleasesTheDatabase()
    Using Program As New TestProgram
      ' Base and main window are built by hand instead of Start, and the registry holds the data
      ' path, so InitBase runs against this folder.
      Program.Base = New IsZaltevexBase
      Program.MainWindow = New frmMain(Program.Base)
      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Cancel)
      Microsoft.Win32.Registry.CurrentUser.CreateSubKey(IsZaltevexBase.REGISTRYPATH).SetValue("DataPath", Program.DataPath)
      Assert.False(Program.MainWindow.InitBase())
      ' Cancelling at the licence question ends InitBase with False and leaves no lock file
      ' behind.
      Assert.False(File.Exists(Path.Combine(Program.DataPath, "IsZaltevexLock.xml")))
    End Using
  End Sub

  <Fact>
  Public Sub ListedMandate_OpensWithItsPages_AndCloseSavesIt()
    Using Program = StartWithListedMandate()
      ' Choosing mandate 25 in the toolbar combo opens it. The settlement reports page is then the
      ' visible one in the right panel.
      Program.MainWindow.ToolStripComboBoxMandates.ComboBox.SelectedValue = 25

      Dim Tree = Program.MainWindow.MainTreeview1
      Assert.Equal({"Muster (0)", "Avisenliste", "Einstellungen"}, Tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
      Assert.Equal({"Priretro", "Datev", "Kontierung"}, Tree.Nodes(2).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
      Assert.IsType(Of frmSettlementReports)(Program.MainWindow.SplitContainer1.Panel2.Controls.Cast(Of Control).Single(Function(p) p.Visible))
      Assert.True(File.Exists(Path.Combine(Program.DataPath, "25.XML")))

      Program.Base.Session.DatevSettings.DatevSettingsRow.MandateName = "Umbenannt"
      Program.Close()
      Program.Start()
      Assert.Equal({"Umbenannt (0)"}, MandateEntries(Program).ToArray)
    End Using
  End Sub

  <Fact>
  Public Sub NewMandate_IsRefusedWithoutLicence()
    Using Program = StartWithListedMandate()
      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Program.MainWindow.ToolStripMenuItemNewMandate.PerformClick()
      Assert.Equal(705, Program.ShownIDs.Last)
      Assert.Equal(1, Program.Base.DataSet.tabMandateList.Count)
    End Using
  End Sub

  <Fact>
  Public Sub DeleteMandate_NeedsThePassword()
    Using Program = StartWithListedMandate()
      Program.MainWindow.OpenMandate(25)

      ' The text for the password prompt is queued before the menu click, because the click waits
      ' in the input box until the text is entered.
      TestProgram.EnterText("falsch")
      ixnoviaUniversal.Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Program.MainWindow.ToolStripMenuItemDeleteMandate.PerformClick()
      Assert.Equal(701, Program.ShownIDs.Last)
      Assert.NotNull(Program.Base.Session)

      ' With the right password no Ok is queued, since deletion shows no message box here. The
      ' session ends, 25.XML is deleted, and after a restart the list is empty.
      TestProgram.EnterText(Program.Base.GeneralSettings.MandateDeletePassword)
      Program.MainWindow.ToolStripMenuItemDeleteMandate.PerformClick()
      Assert.Null(Program.Base.Session)
      Assert.False(File.Exists(Path.Combine(Program.DataPath, "25.XML")))
      Program.Close()
      Program.Start()
      Assert.Empty(MandateEntries(Program))
    End Using
  End Sub
End Class
