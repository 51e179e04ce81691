''' <summary>
''' Books payable transactions for the session's mandate against the current server month and keeps
''' a local log of each booking. WriteBillingToIxnovia fetches the month's existing billing record
''' from the web services, adds the new count to it or creates a record, writes the list back, and
''' appends a line to a local log file. It reports progress steps 1 to 3 to the session along the
''' way. DecryptAndShowBillingInfoLog reads that same file back, keeps the header plus this
''' mandate's lines, and opens the result. All calls share the session passed to the constructor,
''' whose parent supplies the data path, the web services and the CSSLayer handed to EncryptString
''' and DecryptString.
''' </summary>
Friend Class Billing
    Implements IDisposable
    ''' <summary>
    ''' Object ID sent with every billing read and write, so GetBillingData and WriteBillingData
    ''' address the same records.
    ''' </summary>
    Private Const BOOKINGSDATAOBJECTID As Integer = 82
    Private _IsZaltevexSession As IsZaltevexSession = Nothing
    Private _DisposedValue As Boolean = False        ' So wird das Dispose aufgerufen, um keine Ressourcen doppelt freizugeben.
    ''' <summary>
    ''' Keeps the session for all later calls; a mandate ID below 25 (for example 24) throws, while
    ''' 25 and above are accepted.
    ''' </summary>
    Friend Sub New(Parent As IsZaltevexSession)
        _IsZaltevexSession = Parent
        If _IsZaltevexSession.MandateID < 25 Then
            Throw New ApplicationException("Billing-Klasse darf nicht mit Mandanten-ID < 25 instanziiert werden!")
        End If
    End Sub
    Friend ReadOnly Property Parent() As IsZaltevexSession
        Get
            Return _IsZaltevexSession
        End Get
    End Property
    ''' <summary>
    ''' Does nothing when PayableBookings is zero or negative. The billing month comes from the
    ''' licence server's date, not from BookingsDate, which only goes into the log: bookings dated
    ''' 28.02 that are submitted when the server says 03.03 are billed to March.
    ''' </summary>
    Friend Sub WriteBillingToIxnovia(PayableBookings As Integer, BookingsDate As DateTime)
        Dim BillingInfos As List(Of BillingInfo) = Nothing
        Dim Canceled As Boolean = False
        If PayableBookings > 0 Then
            _IsZaltevexSession.OnProcessInit("Übermittlung der Abrechnungsinformationen", 0, 3, False)
            Dim ValResult As Licencing.ValidateResult = _IsZaltevexSession.Parent.Licence.Validate
            Dim Year As Integer = ValResult.ServerDateDateTime.Year
            Dim Month As Integer = ValResult.ServerDateDateTime.Month
            Try
                _IsZaltevexSession.OnProcessProgress(1, "Abrufen der bisher abgerechneten Transaktionen ...", Canceled)
                BillingInfos = _IsZaltevexSession.Billing.GetBillingData(Year, Month)
                ' More than one record for the same mandate and month aborts before anything is
                ' written.
                If BillingInfos IsNot Nothing AndAlso BillingInfos.Count > 1 Then
                    Throw New ApplicationException("Billing.WriteBillingToIxnovia. Mehrere Billing-Informationen für Mandate-ID " & _IsZaltevexSession.MandateID.ToString & ", Zeitraum" & Month.ToString & "/" & Year.ToString & " gefunden!")
                End If
                Dim CurrentBillingInfo As BillingInfo = Nothing
                If BillingInfos IsNot Nothing AndAlso BillingInfos.Count = 1 Then
                    CurrentBillingInfo = BillingInfos(0)
                End If
                ' Records are keyed on the first day of the server month, so a server date of
                ' 17.05 gives 01.05 of that year.
                Dim bookingsDatesBilling As Date = New Date(Year, Month, 1)
                ' Without an existing record, a new one starts at PayableBookings; otherwise the
                ' count is added, so 40 already billed plus 12 new gives 52. The whole list,
                ' holding just this one record, is then sent back. GetBillingData returns an empty
                ' list rather than Nothing, so the Add works.
                If CurrentBillingInfo Is Nothing Then
                    CurrentBillingInfo = New BillingInfo(_IsZaltevexSession.MandateID, bookingsDatesBilling, PayableBookings)
                    BillingInfos.Add(CurrentBillingInfo)
                Else
                    CurrentBillingInfo.PayableBookings += PayableBookings
                End If
                _IsZaltevexSession.OnProcessProgress(2, "Übermittlung der abzurechnenden Transaktionen ...", Canceled)
                WriteBillingData(Year, Month, BillingInfos)
                ' The log receives both the new count and the month total after adding, and is
                ' written only after the web service write has succeeded.
                WriteBillingInfoToLog(Year, Month, bookingsDatesBilling, BookingsDate, PayableBookings, CurrentBillingInfo.PayableBookings)
                _IsZaltevexSession.OnProcessProgress(3, "Übermittlung abgeschlossen ...", Canceled)
                _IsZaltevexSession.OnProcessComplete()
            Catch ex As Exception
                _IsZaltevexSession.OnProcessFailed()
                Throw
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Appends one line per billing, creating the file with a header line first. Each line is
    ''' passed separately through EncryptString, which lets DecryptAndShowBillingInfoLog decrypt
    ''' line by line.
    ''' </summary>
    Private Sub WriteBillingInfoToLog(Year As Integer, Month As Integer, BillingDate As DateTime, BookingDate As DateTime, PayableBookingNew As Integer, PayableBookingsMonth As Integer)
        Dim BillingInfoLogFile As String
        Dim BillingInfoHeader As String
        Dim BillingInfo As String
        Dim LogFileWriter As IO.StreamWriter = Nothing
        ' Windows-1252, which must match the encoding DecryptAndShowBillingInfoLog reads with.
        Dim FileEncoding As Text.Encoding = Text.Encoding.GetEncoding(1252)
        Dim LogFileName As String = _IsZaltevexSession.Parent.DataPath & "\IsZaltevexPDFParameters.PRM"
        Try
            If Not IO.File.Exists(LogFileName) Then
                LogFileWriter = New IO.StreamWriter(LogFileName, False, FileEncoding)
                BillingInfoHeader = "Mandaten-ID;Benutzer;ExportDatum;Jahr;Monat;Abrechnungsdatum;Belegdatum;Abgerechnete Transaktionen; Abgerechnete Transaktionen im Monat insgesamt"
                BillingInfoLogFile = Ixnovia.Strings.Stringfunctions.EncryptString(_IsZaltevexSession.Parent.CSSLayer, BillingInfoHeader)
                LogFileWriter.WriteLine(BillingInfoLogFile)
            Else
                LogFileWriter = New IO.StreamWriter(LogFileName, True, FileEncoding)
            End If
            BillingInfo = ""
            ' Fields are semicolon-separated in header order and start with the mandate ID
            ' followed by ';', which is what DecryptAndShowBillingInfoLog filters on.
            BillingInfo = _IsZaltevexSession.MandateID.ToString & ";" & My.User.Name & ";" & Format(Now, "dd.MM.yyyy hh:mm:ss") & ";" & Year.ToString & ";" & Month.ToString & ";" & Format(BillingDate, "dd.MM.yyyy") & ";" & Format(BookingDate, "dd.MM.yyyy") & ";" & PayableBookingNew.ToString & ";" & PayableBookingsMonth.ToString
            BillingInfoLogFile = Ixnovia.Strings.Stringfunctions.EncryptString(_IsZaltevexSession.Parent.CSSLayer, BillingInfo)
            LogFileWriter.WriteLine(BillingInfoLogFile)
            LogFileWriter.Close()
            LogFileWriter.Dispose()
        Catch ex As Exception
            If LogFileWriter IsNot Nothing Then
                LogFileWriter.Close()
                LogFileWriter.Dispose()
            End If
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler in Billing.WriteBillingInfoToLog:  Fehler beim Schreiben der Logdaten." & vbNewLine & ex.Message)
            Throw New BillingDataTransferException("Fehler beim Schreiben log")
        End Try
    End Sub
    ''' <summary>
    ''' Writes a plain-text copy of the log to the work folder, replacing any older copy, and opens
    ''' it with the program associated with .txt through Process.Start.
    ''' </summary>
    Friend Sub DecryptAndShowBillingInfoLog()
        Dim LogLine As String
        Dim LogFileReader As IO.StreamReader = Nothing
        Dim LogFileWriter As IO.StreamWriter = Nothing
        Dim FileEncoding As Text.Encoding = Text.Encoding.GetEncoding(1252)
        Dim LogFileNameEncrypted As String = _IsZaltevexSession.Parent.DataPath & "\IsZaltevexPDFParameters.PRM"
        Dim LogFileNameDecrypted As String = _IsZaltevexSession.DatevSettings.WorkFolder & "\AbrechnungsLog.txt"
        Dim LinesWritten As Integer = 0
        ' Without a log file this throws before any existing copy is deleted or a new one is
        ' created.
        If Not IO.File.Exists(LogFileNameEncrypted) Then
            Throw New BillingDataTransferException("Keine Logdaten vorhanden!")
        End If
        If IO.File.Exists(LogFileNameDecrypted) Then
            IO.File.Delete(LogFileNameDecrypted)
        End If
        Try
            LogFileReader = New IO.StreamReader(LogFileNameEncrypted, FileEncoding)
            LogFileWriter = New IO.StreamWriter(LogFileNameDecrypted, False, FileEncoding)
            Dim MandateID As String = _IsZaltevexSession.MandateID.ToString.Trim.Trim & ";"
            Do Until LogFileReader.EndOfStream
                LogLine = LogFileReader.ReadLine()
                Dim ClarDataLine As String = Ixnovia.Strings.Stringfunctions.DecryptString(_IsZaltevexSession.Parent.CSSLayer, LogLine)
                ' The first line is the header and is always copied. Later lines are kept only
                ' when they start with this mandate's ID plus ';', so ID 25 does not match lines
                ' for ID 250.
                If LinesWritten = 0 Then
                    LogFileWriter.WriteLine(ClarDataLine)
                    LinesWritten += 1
                Else
                    If ClarDataLine.StartsWith(MandateID) Then
                        LogFileWriter.WriteLine(ClarDataLine)
                        LinesWritten += 1
                    End If
                End If
            Loop
            ' A count of 1 means only the header was written, so a note is added that this mandate
            ' has no log data.
            If LinesWritten = 1 Then
                LogFileWriter.WriteLine()
                LogFileWriter.WriteLine("Für diesen Mandanten sind aktuell keine Logdaten vorhanden!")
            End If
            ' Both streams are closed before Process.Start, so the opened file is complete and
            ' released.
            LogFileReader.Close()
            LogFileReader.Dispose()
            LogFileWriter.Close()
            LogFileWriter.Dispose()
            System.Diagnostics.Process.Start(LogFileNameDecrypted)
        Catch ex As Exception
            If LogFileReader IsNot Nothing Then
                LogFileReader.Close()
                LogFileReader.Dispose()
            End If
            If LogFileWriter IsNot Nothing Then
                LogFileWriter.Close()
                LogFileWriter.Dispose()
            End If
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Converts the web service's records for this year, month, mandate and object ID into local
    ''' BillingInfo objects, returning an empty list when there are none. Failures are logged and
    ''' rethrown as BillingDataTransferException.
    ''' </summary>
    Private Function GetBillingData(Year As Integer, Month As Integer) As List(Of BillingInfo)
        Dim BillingInfos As New List(Of BillingInfo)
        Dim BillingInfosCloud As List(Of ixnoviaUniversal.Web.BillingInfo)
        Try
            BillingInfosCloud = _IsZaltevexSession.Parent.WebServices.GetBillingInfo(Year, Month, _IsZaltevexSession.MandateID, BOOKINGSDATAOBJECTID)
            If BillingInfosCloud IsNot Nothing AndAlso BillingInfosCloud.Count > 0 Then
                For Each WebInfoItem As ixnoviaUniversal.Web.BillingInfo In BillingInfosCloud
                    BillingInfos.Add(New BillingInfo(WebInfoItem.MandateID, WebInfoItem.BookingDate, WebInfoItem.BillingBookings))
                Next
            End If
        Catch ex As Exception
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Billing.GetBillingData. Fehler beim Abruf der aktuellen Abrechungsdaten von den ixnovia-Webservices" & vbNewLine & ex.Message)
            Throw New BillingDataTransferException("Fehler bei GetBillingData")
        End Try
        Return BillingInfos
    End Function
    ''' <summary>
    ''' Maps each local record to a web service record carrying the year, month and object ID, and
    ''' sends them all in one WriteBillingInfo call. A Nothing or empty list sends nothing.
    ''' </summary>
    Private Sub WriteBillingData(Year As Integer, Month As Integer, BillingInfos As List(Of BillingInfo))
        Dim BillingInfosCloud As New List(Of ixnoviaUniversal.Web.BillingInfo)
        Try
            If BillingInfos IsNot Nothing AndAlso BillingInfos.Count > 0 Then
                Dim RecCount As Integer = 0
                For Each BillingInfoItem As BillingInfo In BillingInfos
                    RecCount += 1
                    BillingInfosCloud.Add(New ixnoviaUniversal.Web.BillingInfo(BillingInfoItem.MandateID, BOOKINGSDATAOBJECTID, Year, Month, BillingInfoItem.BookingDate, 0, BillingInfoItem.PayableBookings))
                Next
            End If
            If BillingInfosCloud.Count > 0 Then
                _IsZaltevexSession.Parent.WebServices.WriteBillingInfo(BillingInfosCloud)
            End If
        Catch ex As Exception
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Billing.WriteBillingData. Fehler bei der Übermittlung deraktuellen Abrechungsdaten an die ixnovia-Webservices" & vbNewLine & ex.Message)
            Throw New BillingDataTransferException("Fehler bei WriteBillingData")
        End Try
    End Sub
    ''' <summary>
    ''' Thrown by the helpers in place of lower-level errors once those have been written to the
    ''' session log.
    ''' </summary>
    Friend Class BillingDataTransferException
        Inherits ApplicationException
        Friend Sub New(Message As String)
            MyBase.New(Message)
        End Sub
    End Class
    ''' <summary>
    ''' Only sets the flag, so repeated calls have no further effect.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me._DisposedValue Then
        End If
        Me._DisposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Fügen Sie den Bereinigungscode nicht in diese Funktion ein. Fügen Sie ihn
        ' der Überladung des Elementes Dispose(ByVal disposing As Boolean) hinzu.
        Dispose(True)
    End Sub
End Class
