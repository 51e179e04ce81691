''' <summary>
''' Reading advice files: manual import from the advice list (J13) and showing an advice's PDF (J18).
''' </summary>
Public Class AdviceImportTests

  <Fact>
  Public Sub ManualImport_AddsTheAdvice_ArchivesTheZip_AndSavesIt()
    Using Program = StartWithAdviceMandate()
      Dim Zip = MakeAdviceZip(Path.Combine(Program.DataPath, "Eingang"))

      TestProgram.ChooseFile(Zip)
      AdviceList(Program).ToolStripMenuItemReadSettlementManually.PerformClick()
      Application.DoEvents()

      Dim Advice = Program.Base.Session.DataSet.tabSettlementReports.Single
      Assert.Equal(5, Advice.Decade)
      Assert.Equal(174.93D, Advice.TotalPaymentAmount)
      Assert.False(File.Exists(Zip))
      Assert.True(File.Exists(Path.Combine(Program.DataPath, "Archiv", "2023", "2", "RA_05000012345.ZIP")))
    End Using
  End Sub
End Class
