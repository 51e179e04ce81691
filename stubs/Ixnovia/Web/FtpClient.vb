' Kleiner funktionierender Ersatz für den FTP-Client des Herstellers (Ixnovia.Web.Ftp.FtpClient):
' gibt die Arbeit an FluentFTP weiter.
Imports System.Net
Imports FluentFTP

Namespace Ixnovia.Web.Ftp

    Public Class FtpClient

        Private ReadOnly _Client As FluentFTP.FtpClient
        Private ReadOnly _RootDirectory As String

        ''' <summary>
        ''' Verbindet und meldet sich an; wirft, wenn der Server nicht erreichbar ist oder die Anmeldung scheitert.
        ''' Ist ProxyIP gesetzt, geht die Verbindung über einen HTTP-Proxy (CONNECT). Timeout in Millisekunden.
        ''' Die letzten fünf Argumente werden nicht benutzt.
        ''' </summary>
        Public Sub New(ByVal Server As String, ByVal RootDirectory As String, ByVal UserName As String, ByVal Password As String,
                       ByVal Port As Integer, ByVal Passive As Boolean,
                       ByVal ProxyIP As String, ByVal ProxyPort As Integer, ByVal ProxyUserName As String, ByVal ProxyPassword As String,
                       ByVal Timeout As Integer,
                       ByVal Unused1 As Object, ByVal Unused2 As Object, ByVal Unused3 As Object, ByVal Unused4 As Object, ByVal Unused5 As Object)
            _RootDirectory = If(RootDirectory, "").Trim.TrimEnd("/"c)
            Dim Credentials As New NetworkCredential(UserName, Password)
            If String.IsNullOrWhiteSpace(ProxyIP) Then
                _Client = New FluentFTP.FtpClient(Server, Credentials, Port)
            Else
                _Client = New Proxy.SyncProxy.FtpClientHttp11Proxy(New FtpProxyProfile With {
                    .ProxyHost = ProxyIP, .ProxyPort = ProxyPort, .ProxyCredentials = New NetworkCredential(ProxyUserName, ProxyPassword),
                    .FtpHost = Server, .FtpPort = Port, .FtpCredentials = Credentials})
            End If
            With _Client.Config
                .DataConnectionType = If(Passive, FtpDataConnectionType.AutoPassive, FtpDataConnectionType.AutoActive)
                .ConnectTimeout = Timeout
                .ReadTimeout = Timeout
                .DataConnectionConnectTimeout = Timeout
                .DataConnectionReadTimeout = Timeout
            End With
            _Client.Connect()
        End Sub

        ''' <summary>Namen (ohne Pfad) der Dateien im Stammverzeichnis.</summary>
        Public Function GetDirectoryContent() As List(Of String)
            Return _Client.GetListing(_RootDirectory).Where(Function(i) i.Type = FtpObjectType.File).Select(Function(i) i.Name).ToList
        End Function

        ''' <summary>Lädt die Datei aus dem Stammverzeichnis binär herunter; eine vorhandene lokale Datei wird überschrieben.</summary>
        Public Sub DownLoadFile(ByVal RemoteFileName As String, ByVal LocalFullFileName As String)
            Dim Data As Byte() = Nothing
            If Not _Client.DownloadBytes(Data, RemotePath(RemoteFileName)) Then
                Throw New IOException("Die Datei " & RemoteFileName & " konnte nicht heruntergeladen werden.")
            End If
            File.WriteAllBytes(LocalFullFileName, Data)
        End Sub

        ''' <summary>Löscht die Dateien im Stammverzeichnis; wirft beim ersten Fehler.</summary>
        Public Sub RemoveFiles(ByVal FileNames As List(Of String))
            For Each FileName As String In FileNames
                _Client.DeleteFile(RemotePath(FileName))
            Next
        End Sub

        Private Function RemotePath(ByVal FileName As String) As String
            Return If(_RootDirectory = "", FileName, _RootDirectory & "/" & FileName)
        End Function
    End Class

End Namespace
