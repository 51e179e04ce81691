' Migrates an XML-stored main DataSet and one XML file per mandate from an older schema version,
' step by step, up to a required version. Update reads the main file and collects mandate IDs from
' tabMandateList. It then deletes the _SIC files, copies every file in the data folder into a
' backup folder and runs a chain of version steps. Each step rewrites every mandate file,
' refreshes its _SIC copy and stamps the new version into the main DataSet's tabDataBaseVersion.
' If any step throws, or the chain stops short of the required version, the backed-up files are
' copied back and the exception is rethrown; on success the main file is written and the backup
' folder is deleted. The folder comes from _IsZaltevexBase.DataPath, and Update must set the two
' version fields before BackupData runs, because they form the backup folder name.
Option Explicit On
Option Strict On
Imports System.IO

Friend Class IsZaltevexUpdater
    ''' <summary>
    ''' Supplies DataPath, the one folder that every file read, write, delete, backup and restore in
    ''' this class works in.
    ''' </summary>
    Private _IsZaltevexBase As IsZaltevexBase = Nothing
    ''' <summary>
    ''' Set by Update before BackupData runs; with _RequiredVersion it forms the backup folder name,
    ''' for example BackUp_19_2_1_22_10_1.
    ''' </summary>
    Private _FromVersion As String = ""
    Private _RequiredVersion As String = ""
    Friend Sub New(IsZaltevexBase As IsZaltevexBase)
        _IsZaltevexBase = IsZaltevexBase
    End Sub
    ''' <summary>
    ''' Linear, case-insensitive scan of the column names, so "proxyport" matches a column named
    ''' "ProxyPort". It returns False for a table with no columns, and throws NullReferenceException
    ''' when Table is Nothing, for example when a caller looked up a table that is not in the
    ''' DataSet.
    ''' </summary>
    Private Function ColumnExists(Table As DataTable, ColumnName As String) As Boolean
        Dim bReturn As Boolean = False
        ' The parameter is upper-cased once here, so each comparison below only has to upper-case
        ' the column's own name.
        ColumnName = ColumnName.ToUpper
        For Each TableColumn As DataColumn In Table.Columns
            If TableColumn.ColumnName.ToUpper = ColumnName Then
                bReturn = True
                Exit For
            End If
        Next
        Return bReturn
    End Function
    ''' <summary>
    ''' DataSet.Tables(name) returns Nothing for an absent table, so reading .Rows then throws and
    ''' the Catch turns that into False. Any other exception, including a Nothing DataSet, also
    ''' yields False rather than propagating.
    ''' </summary>
    Private Function TableExists(DataSet As DataSet, TableName As String) As Boolean
        Dim bReturn As Boolean = True
        Try
            Dim iRowCount As Integer = DataSet.Tables(TableName).Rows.Count
        Catch ex As Exception
            bReturn = False
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' This runs before the backup so the per-mandate _SIC copies are not copied into it. The match
    ''' is case-insensitive and is made on the file name only, not on the folder part of the path.
    ''' </summary>
    Private Sub CleanDataPath(DataPath As String)
        ' Only top-level files are listed, so the backup subfolder is not searched. A missing
        ' DataPath makes GetFiles throw DirectoryNotFoundException, which leaves Update before any
        ' backup has been made.
        Dim astrFiles() As String = System.IO.Directory.GetFiles(DataPath)
        If Not IsNothing(astrFiles) Then
            If astrFiles.Length > 0 Then
                For Each strFileName As String In astrFiles
                    ' For example "12_SIC.XML" matches and "12.XML" does not. Any other file whose
                    ' name contains "_sic" in any letter case is deleted too.
                    If System.IO.Path.GetFileName(strFileName).ToUpper.Contains("_SIC") Then
                        System.IO.File.Delete(strFileName)
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one version step ran. When CurrentDataBaseVersion already equals
    ''' RequiredDataBaseVersion and no step matches it, the main file is still read, backed up and
    ''' rewritten, and the result is False. A starting version that matches no step and differs from
    ''' the required one reaches the throw below, which restores the backup.
    ''' </summary>
    Friend Function Update(DataSetFileName As String, ByVal CurrentDataBaseVersion As String, RequiredDataBaseVersion As String) As Boolean
        ' bDoUpdate is never set to False here, so every If bDoUpdate block below runs.
        Dim bVersionChanged As Boolean = False, bDoUpdate As Boolean = True

        Dim TempDataSet As DataSet = Nothing, strBackUpDirectory As String = ""
        Dim strVersion As String = ""

        Dim MandateList As New List(Of Integer)

        ' These must be stored before BackupData, which reads them to name its folder.
        _FromVersion = CurrentDataBaseVersion
        _RequiredVersion = RequiredDataBaseVersion

        If bDoUpdate Then
            'Auszulesende Tabellen prüfen
            TempDataSet = New DataSet
            ' This read happens outside the Try, so a missing or unreadable main file throws
            ' before anything on disk has been deleted or copied.
            TempDataSet.ReadXml(DataSetFileName)
            MandateList = New List(Of Integer)
            If TableExists(TempDataSet, "tabMandateList") Then
                ' Convert.ToInt32 throws on a null or non-numeric MandateID, which also happens
                ' before any file is changed. The list is built once and passed to every step, and
                ' each step sorts it in place.
                For Each Mandat As DataRow In TempDataSet.Tables("tabMandateList").Rows
                    MandateList.Add(Convert.ToInt32(Mandat("MandateID")))
                Next
            End If
        End If

        ' Because the deletion happens before the backup is taken, a later restore does not bring
        ' the deleted _SIC files back.
        CleanDataPath(_IsZaltevexBase.DataPath)

        'DB-Dateien sichern
        If bDoUpdate Then
            ' The returned folder path is what both RestoreBackupData and ClearBackupData later
            ' work on.
            strBackUpDirectory = BackupData()
        End If

        'Updates durchführen
        If bDoUpdate Then
            Try

            ' CurrentDataBaseVersion is ByVal, so reassigning it only affects this method. Each If
            ' tests the value that the previous step has just set, so one call runs a contiguous
            ' run of steps. For example, a start of "19.2.1" skips the first three steps and then
            ' runs 19.2.1→20.3.1, 20.3.1→20.6.1, 20.6.1→22.5.1 and 22.5.1→22.10.1, ending at
            ' "22.10.1". A new step must be placed after the If that ends at its starting version.
            If CurrentDataBaseVersion = "16.8.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_16_8_1_To_17_10_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "17.10.1"
                bVersionChanged = True
            End If
            If CurrentDataBaseVersion = "17.10.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_17_10_1_To_17_12_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "17.12.1"
                bVersionChanged = True
            End If
            If CurrentDataBaseVersion = "17.12.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_17_12_1_To_19_2_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "19.2.1"
                bVersionChanged = True
            End If
            If CurrentDataBaseVersion = "19.2.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_19_2_1_To_20_3_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "20.3.1"
                bVersionChanged = True
            End If
            If CurrentDataBaseVersion = "20.3.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_20_3_1_To_20_6_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "20.6.1"
                bVersionChanged = True
            End If
            If CurrentDataBaseVersion = "20.6.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_20_6_1_To_22_5_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "22.5.1"
                bVersionChanged = True
            End If
            If CurrentDataBaseVersion = "22.5.1" Then
                If strVersion.Length = 0 Then
                    strVersion = CurrentDataBaseVersion
                End If
                Update_22_5_1_To_22_10_1(TempDataSet, MandateList)
                CurrentDataBaseVersion = "22.10.1"
                bVersionChanged = True
            End If

            If bDoUpdate Then
                ' This is an exact string comparison. Starting at "22.10.1" with a required
                ' version of "23.1.1" runs no step and throws here.
                If CurrentDataBaseVersion <> RequiredDataBaseVersion Then
                    Throw New ApplicationException("Die Datenbank konnte nicht von Version " & CurrentDataBaseVersion & " auf die Version " & RequiredDataBaseVersion & " aktualisiert werden!")
                End If
            End If

            If bDoUpdate Then
                ' All pending row states in the main DataSet, including tables and rows added by
                ' the steps, are committed before the main file is overwritten.
                TempDataSet.AcceptChanges()
                TempDataSet.WriteXml(DataSetFileName)
                TempDataSet.Dispose()
            End If
            Catch
                ' Every backed-up file is copied back over DataPath, including the main file and
                ' any mandate files that earlier steps have already rewritten, and the backup
                ' folder is then removed. Throw rethrows the original exception with its stack. If
                ' the restore itself throws, that new exception leaves the method instead.
                RestoreBackupData(strBackUpDirectory)
                Throw
            End Try
        End If


        ' The backup is removed only after the main store was written. An exception in BackupData
        ' leaves the backup folder in DataPath; one during the steps restores the files from it.
        If bDoUpdate Then
            'Backup löschen
            ClearBackupData(strBackUpDirectory)
        End If

        Return bVersionChanged
    End Function
    ''' <summary>
    ''' Example: from "19.2.1" to "22.10.1" gives DataPath\BackUp_19_2_1_22_10_1. A folder left over
    ''' from an earlier run with the same versions is reused, and its files are deleted first,
    ''' because File.Copy without overwrite throws when the target exists.
    ''' </summary>
    Private Function BackupData() As String
        Dim strBackupDirectoryName As String
        strBackupDirectoryName = _IsZaltevexBase.DataPath & "\BackUp_" & _FromVersion.Replace(".", "_") & "_" & _RequiredVersion.Replace(".", "_")
        If System.IO.Directory.Exists(strBackupDirectoryName) = False Then
            System.IO.Directory.CreateDirectory(strBackupDirectoryName)
        End If
        For Each strFileName As String In System.IO.Directory.GetFiles(strBackupDirectoryName)
            System.IO.File.Delete(strFileName)
        Next

        Dim strOriginalFile As String, strBackupFile As String, fiOriginalFile As FileInfo
        ' Only files directly in DataPath are copied, so the backup subfolder is never copied into
        ' itself. The copies keep their file names, which is how RestoreBackupData maps each one
        ' back.
        For Each strOriginalFile In System.IO.Directory.GetFiles(_IsZaltevexBase.DataPath)
            fiOriginalFile = New FileInfo(strOriginalFile)
            strBackupFile = strBackupDirectoryName & "\" & fiOriginalFile.Name
            System.IO.File.Copy(strOriginalFile, strBackupFile)
        Next
        Return strBackupDirectoryName
    End Function
    ''' <summary>
    ''' Directory.Delete is the non-recursive overload, so it throws IOException if the folder still
    ''' contains a subfolder.
    ''' </summary>
    Private Sub ClearBackupData(BackUpDirectoryName As String)
        For Each strFileName As String In System.IO.Directory.GetFiles(BackUpDirectoryName)
            System.IO.File.Delete(strFileName)
        Next
        System.IO.Directory.Delete(BackUpDirectoryName)
    End Sub
    ''' <summary>
    ''' Only files that are present in the backup are put back. Files created in DataPath after the
    ''' backup was taken, such as new _SIC copies, stay where they are. An existing target is
    ''' deleted first because File.Copy does not overwrite.
    ''' </summary>
    Private Sub RestoreBackupData(BackupDirectoryName As String)
        'Backup wiederherstellen
        Dim strOriginalFile As String, strBackupFile As String, fiBackupFile As FileInfo
        For Each strBackupFile In System.IO.Directory.GetFiles(BackupDirectoryName)
            fiBackupFile = New FileInfo(strBackupFile)
            strOriginalFile = _IsZaltevexBase.DataPath & "\" & fiBackupFile.Name
            If System.IO.File.Exists(strOriginalFile) = True Then
                System.IO.File.Delete(strOriginalFile)
            End If
            System.IO.File.Copy(strBackupFile, strOriginalFile)
        Next
        ' Once this runs, no backup is left on disk for a further attempt.
        ClearBackupData(BackupDirectoryName)
    End Sub
    ''' <summary>
    ''' Every Update_X_To_Y step follows this pattern, described once here. It sorts the IDs and
    ''' skips -1. For each remaining ID it loads DataPath\&lt;id&gt;.XML if that file exists,
    ''' applies the matching SessionUpdate, writes the file back and replaces &lt;id&gt;_SIC.XML
    ''' with a fresh copy. After all mandates it stamps the new version into the main DataSet's
    ''' tabDataBaseVersion.
    ''' </summary>
    Private Sub Update_16_8_1_To_17_10_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))
        Dim strClipBoardText As String = ""
        ' The sort works in place on the list shared by all steps, so every later step sees the
        ' IDs in ascending order.
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            ' An ID of -1 touches no file and adds nothing to the clipboard text.
            If MandateID <> -1 Then
                ' The text grows with each mandate and always starts with a line break. IDs 3 and
                ' 7 give CRLF "3" after the first pass and CRLF "3" CRLF "7" after the second. Any
                ' clipboard exception, for example when another process holds the clipboard, is
                ' swallowed so that the step continues.
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    ' ID 7 becomes DataPath\7.XML. If the file does not exist, that mandate is
                    ' skipped without any error.
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_16_8_1_To_17_10_1(TempDataSet)
                        ' The mandate file is overwritten immediately, before the remaining
                        ' mandates and long before the main file. If something fails later, only
                        ' RestoreBackupData undoes this write.
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        ' The old _SIC copy is deleted first because File.Copy does not overwrite.
                        ' After the copy, the _SIC file matches the file that was just written,
                        ' and CleanDataPath removes it at the start of the next Update.
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)
                    End If
                End Using
            End If
        Next
        ' Clipboard errors are swallowed here too, so they do not abort the update.
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        ' Rows(0) requires tabDataBaseVersion to exist in the main DataSet with at least one row.
        ' Otherwise this throws, and Update restores the backup.
        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "17.10.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Adds ImpersonalAccountsLength when it is missing and then sets it to 4 in every row,
    ''' overwriting values that were already there. A mandate file without tabDatevSettings makes
    ''' ColumnExists throw NullReferenceException.
    ''' </summary>
    Private Sub SessionUpdate_16_8_1_To_17_10_1(TempDataSet As DataSet)
        Dim DatevSettingsTable As DataTable = TempDataSet.Tables("tabDatevSettings")
        If ColumnExists(DatevSettingsTable, "ImpersonalAccountsLength") = False Then
            DatevSettingsTable.Columns.Add("ImpersonalAccountsLength", GetType(Integer))
        End If

        For Each DatevSettingRecord As DataRow In DatevSettingsTable.Rows
            DatevSettingRecord.Item("ImpersonalAccountsLength") = 4
            ' Each row is marked unchanged right after its edit, so no pending changes remain for
            ' this column.
            DatevSettingRecord.AcceptChanges()
        Next

        ' The mandate file carries its own version row, and the same one-row precondition applies
        ' as in the main DataSet.
        Dim DatabaseVersionTable As DataTable = TempDataSet.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "17.10.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Same per-mandate pattern as the 16.8.1 step. Only the version stamp changes in each mandate
    ''' file.
    ''' </summary>
    Private Sub Update_17_10_1_To_17_12_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))
        Dim strClipBoardText As String = ""
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            If MandateID <> -1 Then
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_17_10_1_To_17_12_1(TempDataSet)
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)
                    End If
                End Using
            End If
        Next
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "17.12.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The only change made to the mandate file is its version row.
    ''' </summary>
    Private Sub SessionUpdate_17_10_1_To_17_12_1(TempDataSet As DataSet)
        Dim DatabaseVersionTable As DataTable
        'Versionsprüfung
        DatabaseVersionTable = TempDataSet.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "17.12.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' When the main DataSet lacks tabDatevVoucher1MaxLen, the table is created with an Integer
    ''' column MaxLen and two rows, 12 and 36. An existing table is left exactly as it is, whatever
    ''' rows it holds. The new rows stay in Added state until Update calls AcceptChanges before
    ''' writing.
    ''' </summary>
    Private Sub Update_17_12_1_To_19_2_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))
        Dim Datevoucher1MaxLenTable As DataTable, MaxLenRecord As DataRow

        If TableExists(DataSetToFill, "tabDatevVoucher1MaxLen") = False Then
            'Wg. DEMO-Version: Prüfen ob Tabelle tabDatevVoucher1MaxLen vorhanden ist
            Datevoucher1MaxLenTable = New DataTable("tabDatevVoucher1MaxLen")
            Datevoucher1MaxLenTable.Columns.Add(New DataColumn("MaxLen", GetType(Integer)))
            DataSetToFill.Tables.Add(Datevoucher1MaxLenTable)

            MaxLenRecord = Datevoucher1MaxLenTable.NewRow
            MaxLenRecord.Item("MaxLen") = 12
            Datevoucher1MaxLenTable.Rows.Add(MaxLenRecord)

            MaxLenRecord = Datevoucher1MaxLenTable.NewRow
            MaxLenRecord.Item("MaxLen") = 36
            Datevoucher1MaxLenTable.Rows.Add(MaxLenRecord)
        End If

        Dim strClipBoardText As String = ""
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            If MandateID <> -1 Then
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_17_12_1_To_19_2_1(TempDataSet)
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)

                    End If
                End Using
            End If
        Next
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "19.2.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' DatevMaxVoucherNo1Len is set to 12 only in row 0, and only when the column is newly added.
    ''' Other rows keep DBNull, and an empty tabDatevSettings makes Rows(0) throw. When the column
    ''' already exists, its values are left alone.
    ''' </summary>
    Private Sub SessionUpdate_17_12_1_To_19_2_1(TempDataSet As DataSet)
        Dim DatevSettingsTable As DataTable, DatabaseVersionTable As DataTable
        DatevSettingsTable = TempDataSet.Tables("tabDatevSettings")
        If ColumnExists(DatevSettingsTable, "DatevMaxVoucherNo1Len") = False Then
            DatevSettingsTable.Columns.Add(New DataColumn("DatevMaxVoucherNo1Len", GetType(Integer)))
            DatevSettingsTable.Rows(0).Item("DatevMaxVoucherNo1Len") = 12
        End If
        'Versionsprüfung
        DatabaseVersionTable = TempDataSet.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "19.2.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Same per-mandate pattern, and the mandate change is only the version stamp.
    ''' </summary>
    Private Sub Update_19_2_1_To_20_3_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))
        Dim strClipBoardText As String = ""
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            If MandateID <> -1 Then
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_19_2_1_To_20_3_1(TempDataSet)
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)

                    End If
                End Using
            End If
        Next
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "20.3.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Only the version row of the mandate file changes here.
    ''' </summary>
    Private Sub SessionUpdate_19_2_1_To_20_3_1(TempDataSet As DataSet)
        Dim DatabaseVersionTable As DataTable
        'Versionsprüfung
        DatabaseVersionTable = TempDataSet.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "20.3.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Same per-mandate pattern. The schema work for each mandate happens in
    ''' SessionUpdate_20_3_1_To_20_6_1.
    ''' </summary>
    Private Sub Update_20_3_1_To_20_6_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))
        Dim strClipBoardText As String = ""
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            If MandateID <> -1 Then
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_20_3_1_To_20_6_1(TempDataSet)
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)
                    End If
                End Using
            End If
        Next
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "20.6.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Each of the four table sections runs only when its table exists, so a mandate file without
    ''' them passes with just the version stamp. The same sequence is used for every table: rename
    ''' or add columns, add the new ones, then replace nulls with zero.
    ''' </summary>
    Private Sub SessionUpdate_20_3_1_To_20_6_1(TempDataSet As DataSet)
        If TableExists(TempDataSet, "tabPrireTroSettings") = True Then
            Dim PrireTroSettingsTable As DataTable = TempDataSet.Tables("tabPrireTroSettings")
            ' The colon makes AcceptChanges part of the single-line Then, so it runs only when
            ' ProxyPort was just added.
            If ColumnExists(PrireTroSettingsTable, "ProxyPort") = False Then _
                PrireTroSettingsTable.Columns.Add(New DataColumn("ProxyPort", GetType(Integer))) : PrireTroSettingsTable.AcceptChanges()

            For Each PrireTroSettingsRecord As DataRow In PrireTroSettingsTable.Rows
                ' Null ports become 0, and ports that already have a value are kept.
                If PrireTroSettingsRecord.IsNull("ProxyPort") Then
                    PrireTroSettingsRecord("ProxyPort") = 0
                    PrireTroSettingsRecord.AcceptChanges()
                End If
            Next
        End If
        If TableExists(TempDataSet, "tabAccountSettings") = True Then
            Dim AccountSettingsTable As DataTable = TempDataSet.Tables("tabAccountSettings")
            ' An unsuffixed old column is renamed to its 19 or 7 name. When it is absent, an empty
            ' column with the new name is added instead. A table that already has the suffixed
            ' name but not the old one makes Columns.Add throw DuplicateNameException, which
            ' aborts the update and restores the backup.
            If ColumnExists(AccountSettingsTable, "ScontoFullVATBookingKey") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoFullVATBookingKey19", GetType(Integer)))
            Else
                AccountSettingsTable.Columns("ScontoFullVATBookingKey").ColumnName = "ScontoFullVATBookingKey19"
            End If
            If ColumnExists(AccountSettingsTable, "ScontoAccountFullVAT") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoAccountFullVAT19", GetType(Integer)))
            Else
                AccountSettingsTable.Columns("ScontoAccountFullVAT").ColumnName = "ScontoAccountFullVAT19"
            End If
            ' The cost-center columns are only renamed, never added, when the old name is missing.
            If ColumnExists(AccountSettingsTable, "ScontoCostCenterFullVAT") = True Then
                AccountSettingsTable.Columns("ScontoCostCenterFullVAT").ColumnName = "ScontoCostCenterFullVAT19"
            End If

            If ColumnExists(AccountSettingsTable, "ScontoRedVATBookingKey") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoRedVATBookingKey7", GetType(Integer)))
            Else
                AccountSettingsTable.Columns("ScontoRedVATBookingKey").ColumnName = "ScontoRedVATBookingKey7"
            End If
            If ColumnExists(AccountSettingsTable, "ScontoAccountRedVAT") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoAccountRedVAT7", GetType(Integer)))
            Else
                AccountSettingsTable.Columns("ScontoAccountRedVAT").ColumnName = "ScontoAccountRedVAT7"
            End If
            If ColumnExists(AccountSettingsTable, "ScontoCostCenterRedVAT") = True Then
                AccountSettingsTable.Columns("ScontoCostCenterRedVAT").ColumnName = "ScontoCostCenterRedVAT7"
            End If

            ' The 16 and 5 columns are added only when missing. The cost-center ones are String,
            ' and the others are Integer.
            If ColumnExists(AccountSettingsTable, "ScontoFullVATBookingKey16") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoFullVATBookingKey16", GetType(Integer)))
            End If
            If ColumnExists(AccountSettingsTable, "ScontoAccountFullVAT16") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoAccountFullVAT16", GetType(Integer)))
            End If
            If ColumnExists(AccountSettingsTable, "ScontoCostCenterFullVAT16") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoCostCenterFullVAT16", GetType(String)))
            End If

            If ColumnExists(AccountSettingsTable, "ScontoRedVATBookingKey5") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoRedVATBookingKey5", GetType(Integer)))
            End If
            If ColumnExists(AccountSettingsTable, "ScontoAccountRedVAT5") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoAccountRedVAT5", GetType(Integer)))
            End If
            If ColumnExists(AccountSettingsTable, "ScontoCostCenterRedVAT5") = False Then
                AccountSettingsTable.Columns.Add(New DataColumn("ScontoCostCenterRedVAT5", GetType(String)))
            End If

            ' Null becomes 0 in every column whose upper-cased name contains VAT but not COST. For
            ' example, ScontoAccountRedVAT5 becomes 0, while ScontoCostCenterRedVAT5 stays null.
            ' The test is on names, so any other VAT-named column in the table is filled as well.
            For Each AccountSettingRecord As DataRow In AccountSettingsTable.Rows
                For Each AccountSettingColumn As DataColumn In AccountSettingsTable.Columns
                    If AccountSettingColumn.ColumnName.ToUpper.Contains("VAT") Then
                        If AccountSettingColumn.ColumnName.ToUpper.Contains("COST") = False Then
                            If AccountSettingRecord.IsNull(AccountSettingColumn) Then
                                AccountSettingRecord(AccountSettingColumn) = 0
                            End If
                        End If
                    End If
                Next
                AccountSettingRecord.AcceptChanges()
            Next
        End If

        ' Same rename-or-add rule as tabAccountSettings, but with Decimal columns and without
        ' cost-center columns.
        If TableExists(TempDataSet, "tabSettlementReports") Then
            Dim SettlementReportsTable As DataTable = TempDataSet.Tables("tabSettlementReports")
            If ColumnExists(SettlementReportsTable, "ScontoAmountFullVAT") = False Then
                SettlementReportsTable.Columns.Add(New DataColumn("ScontoAmountFullVAT19", GetType(Decimal)))
            Else
                SettlementReportsTable.Columns("ScontoAmountFullVAT").ColumnName = "ScontoAmountFullVAT19"
            End If
            If ColumnExists(SettlementReportsTable, "ScontoAmountRedVAT") = False Then
                SettlementReportsTable.Columns.Add(New DataColumn("ScontoAmountRedVAT7", GetType(Decimal)))
            Else
                SettlementReportsTable.Columns("ScontoAmountRedVAT").ColumnName = "ScontoAmountRedVAT7"
            End If

            If ColumnExists(SettlementReportsTable, "ScontoAmountFullVAT16") = False Then
                SettlementReportsTable.Columns.Add(New DataColumn("ScontoAmountFullVAT16", GetType(Decimal)))
            End If
            If ColumnExists(SettlementReportsTable, "ScontoAmountRedVAT5") = False Then
                SettlementReportsTable.Columns.Add(New DataColumn("ScontoAmountRedVAT5", GetType(Decimal)))
            End If

            ' Here every VAT-named column is filled with 0D, with no COST exclusion.
            For Each SettlementRecord As DataRow In SettlementReportsTable.Rows
                For Each SettlementReportsColumn As DataColumn In SettlementReportsTable.Columns
                    If SettlementReportsColumn.ColumnName.ToUpper.Contains("VAT") Then
                        If SettlementRecord.IsNull(SettlementReportsColumn) = True Then
                            SettlementRecord(SettlementReportsColumn) = 0D
                        End If
                    End If
                Next
            Next
        End If

        ' Same column handling as tabSettlementReports. In addition, orphan rows are removed
        ' further down.
        If TableExists(TempDataSet, "tabSettlementReportHeaderScontoInfos") Then
            Dim SettlementReportHeaderScontoInfosTable As DataTable = TempDataSet.Tables("tabSettlementReportHeaderScontoInfos")
            If ColumnExists(SettlementReportHeaderScontoInfosTable, "ScontoAmountFullVAT") = False Then
                SettlementReportHeaderScontoInfosTable.Columns.Add(New DataColumn("ScontoAmountFullVAT19", GetType(Decimal)))
            Else
                SettlementReportHeaderScontoInfosTable.Columns("ScontoAmountFullVAT").ColumnName = "ScontoAmountFullVAT19"
            End If
            If ColumnExists(SettlementReportHeaderScontoInfosTable, "ScontoAmountRedVAT") = False Then
                SettlementReportHeaderScontoInfosTable.Columns.Add(New DataColumn("ScontoAmountRedVAT7", GetType(Decimal)))
            Else
                SettlementReportHeaderScontoInfosTable.Columns("ScontoAmountRedVAT").ColumnName = "ScontoAmountRedVAT7"
            End If

            If ColumnExists(SettlementReportHeaderScontoInfosTable, "ScontoAmountFullVAT16") = False Then
                SettlementReportHeaderScontoInfosTable.Columns.Add(New DataColumn("ScontoAmountFullVAT16", GetType(Decimal)))
            End If
            If ColumnExists(SettlementReportHeaderScontoInfosTable, "ScontoAmountRedVAT5") = False Then
                SettlementReportHeaderScontoInfosTable.Columns.Add(New DataColumn("ScontoAmountRedVAT5", GetType(Decimal)))
            End If

            For Each SettlementReportHeaderScontoInfoRecord As DataRow In SettlementReportHeaderScontoInfosTable.Rows
                For Each SettlementReportHeaderScontoInfoColumn As DataColumn In SettlementReportHeaderScontoInfosTable.Columns
                    If SettlementReportHeaderScontoInfoColumn.ColumnName.ToUpper.Contains("VAT") Then
                        If SettlementReportHeaderScontoInfoRecord.IsNull(SettlementReportHeaderScontoInfoColumn) = True Then
                            SettlementReportHeaderScontoInfoRecord(SettlementReportHeaderScontoInfoColumn) = 0D
                        End If
                    End If
                Next
            Next
            ' IsNull throws ArgumentException if the SettlementReportHeaderID column is missing.
            ' ToList collects the matching rows before any Delete, so deleting does not disturb
            ' the enumeration of the query.
            Dim SettlementReportHeaderScontoInfoRows = (From d In SettlementReportHeaderScontoInfosTable Where d.IsNull("SettlementReportHeaderID")).ToList
            If Not SettlementReportHeaderScontoInfoRows Is Nothing AndAlso SettlementReportHeaderScontoInfoRows.Any Then
                For Each SettlementReportHeaderScontoInfoRecord As DataRow In SettlementReportHeaderScontoInfoRows
                    SettlementReportHeaderScontoInfoRecord.Delete()
                Next
            End If
            ' AcceptChanges physically removes the deleted rows, so the written mandate file no
            ' longer contains them.
            SettlementReportHeaderScontoInfosTable.AcceptChanges()
        End If

        Dim DatabaseVersionTable As DataTable = TempDataSet.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "20.6.1"
        DatabaseVersionTable.AcceptChanges()

    End Sub
    ''' <summary>
    ''' When tabGeneralSettings in the main DataSet lacks FtpTimeout, the column is added with 15000
    ''' in row 0 only. This requires that table to exist with at least one row, and it happens
    ''' before any mandate file is touched.
    ''' </summary>
    Private Sub Update_20_6_1_To_22_5_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))

        Dim GeneralSettingsTable As DataTable = DataSetToFill.Tables("tabGeneralSettings")
        If ColumnExists(GeneralSettingsTable, "FtpTimeout") = False Then
            GeneralSettingsTable.Columns.Add(New DataColumn("FtpTimeout", GetType(Integer)))
            GeneralSettingsTable.Rows(0).Item("FtpTimeout") = 15000
            GeneralSettingsTable.AcceptChanges()
        End If

        ' Same per-mandate pattern as the earlier steps, with only the version stamp changed in
        ' each mandate file.
        Dim strClipBoardText As String = ""
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            If MandateID <> -1 Then
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_20_6_1_To_22_5_1(TempDataSet)
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)
                    End If
                End Using
            End If
        Next
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "22.5.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    Private Sub SessionUpdate_20_6_1_To_22_5_1(TempDataSet As DataSet)
        Dim DatabaseVersionTable As DataTable
        'Versionsprüfung
        DatabaseVersionTable = TempDataSet.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "22.5.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Same per-mandate pattern. The work for each mandate is in SessionUpdate_22_5_1_To_22_10_1.
    ''' </summary>
    Private Sub Update_22_5_1_To_22_10_1(ByVal DataSetToFill As DataSet, ByVal MandateList As List(Of Integer))
        Dim strClipBoardText As String = ""
        MandateList.Sort()
        For Each MandateID As Integer In MandateList
            If MandateID <> -1 Then
                strClipBoardText = strClipBoardText & vbCrLf & MandateID.ToString
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(strClipBoardText)
                Catch ex As Exception
                    'Es darf keine Meldungen geben
                End Try
                Using TempDataSet As New DataSet
                    Dim strOriginalFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & ".XML"
                    If System.IO.File.Exists(strOriginalFileName) Then
                        TempDataSet.ReadXml(strOriginalFileName)
                        SessionUpdate_22_5_1_To_22_10_1(TempDataSet)
                        TempDataSet.WriteXml(strOriginalFileName)
                        Dim strBackupFileName As String = _IsZaltevexBase.DataPath & "\" & MandateID.ToString.Trim & "_SIC.XML"
                        If System.IO.File.Exists(strBackupFileName) = True Then
                            System.IO.File.Delete(strBackupFileName)
                        End If
                        System.IO.File.Copy(strOriginalFileName, strBackupFileName)
                    End If
                End Using
            End If
        Next
        Try
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            'Es darf keine Meldungen geben
        End Try

        Dim DatabaseVersionTable As DataTable = DataSetToFill.Tables("tabDataBaseVersion")
        DatabaseVersionTable.Rows(0).Item("Version") = "22.10.1"
        DatabaseVersionTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Unlike the optional sections elsewhere, tabMandateSettings is required here with at least
    ''' one row and both named columns, or this throws and the whole update is restored.
    ''' </summary>
    Private Sub SessionUpdate_22_5_1_To_22_10_1(tempDataSet As DataSet)
        Dim TempDataTable As DataTable
        TempDataTable = tempDataSet.Tables("tabMandateSettings")
        Dim MandateSettingsRow As DataRow = TempDataTable.Rows(0)
        ' Fixed text values are written into both columns of row 0, replacing whatever each
        ' mandate had stored.
        MandateSettingsRow.Item("SetttlementDeletePassword") = "ZALTEVEX_LÖSCHEN"
        MandateSettingsRow.Item("SetttelementSetCompletedPassword") = "ZALTEVEX_FERTIG"
        TempDataTable.AcceptChanges()

        If TableExists(tempDataSet, "tabSettlementReportHeaders") = True Then
            TempDataTable = tempDataSet.Tables("tabSettlementReportHeaders")
            ' Every header row has RechnungsNrOpZuordnung recomputed, overwriting any existing
            ' value. The source column RechnungsNummerLieferant must exist, or Item throws
            ' ArgumentException.
            If ColumnExists(TempDataTable, "RechnungsNrOpZuordnung") = False Then
                TempDataTable.Columns.Add(New DataColumn("RechnungsNrOpZuordnung", GetType(String)))
            End If
            For Each SettlementReportHeaderRow As DataRow In TempDataTable.Rows
                ' A DBNull source gives an empty string through ToString, so the new column
                ' receives an empty string.
                Dim OriginalRechnungsNummer As String = SettlementReportHeaderRow.Item("RechnungsNummerLieferant").ToString
                Dim ConvertedRechnungsNummer As String = ""
                If OriginalRechnungsNummer.Length > 0 Then
                    ' Every character outside ASCII letters, digits and $ % & * + - / is removed.
                    ' For example, "RE-2021/04 #17" becomes "RE-2021/0417", and "Nr. 4711-ä"
                    ' becomes "Nr4711-".
                    ConvertedRechnungsNummer = System.Text.RegularExpressions.Regex.Replace(OriginalRechnungsNummer, "[^0-9a-zA-Z$%&*+\-/]", "")
                End If
                SettlementReportHeaderRow.Item("RechnungsNrOpZuordnung") = ConvertedRechnungsNummer
                SettlementReportHeaderRow.AcceptChanges()
            Next
        End If

        ' The version is stamped last, after all the mandate changes above.
        TempDataTable = tempDataSet.Tables("tabDataBaseVersion")
        TempDataTable.Rows(0).Item("Version") = "22.10.1"
        TempDataTable.AcceptChanges()
    End Sub
End Class
