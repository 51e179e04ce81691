Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A real FTP server for the tests (Debian's python3-pyftpdlib) on 127.0.0.1 on a free port, with a
''' temporary root, the user and password that SetUpMandate enters, and write access. The files
''' the program fetches lie in Folder, the default root directory "ausgabe".
''' </summary>
Friend Class FtpServer
  Implements IDisposable

  Friend Const USER As String = "priretro"
  Friend Const PASSWORD As String = "geheim"

  Friend ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "IsZaltevexFtp_" & Guid.NewGuid.ToString("N"))
  Friend ReadOnly Folder As String = Path.Combine(Root, "ausgabe")
  Friend ReadOnly Port As Integer
  Private ReadOnly _Process As Process

  Friend Sub New()
    Directory.CreateDirectory(Folder)
    Dim Listener As New TcpListener(IPAddress.Loopback, 0)
    Listener.Start()
    Port = CType(Listener.LocalEndpoint, IPEndPoint).Port
    Listener.Stop()
    _Process = Process.Start(New ProcessStartInfo("/usr/bin/python3",
      String.Format("-m pyftpdlib -i 127.0.0.1 -p {0} -u {1} -P {2} -d ""{3}"" -w", Port, USER, PASSWORD, Root)) With {
      .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
    _Process.BeginErrorReadLine()
    _Process.BeginOutputReadLine()
    Dim Waited = Stopwatch.StartNew
    Do
      Try
        Using Client As New TcpClient("127.0.0.1", Port)
        End Using
        Exit Do
      Catch ex As SocketException
        If _Process.HasExited OrElse Waited.ElapsedMilliseconds > 10000 Then Throw New InvalidOperationException("Der FTP-Server antwortet nicht.", ex)
        Threading.Thread.Sleep(100)
      End Try
    Loop
  End Sub

  ''' <summary>Names of the files in Folder, sorted.</summary>
  Friend Function Files() As String()
    Return Directory.GetFiles(Folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray
  End Function

  ''' <summary>Points the open mandate's Priretro FTP settings at this server.</summary>
  Friend Sub SetUp(Program As TestProgram)
    With Program.Base.Session.PriretroSettings.PriretroSettingsRow
      .FTPServer = "127.0.0.1"
      .FTPPort = Port
    End With
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    If Not _Process.HasExited Then _Process.Kill()
    _Process.WaitForExit()
    _Process.Dispose()
    Try
      Directory.Delete(Root, True)
    Catch
    End Try
  End Sub
End Class
