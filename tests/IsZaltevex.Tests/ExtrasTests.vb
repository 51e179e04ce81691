Imports ixnoviaUniversal

''' <summary>
''' The Extras menu of the main window: general settings, licence information and internal functions.
''' </summary>
Public Class ExtrasTests

  <Fact>
  Public Sub GeneralSettings_RefuseAProxyUserWithoutProxyAddress_CancelRejects_OkKeeps()
    Using Program As New TestProgram
      Program.Start()
      Dim UserError = ""
      ' The answer is registered before the menu click that shows the settings window.
      TestProgram.AnswerDialog(Of frmGeneralSettings)(
        Sub(d)
          ' Enter moves focus from one field to the next, so the user name is validated on leaving
          ' it; with no proxy address set, it gets the error of message 832.
          Enter(d.txtProxyUserName, "benutzer", d.txtProxyPort)
          UserError = ErrorText(d.txtProxyUserName)
          d.Cancel_Button.PerformClick()
        End Sub)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Program.MainWindow.ToolStripMenuItemGeneralSettings.PerformClick()
      ' Cancel does not store the rejected user name, so the setting stays empty.
      Assert.Equal({807, 810, 832}, Program.ShownIDs.ToArray)
      Assert.Equal(MessageText(Program, 832), UserError)
      Assert.Equal("", Program.Base.GeneralSettings.GeneralSettingsRow.ProxyUserName)

      TestProgram.AnswerDialog(Of frmGeneralSettings)(
        Sub(d)
          ' Closing the window instead of pressing OK discards the FTP timeout entered here.
          Enter(d.txtFTPTimeout, "31000", d.txtProxyIP)
          d.Close()
        End Sub)
      Program.MainWindow.ToolStripMenuItemGeneralSettings.PerformClick()
      Assert.NotEqual(31000, Program.Base.GeneralSettings.GeneralSettingsRow.FtpTimeout)

      TestProgram.AnswerDialog(Of frmGeneralSettings)(
        Sub(d)
          ' The proxy address and port are entered before the user name, so the user name now
          ' passes, and OK stores all five values.
          Enter(d.txtIxnoviaWebServicesTimeOut, "20000", d.txtFTPTimeout)
          Enter(d.txtFTPTimeout, "30000", d.txtProxyIP)
          Enter(d.txtProxyIP, "127.0.0.1", d.txtProxyPort)
          Enter(d.txtProxyPort, "3128", d.txtProxyUserName)
          Enter(d.txtProxyUserName, "benutzer", d.txtProxyPasswort)
          d.OK_Button.PerformClick()
        End Sub)
      Program.MainWindow.ToolStripMenuItemGeneralSettings.PerformClick()
      ' Closing and starting again reads the settings back from storage, so the comparison sees
      ' what was saved, converted to strings.
      Program.Close()
      Program.Start()
      With Program.Base.GeneralSettings.GeneralSettingsRow
        Assert.Equal({"20000", "30000", "127.0.0.1", "3128", "benutzer"}, {.ixnoviaWebServicesTimeout.ToString, .FtpTimeout.ToString, .ProxyIP, .ProxyPort.ToString, .ProxyUserName})
      End With
    End Using
  End Sub

  <Fact>
  Public Sub LicenceInfo_RefusesAFileThatIsNoLicence_AndAMadeUpBridgingCode()
    Using Program As New TestProgram
      Program.Start()
      Dim ProgramFolder = Path.GetDirectoryName(GetType(IsZaltevexBase).Assembly.Location)
      Dim NoLicence = Path.Combine(Program.DataPath, "Fremd.LIC")
      File.WriteAllText(NoLicence, "keine Lizenz")
      Dim CustomerShown = ""
      TestProgram.AnswerDialog(Of dlgLicenceInfo)(
        Sub(d)
          ' Customer number and name are joined, so "0" below means number 0 with an empty name.
          CustomerShown = d.LabelCustomerNoInfo.Text & d.LabelCustomerNameInfo.Text
          ' The chosen file holds plain text, so reading it as a licence must fail with a message
          ' answered by the queued OK.
          HostDialogs.ChooseFile(NoLicence)
          Messenger.Answers.Enqueue(MsgBoxResult.Ok)
          d.ToolStripButtonReadLicenceFile.PerformClick()
          ' A made-up bridging code is typed into the input box and must also be refused with a
          ' message.
          HostDialogs.EnterInInputBox("Temporäre Lizenzüberbrückung", "0815-4711")
          Messenger.Answers.Enqueue(MsgBoxResult.Ok)
          d.ToolStripButtonGetLicenceBridgingCode.PerformClick()
          d.OK.PerformClick()
        End Sub)
      Program.MainWindow.ToolStripMenuItemLicenceInfo.PerformClick()
      Assert.Equal("0", CustomerShown)
      Assert.Equal({807, 810, 808, 939}, Program.ShownIDs.ToArray)
      ' Neither the licence file nor its backup may be written into the program folder, and the
      ' customer number stays 0.
      Assert.False(File.Exists(Path.Combine(ProgramFolder, IsZaltevexBase.ISAVISLICFILENAME)))
      Assert.False(File.Exists(Path.Combine(ProgramFolder, IsZaltevexBase.ISAVISBACKUPLICFILENAME)))
      Assert.Equal(0, Program.Base.Licence.CustomerNo)
    End Using
  End Sub

  <Fact>
  Public Sub InternalFunctions_OpenWithTheImperatorPasswordOnly_AndSetTheSwitches()
    Using Program = StartWithMandate()
      Dim Item = Program.MainWindow.ToolStripMenuItemInternalFunctions
      ' The menu item is hidden by default, so it is made available to be clicked.
      Assert.False(Item.Available)
      Item.Available = True

      ' A wrong password shows 703 and does not switch imperator mode on.
      TestProgram.EnterText("Kaiser")
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Item.PerformClick()
      Assert.Equal(703, Program.ShownIDs.Last)
      Assert.False(Program.Base.ImperatorModusIsActive)

      Dim DebugFolder = Path.Combine(Program.DataPath, "Debug")
      Dim Tables As New List(Of String)
      Dim ShownAtOpen As New List(Of Boolean)
      Dim ActiveWhileOpen = False
      TestProgram.EnterText(Program.Base.ImperatorPassword)
      TestProgram.AnswerDialog(Of frmInternalFunctions)(
        Sub(f)
          ActiveWhileOpen = Program.Base.ImperatorModusIsActive
          For Each Button In {f.ButtonShowBaseDataSet, f.ButtonShowSessionDataset}
            TestProgram.AnswerDialog(Of frmInternalTables)(
              Sub(t)
                ' Records whether the combo box at opening names the table the grid shows; TryCast
                ' yields "" when the source is not a DataTable.
                ShownAtOpen.Add(t.ToolStripComboBoxTables.Text = If(TryCast(t.DataGridView1.DataSource, DataTable)?.TableName, ""))
                ' Selecting the last entry changes the grid's table, whose DataSet name tells
                ' which data set each button opened.
                t.ToolStripComboBoxTables.SelectedIndex = t.ToolStripComboBoxTables.Items.Count - 1
                Tables.Add(CType(t.DataGridView1.DataSource, DataTable).DataSet.DataSetName)
                t.Close()
              End Sub)
            Button.PerformClick()
          Next
          f.chkIgnoreLicence.Checked = False
          f.CheckBoxLogDatevCalls.Checked = True
          f.CheckBoxDoNoDeleteFTPFiles.Checked = True
          f.CheckBoxCreateSettlementFileReadLog.Checked = True
          Enter(f.TextBoxDebugImportFolder, DebugFolder, f.ButtonOKHoldImperator)
          ' ButtonOKHoldImperator closes the dialog with imperator mode kept on, shown by the
          ' window title's suffix.
          f.ButtonOKHoldImperator.PerformClick()
        End Sub)
      Item.PerformClick()
      Assert.True(ActiveWhileOpen)
      Assert.Equal({"dtsIsZaltevexBase", "dtsIsZaltevexSession"}, Tables.ToArray)
      Assert.Equal({True, True}, ShownAtOpen.ToArray)
      Assert.True(Program.Base.ImperatorModusIsActive)
      Assert.EndsWith("[Imperator]", Program.MainWindow.Text)
      Assert.False(Program.Base.Licence.IsToIgnore)
      Assert.True(Program.Base.Session.LogDatevCalls AndAlso Program.Base.DoNoDeleteFTPFiles AndAlso Program.Base.CreateSettlementFileReadLog)

      TestProgram.EnterText(Program.Base.ImperatorPassword)
      ' Plain OK with the right password switches imperator mode off again.
      TestProgram.AnswerDialog(Of frmInternalFunctions)(Sub(f) f.OK_Button.PerformClick())
      Item.PerformClick()
      Assert.False(Program.Base.ImperatorModusIsActive)

      ' After a restart the debug import folder must come back from the mandate settings, so it
      ' was persisted.
      Program.Restart()
      Assert.Equal(DebugFolder, Program.Base.Session.MandateSettings.DebugImportFolder)
    End Using
  End Sub
End Class
