Imports ixnoviaUniversal

''' <summary>
''' The Extras menu of the main window: general settings, licence information and internal functions.
''' </summary>
Public Class ExtrasTests

  <Fact>
  Public Sub GeneralSettings_RefuseAProxyUserWithoutProxyAddress_CancelRejects_OkKeeps()
    Using Program As New TestProgram
      Program.Start()
      TestProgram.AnswerDialog(Of frmGeneralSettings)(
        Sub(d)
          Enter(d.txtProxyUserName, "benutzer", d.txtProxyPort)
          d.Cancel_Button.PerformClick()
        End Sub)
      Messenger.Answers.Enqueue(MsgBoxResult.Ok)
      Program.MainWindow.ToolStripMenuItemGeneralSettings.PerformClick()
      Assert.Equal({807, 810, 832}, Program.ShownIDs.ToArray)
      Assert.Equal("", Program.Base.GeneralSettings.GeneralSettingsRow.ProxyUserName)

      TestProgram.AnswerDialog(Of frmGeneralSettings)(
        Sub(d)
          Enter(d.txtIxnoviaWebServicesTimeOut, "20000", d.txtFTPTimeout)
          Enter(d.txtFTPTimeout, "30000", d.txtProxyIP)
          Enter(d.txtProxyIP, "127.0.0.1", d.txtProxyPort)
          Enter(d.txtProxyPort, "3128", d.txtProxyUserName)
          Enter(d.txtProxyUserName, "benutzer", d.txtProxyPasswort)
          d.OK_Button.PerformClick()
        End Sub)
      Program.MainWindow.ToolStripMenuItemGeneralSettings.PerformClick()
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
          CustomerShown = d.LabelCustomerNoInfo.Text & d.LabelCustomerNameInfo.Text
          HostDialogs.ChooseFile(NoLicence)
          Messenger.Answers.Enqueue(MsgBoxResult.Ok)
          d.ToolStripButtonReadLicenceFile.PerformClick()
          HostDialogs.EnterInInputBox("Temporäre Lizenzüberbrückung", "0815-4711")
          Messenger.Answers.Enqueue(MsgBoxResult.Ok)
          d.ToolStripButtonGetLicenceBridgingCode.PerformClick()
          d.OK.PerformClick()
        End Sub)
      Program.MainWindow.ToolStripMenuItemLicenceInfo.PerformClick()
      Assert.Equal("0", CustomerShown)
      Assert.Equal({807, 810, 808, 939}, Program.ShownIDs.ToArray)
      Assert.False(File.Exists(Path.Combine(ProgramFolder, IsZaltevexBase.ISAVISLICFILENAME)))
      Assert.False(File.Exists(Path.Combine(ProgramFolder, IsZaltevexBase.ISAVISBACKUPLICFILENAME)))
      Assert.Equal(0, Program.Base.Licence.CustomerNo)
    End Using
  End Sub
End Class
