Imports System.Xml.Linq
Imports ixnoviaUniversal
Imports Microsoft.Win32

''' <summary>
''' The start: the licence file chosen after answering Yes to 807, and the update of a base
''' database and mandate file of an older version by IsZaltevexUpdater.
''' </summary>
Public Class StartUpdateTests

  ''' <summary>Builds the program as its start-up does, on the data folder, without starting it.</summary>
  Private Shared Sub Prepare(Program As TestProgram)
    Registry.CurrentUser.CreateSubKey(IsZaltevexBase.REGISTRYPATH).SetValue("DataPath", Program.DataPath)
    Program.Base = New IsZaltevexBase
    ' The window is only built: InitBase is left to the test, so answers and file choices can be
    ' queued before start-up asks for them.
    Program.MainWindow = New frmMain(Program.Base)
  End Sub

  <Fact>
  Public Sub NoLicence_Yes_ChoosesAFile_WhichIsRefused_AndAskedAgain()
    Dim LicenceFile = Path.Combine(Path.GetDirectoryName(GetType(IsZaltevexBase).Assembly.Location), IsZaltevexBase.ISAVISLICFILENAME)
    Using Program As New TestProgram
      Try
        Dim Chosen = Path.Combine(Program.DataPath, "Leer.LIC")
        ' An empty file is chosen, so the licence is refused and the chosen path appears in the
        ' second message shown.
        File.WriteAllText(Chosen, "")
        Prepare(Program)
        ' Answers are taken from the queue in order: Yes to 807, then No when the program asks
        ' again, then OK to 810.
        Messenger.Answers.Enqueue(MsgBoxResult.Yes)
        HostDialogs.ChooseFile(Chosen)
        Messenger.Answers.Enqueue(MsgBoxResult.No)
        Messenger.Answers.Enqueue(MsgBoxResult.Ok)
        Assert.True(Program.MainWindow.InitBase())
        Assert.Equal({807, 808, 810}, Program.ShownIDs.ToArray)
        Assert.Contains(Chosen, Messenger.ShownMessages(1))
        Assert.True(Program.Base.Licence.IsToIgnore)
      Finally
        ' Any licence file beside the assembly is removed, so later tests again start without a
        ' licence, as TestProgram.Start expects.
        File.Delete(LicenceFile)
      End Try
    End Using
  End Sub

  <Fact>
  Public Sub DatabaseOfVersion20_3_1_StartsUpdated()
    Using Program = StartWithMandate()
      ' Closing saves and releases the files, so they can be edited before the program starts
      ' again.
      Program.Close()
      Dim BaseFile = Path.Combine(Program.DataPath, "IsZaltevexDatabase.xml")
      Dim Base = XDocument.Load(BaseFile)
      Dim Ns = Base.Root.Name.Namespace
      Base.Root.Element(Ns + "tabDataBaseVersion").Element(Ns + "Version").Value = "20.3.1"
      Base.Root.Element(Ns + "tabGeneralSettings").Element(Ns + "FtpTimeout").Remove()
      Base.Save(BaseFile)
      Dim MandateFile = Path.Combine(Program.DataPath, "25.XML")
      Dim Mandate = XDocument.Load(MandateFile)
      Ns = Mandate.Root.Name.Namespace
      Mandate.Root.Element(Ns + "tabDataBaseVersion").Element(Ns + "Version").Value = "20.3.1"
      Mandate.Root.Element(Ns + "tabMandateSettings").Element(Ns + "SetttlementDeletePassword").Value = "ALT"
      Mandate.Root.Element(Ns + "tabPriretroSettings").Element(Ns + "ProxyPort").Remove()
      ' Before 20.6.1 the sconto fields had no rate in their names and there were none for 16 % and 5 %.
      Dim Accounts = Mandate.Root.Element(Ns + "tabAccountSettings")
      Accounts.Element(Ns + "ScontoAccountFullVAT19").Value = "4400"
      ' ToList takes a snapshot, because removing or renaming elements while enumerating the live
      ' sequence would change it.
      For Each Field In Accounts.Elements.Where(Function(f) f.Name.LocalName.StartsWith("Sconto")).ToList
        If Field.Name.LocalName.EndsWith("16") OrElse Field.Name.LocalName.EndsWith("5") Then
          Field.Remove()
        Else
          ' TrimEnd removes any trailing run of 1, 9 and 7: ScontoAccountFullVAT19 becomes
          ' ScontoAccountFullVAT, and a name ending in 7 loses the 7.
          Field.Name = Ns + Field.Name.LocalName.TrimEnd("1"c, "9"c, "7"c)
        End If
      Next
      Mandate.Save(MandateFile)

      Program.Start()
      Assert.Equal("22.10.1", Program.Base.DataBaseVersion)
      Assert.Equal(15000, Program.Base.GeneralSettings.GeneralSettingsRow.FtpTimeout)
      ' An empty list means the update left no subfolders in the data folder.
      Assert.Empty(Directory.GetDirectories(Program.DataPath))
      Program.MainWindow.OpenMandate(25)
      Dim Session = Program.Base.Session
      Assert.Equal("22.10.1", Session.DataBaseVersion)
      Assert.Equal(4400, Session.AccountSettings.AccountSettingsRow.ScontoAccountFullVAT19)
      ' The VAT16 field was removed above, so the update must create it, and its value is 0.
      Assert.Equal(0, Session.AccountSettings.AccountSettingsRow.ScontoAccountFullVAT16)
      Assert.Equal("ZALTEVEX_LÖSCHEN", Session.MandateSettings.SetttlementDeletePassword)
    End Using
  End Sub

  ''' <summary>
  ''' A mandate file of a version that this program does not update is not opened (829), and its lock
  ''' is released, so that the lock file no longer names it after the program ends.
  ''' </summary>
  <Fact>
  Public Sub MandateFileOfAnotherVersion_IsNotOpened_AndNotLeftLocked()
    Using Program = StartWithMandate()
      Program.Close()
      Dim MandateFile = Path.Combine(Program.DataPath, "25.XML")
      Dim Mandate = XDocument.Load(MandateFile)
      Mandate.Root.Element(Mandate.Root.Name.Namespace + "tabDataBaseVersion").Element(Mandate.Root.Name.Namespace + "Version").Value = "99.1.1"
      Mandate.Save(MandateFile)

      Program.Start()
      Dim Shown = ""
      HostDialogs.AnswerMsgBox("OK", Sub(t) Shown = t)
      Program.MainWindow.OpenMandate(25)
      Assert.Null(Program.Base.Session)
      Assert.StartsWith(Program.Base.Messenger.Message(829).Text("Datenbankversion der Session 99.1.1"), Shown)
      ' The lock file's path is read now, because Close sets Base to Nothing.
      Dim LockFile = Path.Combine(Program.DataPath, Program.Base.LockFileName)
      Program.Close()
      ' The test passes either when the lock file is gone or when it no longer names 25.XML.
      Assert.False(File.Exists(LockFile) AndAlso File.ReadAllText(LockFile).Contains("25.XML"))
    End Using
  End Sub

  <Fact>
  Public Sub DatabaseOfAVersionWithoutUpdate_EndsTheStartWithMessage2()
    Using Program As New TestProgram
      Program.Start()
      Program.Close()
      Dim BaseFile = Path.Combine(Program.DataPath, "IsZaltevexDatabase.xml")
      Dim Base = XDocument.Load(BaseFile)
      Base.Root.Element(Base.Root.Name.Namespace + "tabDataBaseVersion").Element(Base.Root.Name.Namespace + "Version").Value = "15.1.1"
      Base.Save(BaseFile)

      ' Prepare is used instead of Start, so no answers to 807 or 810 are queued.
      Prepare(Program)
      Dim Shown = ""
      HostDialogs.AnswerMsgBox("OK", Sub(t) Shown = t)
      Assert.False(Program.MainWindow.InitBase())
      Assert.Equal(Program.Base.Messenger.Message(2).Text("22.10.1"), Shown)
    End Using
  End Sub
End Class
