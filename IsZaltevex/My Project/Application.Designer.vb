Namespace My
  ''' <summary>
  ''' Program start: Startup builds the central IsZaltevexBase (message file) and the main window,
  ''' which hooks the base events before it calls Init; a failed start cancels the run.
  ''' </summary>
  Partial Friend Class MyApplication
    Private _Base As IsZaltevexBase = Nothing
    Private _MainWindow As frmMain = Nothing

    Public Sub New()
      MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
      Me.IsSingleInstance = False
      Me.EnableVisualStyles = True
      Me.SaveMySettingsOnExit = False
      Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
    End Sub

    Private Sub MyApplication_Startup(sender As Object, e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
      Global.System.Windows.Forms.Application.AddMessageFilter(New MessageBoxCharFilter)
      Try
        _Base = New IsZaltevexBase
      Catch ex As ApplicationException
        ' Ohne Meldungsdatei gibt es noch keinen Messenger
        MsgBox(ex.Message, MsgBoxStyle.Critical, "IsZaltevex")
        e.Cancel = True
        Return
      End Try
      _MainWindow = New frmMain(_Base)
      e.Cancel = Not _MainWindow.InitBase()
    End Sub

    Protected Overrides Sub OnCreateMainForm()
      Me.MainForm = _MainWindow
    End Sub

    Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
      _Base.Dispose()
    End Sub
  End Class
End Namespace
