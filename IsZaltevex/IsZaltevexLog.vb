' Collects processing messages in the session DataSet's tabLog table and writes them out as a
' plain-text report. AddLogEntry commits each row as soon as it is added, and the Has* properties
' query the same table. LogToFile reads the rows in table order, puts each message under a level
' label column, and replaces the target file. It does nothing when the table is empty.
Imports System
Imports ixnoviaUniversal
Imports System.IO
Imports System.Text

Friend Class IsZaltevexLog
    Implements IDisposable

#Region "Globale Daten"
    Private _IsZaltevexSession As IsZaltevexSession = Nothing
    Private _DisposedValue As Boolean = False        ' To detect redundant calls
#End Region

#Region "Konstruktor/Destruktor"
    Friend Sub New(ByVal IsZaltevexSession As IsZaltevexSession)
        MyBase.New()
        _IsZaltevexSession = IsZaltevexSession
    End Sub

#End Region

#Region "Eigenschaften"
    Friend ReadOnly Property Parent() As IsZaltevexSession
        Get
            Return _IsZaltevexSession
        End Get
    End Property

    ''' <summary>
    ''' Counts rows of every level, so a log holding only information entries still returns True.
    ''' </summary>
    Friend ReadOnly Property HasLogEntries() As Boolean
        Get
            Return _IsZaltevexSession.DataSet.tabLog.Rows.Count > 0
        End Get
    End Property

    Friend ReadOnly Property HasErrors() As Boolean
        Get
            ' Compares ErrorLevel as Integer with the Failure value. HasWarnings uses the same
            ' query with Warning, and neither one looks at information rows.
            Dim mRows As List(Of dtsIsZaltevexSession.tabLogRow) = _IsZaltevexSession.DataSet.tabLog.Where(Function(e) e.ErrorLevel = CInt(ErrorLogLevels.Failure)).ToList
            Return Not mRows Is Nothing AndAlso mRows.Count() > 0
        End Get
    End Property

    Friend ReadOnly Property HasWarnings() As Boolean
        Get
            Dim mRows As List(Of dtsIsZaltevexSession.tabLogRow) = _IsZaltevexSession.DataSet.tabLog.Where(Function(e) e.ErrorLevel = CInt(ErrorLogLevels.Warning)).ToList
            Return Not mRows Is Nothing AndAlso mRows.Count() > 0
        End Get
    End Property
#End Region

#Region "Funktionen"
    Friend Sub AcceptChanges()
        _IsZaltevexSession.DataSet.tabLog.AcceptChanges()
    End Sub

    Friend Sub Clear()
        With _IsZaltevexSession.DataSet.tabLog
            .AcceptChanges()
            .Clear()
        End With
    End Sub

    Friend Sub AddLogEntry(ByVal Level As ErrorLogLevels, ByVal Message As String)
        ' The new row is committed at once, so log rows never stay in the Added state and are not
        ' reported as pending changes of the DataSet.
        With _IsZaltevexSession.DataSet.tabLog.AddtabLogRow(Level, Message)
            .AcceptChanges()
        End With
    End Sub

    Friend Function LogToFile(ByVal LogFullFileName As String) As String
        Dim mLogFileFiddle As StreamWriter = Nothing
        Dim mActualLine As String
        Dim mLines() As String
        Dim mLinePaddingLength As Integer
        Dim mLogEntry As dtsIsZaltevexSession.tabLogRow
        ' The report is written in the Windows-1252 code page rather than the StreamWriter default
        ' of UTF-8.
        Dim mEncoding As Encoding = Encoding.GetEncoding(1252)
        'WIchtig: Ist das Protokoll leer dann nichts machen.
        If Not _IsZaltevexSession.DataSet.tabLog.Count > 0 Then
            Return LogFullFileName
        End If

        Try
            'Vorhandene Datei löschen
            If File.Exists(LogFullFileName) Then
                ' Deleting first and then opening with append False both make the new report fully
                ' replace any earlier file.
                File.Delete(LogFullFileName)
            End If

            mLogFileFiddle = New StreamWriter(LogFullFileName, False, mEncoding)

            'Kopfzeilen
            mLogFileFiddle.WriteLine("-----------------------------------------------------------------------------------------------------------------------------")
            mLogFileFiddle.WriteLine("Verarbeitungprotokoll IsZaltevex vom " & Format(Now(), "dd.MM.yyy HH:mm:ss"))
            mLogFileFiddle.WriteLine("-----------------------------------------------------------------------------------------------------------------------------")
            mLogFileFiddle.WriteLine()
            mLogFileFiddle.WriteLine()
            'Die Protokollzeilen
            For Each mLogEntry In _IsZaltevexSession.DataSet.tabLog
                ' Multi-line messages are split on CR LF only; a bare LF stays inside one output
                ' line.
                mLines = mLogEntry.LogEntry.Split(New String() {vbCrLf}, StringSplitOptions.None)
                For mLineCounter As Integer = 0 To mLines.Length - 1
                    ' The first line of an entry starts with its level label padded to 15
                    ' characters, and continuation lines start with 15 spaces. For example, a
                    ' Warning "A" CRLF "B" becomes "Warnung" plus 8 spaces and "A", then 15 spaces
                    ' and "B".
                    mLinePaddingLength = 15
                    'Bei der ersten Zeile Warnung des Meldungszeugs
                    mActualLine = Space(mLinePaddingLength)
                    If mLineCounter = 0 Then
                        ' A level outside these three cases keeps the 15 spaces from Space, so
                        ' that entry starts with a blank label column.
                        Select Case mLogEntry.ErrorLevel
                            Case ErrorLogLevels.Information
                                mActualLine = "Information"
                            Case ErrorLogLevels.Warning
                                mActualLine = "Warnung"
                            Case ErrorLogLevels.Failure
                                mActualLine = "Fehler"
                        End Select
                        mActualLine = StringFillup(mActualLine, mLinePaddingLength)
                    End If
                    mActualLine &= mLines(mLineCounter)
                    mLogFileFiddle.WriteLine(mActualLine)
                Next
                ' Blank line between entries.
                mLogFileFiddle.WriteLine()
            Next

            'Protokolldatei schließen
            mLogFileFiddle.Close()
            mLogFileFiddle.Dispose()
        Catch ex As Exception
            ' On any error the writer is closed if it was opened and the exception is rethrown, so
            ' a partly written file can remain on disk.
            If Not mLogFileFiddle Is Nothing Then
                mLogFileFiddle.Close()
                mLogFileFiddle.Dispose()
            End If
            Throw ex
        End Try

        ' Returns the path that was passed in, both after writing and when the log was empty.
        Return LogFullFileName     'GGf. Pfad+Name zurückgeben für weitere Verwendung
    End Function

    ''' <summary>
    ''' Appends spaces until Length is reached. Text that is already that long or longer comes back
    ''' unchanged and is never cut.
    ''' </summary>
    Private Function StringFillup(Text As String, Length As Integer) As String
        Dim mText As String = Text
        While mText.Length < Length
            mText &= " "
        End While

        Return mText
    End Function
#End Region

#Region "Dispose IDisposable"
    'Dispose Garantie
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing branch holds no cleanup, so this only sets the flag.
        If Not Me._DisposedValue Then
            If disposing Then
            End If
        End If
        _DisposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub
#End Region
#End Region

End Class
