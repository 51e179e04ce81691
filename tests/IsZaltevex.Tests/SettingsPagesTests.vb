Imports ixnoviaUniversal

''' <summary>
''' The mandate's pages Priretro, Datev and Kontierung, reached through the tree of the main window:
''' defaults, the messages next to the fields, folder pickers, combo boxes from the base tables, and
''' the values kept across a restart.
''' </summary>
Public Class SettingsPagesTests

  ''' <summary>
  ''' CreateDirectory does nothing if the folder already exists, so the same name can be asked for
  ''' twice.
  ''' </summary>
  Private Shared Function NewFolder(Program As TestProgram, Name As String) As String
    Dim Folder = Path.Combine(Program.DataPath, Name)
    Directory.CreateDirectory(Folder)
    Return Folder
  End Function

  <Fact>
  Public Sub PriretroPage_RefusesAMissingArchiveFolder_AndKeepsTheSettings()
    Using Program = StartWithMandate()
      Dim Page = ShowPage(Of frmPrireTroSettings)(Program, "Priretro")
      ' The defaults of a fresh mandate are server "ftp.raw.de", port "21" and root directory
      ' "ausgabe".
      Assert.Equal({"ftp.raw.de", "21", "ausgabe"}, {Page.txtBoxFTPServer.Text, Page.txtBoxFTPPort.Text, Page.txtBoxFTPRootDirectory.Text})
      ' The empty customer number is already marked with 877 as soon as the page is shown, before
      ' any input.
      Assert.Equal(MessageText(Program, 877), ErrorText(Page.txtBoxPriretroCustomerNo))

      ' A valid customer number is entered first, so the following message can only come from the
      ' archive folder.
      Enter(Page.txtBoxPriretroCustomerNo, "1234567", Page.txtBoxFTPRootDirectory)
      ' This queues the answer for the message box that the refused archive folder brings up.
      ' Without it the box would wait for a user.
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Enter(Page.txtBoxArchiveRootFolder, Path.Combine(Program.DataPath, "fehlt"), Page.txtBoxFTPRootDirectory)
      Assert.Equal(865, Program.ShownIDs.Last)
      Assert.Equal(MessageText(Program, 865), ErrorText(Page.txtBoxArchiveRootFolder))

      Enter(Page.txtBoxFTPUserName, "kunde", Page.txtBoxFTPRootDirectory)
      Enter(Page.txtBoxFTPPassword, "geheim", Page.txtBoxFTPRootDirectory)
      Dim Archive = NewFolder(Program, "Archiv")
      ' The picker's answer is armed before the click, because PerformClick blocks in ShowDialog
      ' until the timer answers the dialog.
      HostDialogs.ChooseFolder(Archive)
      Page.btnSelectArchiveRootFolder.PerformClick()
      Assert.Equal("", ErrorText(Page.txtBoxArchiveRootFolder))
      ' Picking a valid folder clears its own error, and the customer number error stays cleared
      ' as well.
      Assert.Equal("", ErrorText(Page.txtBoxPriretroCustomerNo))

      Program.Restart()
      ' The page must be fetched again after Restart, because the old one belongs to the closed
      ' program.
      Page = ShowPage(Of frmPrireTroSettings)(Program, "Priretro")
      Assert.Equal({"1234567", "kunde", "geheim", Archive},
                   {Page.txtBoxPriretroCustomerNo.Text, Page.txtBoxFTPUserName.Text, Page.txtBoxFTPPassword.Text, Page.txtBoxArchiveRootFolder.Text})
      ' The password was entered before the restart, so its error provider shows nothing
      ' afterwards.
      Assert.Equal("", ErrorText(Page.txtBoxFTPPassword))
    End Using
  End Sub

  <Fact>
  Public Sub PriretroPage_ShownAgain_StillRefusesCustomerNo0()
    Using Program = StartWithMandate()
      ShowPage(Of frmPrireTroSettings)(Program, "Priretro")
      ShowPage(Of frmDatevSettings)(Program, "Datev")
      Dim Page = ShowPage(Of frmPrireTroSettings)(Program, "Priretro")
      ' Earlier messages are cleared, so the assertion below sees exactly one message: 877 for the
      ' number 0.
      Messenger.ShownMessages.Clear()
      Enter(Page.txtBoxPriretroCustomerNo, "1234567", Page.txtBoxFTPRootDirectory)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Enter(Page.txtBoxPriretroCustomerNo, "0", Page.txtBoxFTPRootDirectory)
      Assert.Equal({877}, Program.ShownIDs.ToArray)
      Assert.Equal(MessageText(Program, 877), ErrorText(Page.txtBoxPriretroCustomerNo))
    End Using
  End Sub

  <Fact>
  Public Sub ClosingFromTheDatevPage_ChecksOnlyTheFieldWithTheFocus_AndSaves()
    Using Program = StartWithMandate()
      Dim Page = ShowPage(Of frmDatevSettings)(Program, "Datev")
      ' Leaving the name moves the focus to the mandate number. That number is still 0 and so is
      ' invalid, with 846 in SettingsBoundsTests.
      Enter(Page.txtBoxMandateName, "Neuer Name", Page.txtBoxMandateNo)
      Messenger.ShownMessages.Clear()
      ' OK for every box that closing might show; only the focused field's box is expected.
      For Each Box In Enumerable.Range(1, 12)
        Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Next
      Program.Close()
      ' Closing shows only 846, for the focused mandate number. The other fields with errors raise
      ' no message, and the surplus answers stay unused in the queue.
      Assert.Equal({846}, Program.ShownIDs.ToArray)
      ' The name entered before the close is found in the mandate's saved file, so closing saved
      ' despite the refused field.
      Assert.Contains("<MandateName>Neuer Name</MandateName>", File.ReadAllText(Path.Combine(Program.DataPath, "25.XML")))
    End Using
  End Sub

  <Fact>
  Public Sub DatevPage_RefusesBeraterNo12_PicksFolders_AndKeepsTheSettings()
    Using Program = StartWithMandate()
      Dim Page = ShowPage(Of frmDatevSettings)(Program, "Datev")
      ' The defaults are adviser number 1001, the current year and "01.01". The comparison combo
      ' boxes are filled from the base tables with these rows.
      Assert.Equal({"1001", Now.Year.ToString, "01.01"}, {Page.txtBoxDatevBeraterNo.Text, Page.txtBoxFiscalYear.Text, Page.txtBoxFiscalYearBeginDayAndMonth.Text})
      Assert.Equal({"12", "36"}, Page.ComboBoxDatevMaxVoucherNo1Len.Items.Cast(Of DataRowView).Select(Function(r) r("MaxLen").ToString).ToArray)
      Assert.Equal({"von links", "von rechts"}, Page.ComboBoxVoucherNoCompareDirection.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Description"))).ToArray)
      Assert.Equal(MessageText(Program, 851), ErrorText(Page.txtBoxDatevProgFolder))

      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      ' 12 is below the lowest valid adviser number, 1001, so 850 is shown, answered by the queued
      ' Ok, and left next to the field.
      Enter(Page.txtBoxDatevBeraterNo, "12", Page.txtBoxDatevDataFolder)
      Assert.Equal(850, Program.ShownIDs.Last)
      Assert.Equal(MessageText(Program, 850), ErrorText(Page.txtBoxDatevBeraterNo))
      Enter(Page.txtBoxDatevBeraterNo, "4711", Page.txtBoxDatevDataFolder)
      Assert.Equal("", ErrorText(Page.txtBoxDatevBeraterNo))

      Dim ProgFolder = NewFolder(Program, "Datev")
      ' An empty Krexport.exe is enough for the program folder to be accepted, as the error text
      ' cleared below shows.
      File.WriteAllText(Path.Combine(ProgFolder, "Krexport.exe"), "")
      Dim Folders = {ProgFolder, NewFolder(Program, "Arbeit"), NewFolder(Program, "Export")}
      ' Zip pairs each picker button with its folder in order: program, work, export. Each dialog
      ' answer is armed just before its own click.
      For Each Picker In {Page.btnSelectDatevProgFolder, Page.btnSelectWorkFolder, Page.btnSelectExportFolder}.Zip(Folders, Function(b, f) Tuple.Create(b, f))
        HostDialogs.ChooseFolder(Picker.Item2)
        Picker.Item1.PerformClick()
      Next
      Assert.Equal("", ErrorText(Page.txtBoxDatevProgFolder))
      ' Each combo box gets the focus before its selection changes, and the focus then moves on,
      ' as a user would leave the field.
      Page.ActiveControl = Page.ComboBoxVoucherNoCompareDirection
      Page.ComboBoxVoucherNoCompareDirection.SelectedIndex = 1
      Page.ActiveControl = Page.ComboBoxDatevMaxVoucherNo1Len
      Page.ComboBoxDatevMaxVoucherNo1Len.SelectedIndex = 0
      Page.ActiveControl = Page.txtBoxDatevDataFolder

      Program.Restart()
      Page = ShowPage(Of frmDatevSettings)(Program, "Datev")
      Assert.Equal("4711", Page.txtBoxDatevBeraterNo.Text)
      Assert.Equal(Folders, {Page.txtBoxDatevProgFolder.Text, Page.txtBoxWorkFolder.Text, Page.txtBoxExportFolder.Text})
      ' Index 1 of the direction list is "von rechts" and index 0 of the length list is "12", so
      ' both choices survived the restart.
      Assert.Equal({"von rechts", "12"}, {Page.ComboBoxVoucherNoCompareDirection.Text, Page.ComboBoxDatevMaxVoucherNo1Len.Text})
    End Using
  End Sub

  <Fact>
  Public Sub MandateNameAndNumber_OnTheDatevPage_RenameTheMandateListAndTheTree()
    Using Program = StartWithMandate()
      Dim Page = ShowPage(Of frmDatevSettings)(Program, "Datev")
      Enter(Page.txtBoxMandateName, "Neuer Name", Page.txtBoxDatevDataFolder)
      Enter(Page.txtBoxMandateNo, "4711", Page.txtBoxDatevDataFolder)
      ' The tree node's text ends in a space, but the toolbar combo's text does not. Both follow
      ' the name and number right after the fields are left.
      Assert.Equal("Neuer Name (4711) ", Program.MainWindow.MainTreeview1.Nodes(0).Text)
      Assert.Equal("Neuer Name (4711)", Program.MainWindow.ToolStripComboBoxMandates.Text)

      Program.Restart()
      Assert.Equal({"Neuer Name (4711)"}, Program.Base.MandateSelectionListView.Cast(Of DataRowView).Select(Function(r) CStr(r("Entry"))).ToArray)
    End Using
  End Sub

  <Fact>
  Public Sub MandateName_AfterASwitchToALockedMandate_StillRenamesTheMandateList()
    Using Program = StartWithMandate()
      Dim Row = Program.Base.DataSet.tabMandateList.NewtabMandateListRow
      Row.MandateID = 26
      Row.MandateName = "Gesperrt"
      Row.MandateNo = 26
      Program.Base.DataSet.tabMandateList.AddtabMandateListRow(Row)
      Dim LockFile = Path.Combine(Program.DataPath, "IsZaltevexLock.xml")
      Dim Locks = XDocument.Load(LockFile)
      ' The lock entry claims 26.XML for another user and machine, so opening mandate 26 is
      ' refused with a message answered by the queued Ok.
      Locks.Root.Add(<Lock File="26.XML" User="Kollege" Machine="Anderer" ProcessID="1" Time="01.02.2023 08:00:00"/>)
      Locks.Save(LockFile)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Program.MainWindow.OpenMandate(26)
      ' After the refused switch, mandate 25 is still the open one.
      Assert.Equal(25, Program.Base.Session.MandateID)

      Dim Page = ShowPage(Of frmDatevSettings)(Program, "Datev")
      Enter(Page.txtBoxMandateName, "Neuer Name", Page.txtBoxDatevDataFolder)
      ' The new name goes to mandate 25's entry, whose number is still 0, not to the locked
      ' mandate's entry.
      Assert.Equal("Neuer Name (0)", Program.MainWindow.ToolStripComboBoxMandates.Text)
    End Using
  End Sub

  <Fact>
  Public Sub AccountPage_RefusesACreditorRangeEndBelowItsStart_AndKeepsTheAccounts()
    Using Program = StartWithMandate()
      Dim Page = ShowPage(Of frmAccountSettings)(Program, "Kontierung")
      ' The defaults give a creditor range of 70000 to 99999. The clearance account starts empty
      ' and is marked with 874, whose text takes the account's label and the bounds 1 and 9999.
      Assert.Equal({"70000", "99999"}, {Page.txtBoxCreditorsNoCircleStart.Text, Page.txtBoxCreditorNoCircleEnd.Text})
      Assert.Equal(MessageText(Program, 874, "Verrechnungskonro", "1", "9999"), ErrorText(Page.txtBoxClearanceAccount))

      Dim Accounts = {Page.txtBoxScontoAccountFullVAT19, Page.txtBoxScontoAccountRedVAT7, Page.txtBoxScontoAccountFullVAT16,
                      Page.txtBoxScontoAccountRedVAT5, Page.txtBoxScontoAccountNoVAT, Page.txtBoxClearanceAccount, Page.txtBoxUnmappablesAccount}
      For i = 0 To Accounts.Length - 1
        ' The seven accounts get 4400 to 4406 in the order of the array, which the check after the
        ' restart relies on.
        Enter(Accounts(i), (4400 + i).ToString, Page.txtBoxScontoCostCenterNoVAT)
      Next
      ' An end of 69999 falls below the start of 70000. The error 866 is shown at the start box,
      ' not at the end box that was typed in.
      Enter(Page.txtBoxCreditorNoCircleEnd, "69999", Page.txtBoxScontoCostCenterNoVAT)
      Assert.Equal(MessageText(Program, 866), ErrorText(Page.txtBoxCreditorsNoCircleStart))
      Enter(Page.txtBoxCreditorNoCircleEnd, "89999", Page.txtBoxScontoCostCenterNoVAT)
      Assert.Equal("", ErrorText(Page.txtBoxCreditorsNoCircleStart))

      Program.Restart()
      Page = ShowPage(Of frmAccountSettings)(Program, "Kontierung")
      Assert.Equal("89999", Page.txtBoxCreditorNoCircleEnd.Text)
      ' The array still holds the text boxes of the page from before the restart, so each one is
      ' looked up by name on the new page.
      Assert.Equal({"4400", "4401", "4402", "4403", "4404", "4405", "4406"}, Accounts.Select(Function(a) CType(Page.Controls.Find(a.Name, True).Single, TextBox).Text).ToArray)
    End Using
  End Sub
End Class
