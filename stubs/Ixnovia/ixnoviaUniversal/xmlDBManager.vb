' Kleiner funktionierender Ersatz für den Teil "xmlDBManager" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' Datenverzeichnis bestimmen, Datenbankdatei sperren, als DataSet-XML (ohne Schema) lesen, anlegen, aktualisieren und speichern.
' Sperrdatei <DataPath>\<LockFileName>: <Locks><Lock File=".." User=".." Machine=".." ProcessID=".." Time=".."/>...</Locks>
Imports System.Xml.Linq
Imports Microsoft.Win32

Namespace ixnoviaUniversal
    Public Delegate Sub CreateDataBaseCallback(DataSetToFill As DataSet)
    Public Delegate Function UpdateDataBaseCallback(DataSetFileName As String, CurrentDataBaseVersion As String, RequiredDataBaseVersion As String) As Boolean

    Public Class xmlDBManager
        Implements IDisposable

        Private Const REGISTRYVALUENAME As String = "DataPath"

        Private ReadOnly _RegistryPath As String
        Private ReadOnly _CommandLinePath As String
        Private ReadOnly _DataSet As DataSet
        Private ReadOnly _DataBaseFileName As String
        Private ReadOnly _RequiredDataBaseVersion As String
        Private ReadOnly _LockFileName As String
        Private ReadOnly _CreateDataBase As CreateDataBaseCallback
        Private ReadOnly _UpdateDataBase As UpdateDataBaseCallback

        Private _DataPath As String = ""
        Private _HasLock As Boolean
        Private _IsReadonly As Boolean
        Private _IsDeleted As Boolean
        Private _DataBaseCreated As Boolean
        Private _Disposed As Boolean

        ''' <param name="RegistryPath">Schlüssel unter HKCU für den Wert "DataPath"; "" = Registry weder lesen noch schreiben.</param>
        ''' <param name="Unused">wird immer mit "" übergeben.</param>
        ''' <param name="CommandLinePath">Datenverzeichnis von der Kommandozeile; "" = aus der Registry bzw. erfragen.</param>
        ''' <param name="UpdateDataBase">darf Nothing sein: dann keine Versionsprüfung.</param>
        Public Sub New(RegistryPath As String, Unused As String, CommandLinePath As String, DataSet As DataSet, DataBaseFileName As String,
                       RequiredDataBaseVersion As String, LockFileName As String, CreateDataBase As CreateDataBaseCallback, UpdateDataBase As UpdateDataBaseCallback)
            _RegistryPath = RegistryPath
            _CommandLinePath = CommandLinePath
            _DataSet = DataSet
            _DataBaseFileName = DataBaseFileName
            _RequiredDataBaseVersion = RequiredDataBaseVersion
            _LockFileName = LockFileName
            _CreateDataBase = CreateDataBase
            _UpdateDataBase = UpdateDataBase
        End Sub

#Region " Eigenschaften "
        ''' <summary>Von einem anderen gesperrte Datei schreibgeschützt laden (IsReadonly).</summary>
        Public Property LoadWhenLocked As Boolean
        ''' <summary>Bei fremder Sperre ohne Meldung DataBaseIsLockedException werfen.</summary>
        Public Property ThrowExceptionWhenLocked As Boolean
        ''' <summary>Ohne Wirkung (keine Fortschrittsanzeige).</summary>
        Public Property EnableProgressForms As Boolean
        Public Property CreateIfDoesntExist As Boolean = True
        ''' <summary>Ohne Wirkung (keine Fortschrittsanzeige).</summary>
        Public Property MinimumShowTime As Integer
        Public Property AutoBackupFileName As String = ""

        ''' <summary>Datenverzeichnis ohne abschließendes "\".</summary>
        Public ReadOnly Property DataPath As String
            Get
                Return _DataPath
            End Get
        End Property
        Public ReadOnly Property DataBaseCreated As Boolean
            Get
                Return _DataBaseCreated
            End Get
        End Property
        Public ReadOnly Property IsReadonly As Boolean
            Get
                Return _IsReadonly
            End Get
        End Property
        Public ReadOnly Property IsDeleted As Boolean
            Get
                Return _IsDeleted
            End Get
        End Property

        Private ReadOnly Property DataFileName As String
            Get
                Return Path.Combine(_DataPath, _DataBaseFileName)
            End Get
        End Property
        Private ReadOnly Property LockFileFullName As String
            Get
                Return Path.Combine(_DataPath, _LockFileName)
            End Get
        End Property
#End Region

#Region " Laden, Speichern, Löschen "
        ''' <summary>Datenverzeichnis bestimmen, sperren, lesen (oder anlegen), Version prüfen bzw. aktualisieren.</summary>
        Public Sub Load()
            DetermineDataPath()
            Lock()
            Try
                If File.Exists(DataFileName) Then
                    ReadDataFile()
                ElseIf CreateIfDoesntExist Then
                    CreateDataFile()
                Else
                    Throw New FileNotFoundException("Datenbankdatei nicht gefunden.", DataFileName)
                End If
                CheckVersion()
            Catch
                Try
                    ReleaseLock()
                Catch
                End Try
                Throw
            End Try
        End Sub

        ''' <summary>Im Notfall (Emergency) werden Fehler verschluckt.</summary>
        Public Sub Save(Emergency As Boolean)
            If _IsReadonly OrElse _IsDeleted Then Return
            Try
                _DataSet.WriteXml(DataFileName, XmlWriteMode.IgnoreSchema)
            Catch When Emergency
            End Try
        End Sub

        ''' <summary>Kopiert die Datenbankdatei nach DataPath\AutoBackupFileName (überschreibt).</summary>
        Public Sub AutoBackUp()
            File.Copy(DataFileName, Path.Combine(_DataPath, AutoBackupFileName), True)
        End Sub

        ''' <summary>Löscht die Datenbankdatei und die eigene Sperre.</summary>
        Public Sub Delete()
            File.Delete(DataFileName)
            _IsDeleted = True
            ReleaseLock()
        End Sub

        Public Sub Close()
            ReleaseLock()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _Disposed Then Return
            _Disposed = True
            Try
                ReleaseLock()
            Catch
            End Try
        End Sub

        Private Sub DetermineDataPath()
            If _DataPath <> "" Then Return
            Dim Folder = _CommandLinePath
            If String.IsNullOrEmpty(Folder) AndAlso Not String.IsNullOrEmpty(_RegistryPath) Then
                Using Key = Registry.CurrentUser.OpenSubKey(_RegistryPath)
                    If Key IsNot Nothing Then Folder = CStr(Key.GetValue(REGISTRYVALUENAME, ""))
                End Using
            End If
            If String.IsNullOrEmpty(Folder) Then
                Using Dialog As New FolderBrowserDialog With {.Description = "Datenverzeichnis auswählen"}
                    If Dialog.ShowDialog() <> DialogResult.OK Then
                        Throw New UserAbortedException("Auswahl des Datenverzeichnisses abgebrochen.")
                    End If
                    Folder = Dialog.SelectedPath
                End Using
                If Not String.IsNullOrEmpty(_RegistryPath) Then
                    Using Key = Registry.CurrentUser.CreateSubKey(_RegistryPath)
                        Key.SetValue(REGISTRYVALUENAME, Folder)
                    End Using
                End If
            End If
            _DataPath = Folder.TrimEnd("\"c, "/"c)
            Directory.CreateDirectory(_DataPath)
        End Sub

        Private Sub ReadDataFile()
            _DataSet.Clear()
            _DataSet.ReadXml(DataFileName, XmlReadMode.IgnoreSchema)
        End Sub

        Private Sub CreateDataFile()
            Try
                _DataSet.Clear()
                _CreateDataBase(_DataSet)
                _DataSet.WriteXml(DataFileName, XmlWriteMode.IgnoreSchema)
            Catch ex As Exception
                Throw New DataBaseCreateException(ex.Message, ex)
            End Try
            _DataBaseCreated = True
        End Sub

        ''' <summary>Nur mit Update-Callback: bei abweichender Version aktualisieren und neu lesen.</summary>
        Private Sub CheckVersion()
            If _UpdateDataBase Is Nothing OrElse CurrentVersion() = _RequiredDataBaseVersion Then Return
            Try
                _UpdateDataBase(DataFileName, CurrentVersion(), _RequiredDataBaseVersion)
                ReadDataFile()
            Catch ex As Exception
                Throw New DataBaseUpdateException(ex.Message, ex)
            End Try
            If CurrentVersion() <> _RequiredDataBaseVersion Then
                Throw New DataBaseUpdateException("Datenbankversion " & CurrentVersion() & " statt " & _RequiredDataBaseVersion & ".")
            End If
        End Sub

        Private Function CurrentVersion() As String
            Dim Table = _DataSet.Tables("tabDataBaseVersion")
            If Table Is Nothing OrElse Table.Rows.Count = 0 Then Return ""
            Return Table.Rows(0)("Version").ToString
        End Function
#End Region

#Region " Sperren "
        ''' <summary>Entfernt alle Einträge der Sperrdatei.</summary>
        Public Sub UnlockAll()
            Try
                File.Delete(LockFileFullName)
            Catch ex As Exception
                Throw New DataBaseCanNotUnlockException(ex.Message, ex)
            End Try
            _HasLock = False
        End Sub

        Private Sub Lock()
            Dim Locks As XDocument
            Try
                Locks = ReadLocks()
            Catch ex As Exception
                Throw New DataBaseCanNotLockException(ex.Message, ex)
            End Try
            Dim Entry = FindEntry(Locks)
            If Entry IsNot Nothing AndAlso Not IsOwn(Entry) Then
                If LoadWhenLocked Then
                    _IsReadonly = True
                    Return
                End If
                Dim Text = String.Format("Die Datenbank {0} ist seit {1} durch Benutzer {2} auf Rechner {3} (Prozess {4}) gesperrt.",
                                         _DataBaseFileName, Entry.@Time, Entry.@User, Entry.@Machine, Entry.@ProcessID)
                If Not ThrowExceptionWhenLocked Then
                    ' Die Testnaht des Messengers beantwortet auch diese Meldung.
                    Messenger.ShownMessages.Add("Lock: " & Text)
                    If Messenger.Answers.Count > 0 Then
                        Messenger.Answers.Dequeue()
                    ElseIf Not Messenger.Unattended Then
                        MsgBox(Text, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "IsZaltevex")
                    End If
                End If
                Throw New DataBaseIsLockedException(Text)
            End If
            Try
                If Entry IsNot Nothing Then Entry.Remove()
                Locks.Root.Add(New XElement("Lock",
                                            New XAttribute("File", _DataBaseFileName),
                                            New XAttribute("User", Environment.UserName),
                                            New XAttribute("Machine", Environment.MachineName),
                                            New XAttribute("ProcessID", System.Diagnostics.Process.GetCurrentProcess.Id),
                                            New XAttribute("Time", Date.Now.ToString("dd.MM.yyyy HH:mm:ss"))))
                Locks.Save(LockFileFullName)
            Catch ex As Exception
                Throw New DataBaseCanNotLockException(ex.Message, ex)
            End Try
            _HasLock = True
        End Sub

        Private Sub ReleaseLock()
            If Not _HasLock Then Return
            Try
                Dim Locks = ReadLocks()
                Dim Entry = FindEntry(Locks)
                If Entry IsNot Nothing AndAlso IsOwn(Entry) Then Entry.Remove()
                If Locks.Root.HasElements Then
                    Locks.Save(LockFileFullName)
                Else
                    File.Delete(LockFileFullName)
                End If
            Catch ex As Exception
                Throw New DataBaseCanNotUnlockException(ex.Message, ex)
            End Try
            _HasLock = False
        End Sub

        Private Function ReadLocks() As XDocument
            If File.Exists(LockFileFullName) Then Return XDocument.Load(LockFileFullName)
            Return New XDocument(New XElement("Locks"))
        End Function

        Private Function FindEntry(Locks As XDocument) As XElement
            Return Locks.Root.Elements("Lock").FirstOrDefault(Function(e) String.Equals(e.@File, _DataBaseFileName, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Ein Eintrag dieses Prozesses zählt als eigene Sperre.</summary>
        Private Shared Function IsOwn(Entry As XElement) As Boolean
            Return String.Equals(Entry.@Machine, Environment.MachineName, StringComparison.OrdinalIgnoreCase) AndAlso
                   Entry.@ProcessID = System.Diagnostics.Process.GetCurrentProcess.Id.ToString
        End Function
#End Region

#Region " Ausnahmen "
        Public Class DataBaseCanNotLockException
            Inherits Exception
            Public Sub New(Message As String, Optional Inner As Exception = Nothing)
                MyBase.New(Message, Inner)
            End Sub
        End Class
        Public Class DataBaseCanNotUnlockException
            Inherits Exception
            Public Sub New(Message As String, Optional Inner As Exception = Nothing)
                MyBase.New(Message, Inner)
            End Sub
        End Class
        Public Class UserAbortedException
            Inherits Exception
            Public Sub New(Message As String, Optional Inner As Exception = Nothing)
                MyBase.New(Message, Inner)
            End Sub
        End Class
        Public Class DataBaseUpdateException
            Inherits Exception
            Public Sub New(Message As String, Optional Inner As Exception = Nothing)
                MyBase.New(Message, Inner)
            End Sub
        End Class
        Public Class DataBaseCreateException
            Inherits Exception
            Public Sub New(Message As String, Optional Inner As Exception = Nothing)
                MyBase.New(Message, Inner)
            End Sub
        End Class
        Public Class DataBaseIsLockedException
            Inherits Exception
            Public Sub New(Message As String, Optional Inner As Exception = Nothing)
                MyBase.New(Message, Inner)
            End Sub
        End Class
#End Region
    End Class
End Namespace
