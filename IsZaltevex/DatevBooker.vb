' Turns one archived payment settlement into Datev booking rows, writes them as an EXTF accounting
' CSV file and records the outcome on the settlement row. Book runs the whole process: it loads
' the open items, then calls CreateBookings. CreateBookings builds one payment booking per report
' header plus sconto bookings split by VAT rate, matches headers to open items through
' GetMatchingOPs and checks account totals through ValidateAccountings. WriteDatevBookingsFile
' converts the rows via GetAccountingSequence into writer records, writes the file and an archive
' copy, and counts the payable bookings used for billing. All working data lives in the session's
' shared DataSet, and Book calls AcceptChanges at fixed points so that RejectChanges on failure
' undoes only the work done since the last accepted point.
Imports Ixnovia.Company.Datev.Rewe.Writer
Imports Ixnovia.Company.Datev.Rewe.Model.V1
Imports System.IO
Imports ixnoviaUniversal
Imports ixnoviaUniversal.Files
Imports System.Threading
Imports System.Text.RegularExpressions

Friend Class DatevBooker
    Implements IDisposable

#Region "Declarations"
    ''' <summary>
    ''' Type tag of the additional info that carries a booking's SourceInfo text into the export
    ''' file.
    ''' </summary>
    Private Const ZusatzInfoArtHerkunft As String = "Herkunft"
    ''' <summary>
    ''' Type tag of the additional info that carries UnmappableInfo; WriteDatevBookingsFile leaves
    ''' any record with this tag out of the payable count.
    ''' </summary>
    Private Const ZusatzInfoArtZuordnung As String = "Zuordnung"

    ''' <summary>
    ''' Session that owns the DataSet, settings, log and progress events; every method reads and
    ''' writes through it.
    ''' </summary>
    Private _IsZaltevexSession As IsZaltevexSession = Nothing
    Private _DisposedValue As Boolean = False        ' To detect redundant calls


#End Region


#Region "Constructors and Disposers"
    Friend Sub New(ByVal Session As IsZaltevexSession)
        MyBase.New()
        _IsZaltevexSession = Session
    End Sub
#End Region

#Region "Properties"
    Friend ReadOnly Property Parent() As IsZaltevexSession
        Get
            Return _IsZaltevexSession
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Builds a batch name such as "ISprt #2, 01.03.xx-10.03.xx" from the settlement's decade and
    ''' date range in two-digit-year form. SettlementID must exist in tabSettlementReports, because
    ''' the With block reads the found row's fields directly.
    ''' </summary>
    Friend Overloads Function GetDatevBatchNameProposal(ByVal SettlementID As Integer) As String
        With _IsZaltevexSession.DataSet.tabSettlementReports.FindByID(SettlementID)
            Return "ISprt #" & .Decade.ToString & ", " & Format(.DateFrom, "dd.MM.yy") & "-" & Format(.DateTo, "dd.MM.yy")
        End With

    End Function

    ''' <summary>
    ''' Returned by Book: the re-read settlement row on success, the number of booking rows created,
    ''' and whether the log holds any errors or warnings after the run.
    ''' </summary>
    Friend Structure BookResult
        Public Settlement As dtsIsZaltevexSession.tabSettlementReportsRow
        Public BookingCreated As Integer
        Public HasErrorsOrWarnings As Boolean
    End Structure

    ''' <summary>
    ''' Runs a full booking of one settlement, in this order: reload the settlement from its
    ''' archive, fetch open items, create bookings, ask the user if too few payments matched, write
    ''' the export file, report payable bookings for billing, optionally auto-import, then archive
    ''' the log. Any exception rolls back uncommitted DataSet changes, raises OnProcessFailed and is
    ''' rethrown to the caller.
    ''' </summary>
    Friend Overloads Function Book(ByVal Settlement As dtsIsZaltevexSession.tabSettlementReportsRow, ByVal PaymentDate As Date, ByVal DatevBatchName As String) As BookResult
        Dim result As New BookResult
        result.Settlement = Nothing
        result.BookingCreated = 0
        result.HasErrorsOrWarnings = False

        Dim Log As IsZaltevexLog = _IsZaltevexSession.Log
        Dim CancelProcess As Boolean = False

        ' Split before the Try, from the row that was passed in; its FileNameBody later becomes
        ' the last part of the export file name.
        Dim SettlementSplitInfo As SplitFileNameResult = Files.SplitFileName(Settlement.ZIPFileName)

        Try
            ' The three steps of this preparation progress bar are the three OnProcessProgress
            ' calls that follow.
            _IsZaltevexSession.OnProcessInit("Verbuchung des Zahlungsavis", 0, 3, False)

            'offene posten aus Datev auslesen
            _IsZaltevexSession.ClearForImport()

            Dim LineCounter As Integer

            ' Sets the rollback baseline: a later RejectChanges in the Catch block reverts only
            ' changes made after this point.
            _IsZaltevexSession.DataSet.AcceptChanges()

            _IsZaltevexSession.OnProcessProgress(1, "Vorbereiten des Avises ....", CancelProcess)

            Log.AddLogEntry(ErrorLogLevels.Information, "Verbuchung " & _IsZaltevexSession.SettlementReports.GetSettlementInfoText(Settlement))


            ' Settlement is replaced by the row returned from the archive reader, and every later
            ' step, including the returned result, uses that row.
            Settlement = _IsZaltevexSession.PriretroReader.ReadSettlementFromArchive(Settlement)


            _IsZaltevexSession.OnProcessProgress(2, "Einlesen der offenen Posten aus Datev-Rewe ...", CancelProcess)

            ' The return value is the number of open-item rows read; zero is treated as a
            ' configuration problem, so the run stops before any booking is created.
            LineCounter = _IsZaltevexSession.DatevCommunicator.GetDatevOps()
            If LineCounter = 0 Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Aus Datev Rewe konnten keine offenen Posten abgerufen werden." & ControlChars.CrLf & "Prüfen Sie die Einstellungen zum aktuellen Wirtschaftsjahr in den Datev-Einstellungen" & ControlChars.CrLf & "Prüfen Sie Beginn und Ende des  Kreditoren-Bereiches in den Konteneinstellungen.")
                Throw New DatevBookerException("Aus Datev konnten keine offenen Posten eingelesen werden.")
            Else
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Aus Datev-Rewe wurden " & LineCounter.ToString & " OP-Buchungen eingelesen.")
            End If

            ' Only the latest invoice date among non-deleted open items is taken, and it is logged
            ' so the user can see how current the open items are.
            Dim LastDateInOP As Date = _IsZaltevexSession.DataSet.tabDatevOP.Where(Function(e) e.RowState <> DataRowState.Deleted).Max(Function(e) e.RgDatum)
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Die offenen Posten im Kontenbereich " & _IsZaltevexSession.AccountSettings.AccountSettingsRow.CreditorsNoCircleStart.ToString & " bis " & _IsZaltevexSession.AccountSettings.AccountSettingsRow.CreditorsNoCircleEnd.ToString & " sind gebucht bis " & Format(LastDateInOP, "dd.MM.yyyy"))

            _IsZaltevexSession.OnProcessProgress(3, "Vorbereitungen abgeschlossen.", CancelProcess)
            Thread.Sleep(300)
            ' Commits the loaded open items, so a failure during booking rolls back the bookings
            ' but keeps the open items in the DataSet.
            _IsZaltevexSession.DataSet.AcceptChanges()
            _IsZaltevexSession.OnProcessComplete()

            ' This text ends up inside each booking's SourceInfo, prefixed with "Herkunft: " and
            ' followed by the header's page number.
            Dim ReportInfoText As String = "Abrechnung vom " & Format(Settlement.SettlementDate, "dd.MM.yyyy") & ",   Dekade " & Settlement.Decade.ToString & " (" & Format(Settlement.DateFrom, "dd.MM.yyyy") & " - " & Format(Settlement.DateTo, "dd.MM.yyyy") & ")"
            Dim bookingsResult = CreateBookings(Settlement, PaymentDate, ReportInfoText)

            result.BookingCreated = bookingsResult.BookingsCreated
            ' A settlement that yields no bookings at all is treated as an internal failure and
            ' aborts before any file is written.
            If bookingsResult.BookingsCreated = 0 Then
                Throw New ApplicationException("DatevBooker.Book: Die Methode CreateBookings hat keine Buchungen erzeugt!")
            End If

            ' MappingQuote is the percentage of headers matched to an open item. For example, 49
            ' of 50 matched gives 98.00 and continues silently, while 48 of 50 gives 96.00 and
            ' shows message 907 with the quote, the unmatched count and the total count.
            If bookingsResult.MappingQuote < 98D Then
                ' Anything other than OK aborts. The log is accepted first so that this abort
                ' entry survives the DataSet rollback in the Catch block.
                If _IsZaltevexSession.Parent.Messenger.Message(907).Show(Format(bookingsResult.MappingQuote, "#0.00"), bookingsResult.NotMatchedItems.ToString, bookingsResult.Items.ToString) <> MsgBoxResult.Ok Then
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Zuordnungsquote Zahlungen-> Rechnungen liegt bei " & Format(bookingsResult.MappingQuote, "#0.00") & "% Vorgang durch Benutzer abgebrochen.")
                    _IsZaltevexSession.Log.AcceptChanges()
                    Throw New DatevBookerException("Abbruch durch Benutzer")
                End If
            End If
            Dim DatevFileName As String
            Dim DatevFullFileName As String
            Dim DatevExportInfo As FileInfo

            DatevFullFileName = _IsZaltevexSession.DatevSettings.DatevSettingsRow.ExportFolder
            ' The export name is "EXTF_" followed by advisor number, client number and the
            ' settlement file body joined by underscores, with a .csv extension.
            DatevFileName = "EXTF_" & _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevBeraterNo.ToString & "_" & _IsZaltevexSession.DatevSettings.DatevSettingsRow.MandateNo.ToString & "_" & SettlementSplitInfo.FileNameBody & ".csv"
            DatevFullFileName &= "\" & DatevFileName
            ' A file left by an earlier run of the same settlement is removed first, so the export
            ' always holds only this run's bookings.
            If System.IO.File.Exists(DatevFullFileName) Then
                System.IO.File.Delete(DatevFullFileName)
            End If

            ' Export folder and file name are passed separately; the writer combines them itself,
            ' and DatevFullFileName is only used for the delete above, the log and the cleanup
            ' after a billing failure.
            DatevExportInfo = WriteDatevBookingsFile(_IsZaltevexSession.DatevSettings.DatevSettingsRow.ExportFolder, DatevFileName, Settlement.ArchiveFolder, PaymentDate, DatevBatchName, False)

            ' Counts every row in tabDatevBookings, including sconto rows, so the difference below
            ' is the number of bookings that carry an unmatched-item note.
            Dim totalBookings As Integer = _IsZaltevexSession.DataSet.tabDatevBookings.Count
            Dim payableBookings As Integer = DatevExportInfo.PayableBookings
            ' Example: 12 rows, of which 3 belong to unmatched headers, gives 9 payable and 3
            ' unpayable.
            Dim unPayableBookings As Integer = totalBookings - payableBookings

            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Buchungen in Datev-Datei ausgegeben:" & ControlChars.CrLf & "Dateiname:" & DatevFullFileName & ControlChars.CrLf & "Buchungen insgesamt:         " & totalBookings.ToString & ControlChars.CrLf & "Buchungen abrechenbar:       " & payableBookings.ToString & ControlChars.CrLf & "Buchungen nicht abrechenbar: " & unPayableBookings.ToString)

            ' These settlement fields are not yet accepted; if billing fails below, the Catch
            ' block's RejectChanges reverts them.
            Settlement.PaymentDate = PaymentDate
            Settlement.DatevBatchDate = DatevExportInfo.ExportDate
            Settlement.DatevBatchName = DatevBatchName
            Settlement.DatevFileName = DatevFileName
            Settlement.MappedComplete = bookingsResult.MappingComplete

            ' Billing is reported only when licence checking is active and at least one payable
            ' booking exists; the other two cases only leave a log entry.
            If _IsZaltevexSession.IgnoreLicence = False Then
                If payableBookings > 0 Then
                    Try
                        _IsZaltevexSession.Billing.WriteBillingToIxnovia(payableBookings, PaymentDate)
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, payableBookings.ToString & " abrechenbare Buchungen wurden an den ixnovia-Zentralrechner gemeldet.")
                    Catch ex As Exception
                        'Wenn die Lizenzierung der Buchungen nicht an den Zentralrechner übergeben werden kann
                        'ist der Vorgang abzubrechen.
                        System.IO.File.Delete(DatevFullFileName)
                        ' A failed billing report must not leave a usable booking file behind, so
                        ' both the export file and its archive copy are deleted before the run is
                        ' aborted.
                        System.IO.File.Delete(DatevExportInfo.ArchiveFullFileName)
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Fehler bei der Übermittlung der Abrechnungsinformationen." & ControlChars.CrLf & ex.Message)
                        Throw New DatevBookerException("Fehler bei der Übermittlung der Abrechnungdaten!")
                    End Try
                Else
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Es werden keine Buchungen abgerechnet.")
                End If
            Else
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Lizenzprüfung deaktiviert - Es werden keine Buchungen abgerechnet")
            End If
            ' Commits the settlement's payment and batch fields, so failures in the later steps no
            ' longer revert them.
            Settlement.AcceptChanges()

            ' Auto-import errors never abort the booking: the known AutoExportToDatevException is
            ' logged as information and any other exception as a failure, and both ask for a
            ' manual import.
            If _IsZaltevexSession.DatevSettings.DatevSettingsRow.AutoExportToDatev = True Then
                Try
                    _IsZaltevexSession.DatevCommunicator.AutoExportToDatev(Settlement)

                Catch ex As Exception
                    Dim handled As Boolean = False
                    If TypeOf (ex) Is DatevCommunicator.AutoExportToDatevException Then
                        'Fehler herausgefiltert
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Bitte importieren Sie die Daten von Hand nach Datev-Rewe.")
                        handled = True
                    End If
                    If Not handled Then
                        'Es konnte kein Exception abgefangen werden.
                        _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Bei der automatischen Übermittlung der Daten nach Datev-Rewe ist ein unerwarteter Fehler aufgetreten." & ControlChars.CrLf & "Bitte importieren Sie die Daten von Hand nach Datev-Rewe." & ControlChars.CrLf & "Verständigen Sie ggf. die ixnovia-Kundenbetreuung.")
                    End If
                End Try
                ' Set after the Try block, so the import date is stamped whether or not the
                ' automatic transfer succeeded.
                Settlement.DatevImportedDate = Now
            End If

            ' Status is derived and committed before the detail rows are deleted, so it is
            ' computed from the full details.
            _IsZaltevexSession.SettlementReports.SetTotalStatus(Settlement)
            Settlement.AcceptChanges()

            'Überflüssige Abrechnungsdetails löschen:
            _IsZaltevexSession.SettlementReports.DeleteSettlementDetailInformations(Settlement)

            ' Only the file name part of the archived log path is stored on the settlement; the
            ' full path is used below when writing the log file.
            Dim logfileArchiveFullName As String = _IsZaltevexSession.SettlementReports.GetLogArchiveFileFullName(Settlement)
            Settlement.LogFileName = Files.SplitFileName(logfileArchiveFullName).FileNameWithExtension
            Settlement.AcceptChanges()

            Dim logText As String = "Erzeugte Archivdateien:" & ControlChars.CrLf & "                   Archivverzeichnis: " & Settlement.ArchiveFolder & ControlChars.CrLf & "                    Abrechnungsdatei: " & Settlement.ZIPFileName & ControlChars.CrLf & "                 Datev-Buchungsdatei: " & Settlement.DatevFileName & " (Stapelbezeichnung: '" & Settlement.DatevBatchName & "')"
            ' Protocol lines are added only when auto-import is enabled; an empty protocol is
            ' reported as not created rather than left blank.
            If _IsZaltevexSession.DatevSettings.DatevSettingsRow.AutoExportToDatev = True Then
                If Settlement.DatevKrStapVProtocol.Trim.Length > 0 Then
                    logText &= ControlChars.CrLf & "Datev-Protokoll autom. Stapelverarb.:" & Settlement.DatevKrStapVProtocol
                Else
                    logText &= ControlChars.CrLf & "Datev-Protokoll autom. Stapelverarb.: Protokoll wurde nicht erzeugt."
                End If
                If Settlement.DatevImportProtocol.Trim.Length > 0 Then
                    logText &= ControlChars.CrLf & "Datev-Protokoll autom. Import.:" & Settlement.DatevImportProtocol
                Else
                    logText &= ControlChars.CrLf & "Datev-Protokoll autom. Import.: Protokoll wurde nicht erzeugt."
                End If
            End If
            logText &= ControlChars.CrLf & "                 Protokoll /Logdatei: " & Settlement.LogFileName
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, logText)
            ' Written after the summary entry, so the archived log file ends with the list of
            ' archive files.
            _IsZaltevexSession.Log.LogToFile(logfileArchiveFullName)

            result.Settlement = Settlement

            ' Uses Or, so both log flags are evaluated; either one sets the flag.
            result.HasErrorsOrWarnings = _IsZaltevexSession.Log.HasErrors Or _IsZaltevexSession.Log.HasWarnings
            _IsZaltevexSession.OnProcessComplete()

        Catch ex As Exception
            ' Reverts every DataSet change since the last AcceptChanges, which can be at the start
            ' of Book, after loading the open items, or at the settlement commits, depending on
            ' where the failure happened.
            _IsZaltevexSession.DataSet.RejectChanges()
            _IsZaltevexSession.OnProcessFailed()

            ' Rethrows the original exception, so callers see DatevBookerException or the
            ' underlying error unchanged.
            Throw
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Counters from CreateBookings that Book uses for the mapping-quote prompt and for the
    ''' settlement's MappedComplete flag.
    ''' </summary>
    Private Structure CreateBookingsResult
        Public Items As Integer
        Public MatchedItems As Integer
        Public NotMatchedItems As Integer
        Public ScontoInvalidItems As Integer
        Public BookingsCreated As Integer
        Public MappingQuote As Decimal
        Public MappingComplete As Boolean
    End Structure
    ''' <summary>
    ''' Rebuilds tabDatevBookings from scratch for the settlement's report headers. Each header
    ''' gives one payment booking of gross minus sconto against the clearance account, plus one
    ''' booking per non-zero sconto VAT part against that rate's sconto account. Control-sum
    ''' mismatches throw DatevBookerException unless the session disables control checks, in which
    ''' case they are only logged as warnings.
    ''' </summary>
    Private Function CreateBookings(ByVal Settlement As dtsIsZaltevexSession.tabSettlementReportsRow, ByVal PaymentDate As Date, ByVal SettlementBaseInfo As String) As CreateBookingsResult
        Dim result As New CreateBookingsResult

        Dim bookingsCreated As Integer = 0
        Dim processedItems As Integer = 0
        Dim mappedItems As Integer = 0
        Dim notMatchedItems As Integer = 0
        Dim scontoInvalidItems As Integer = 0
        Dim mappingQuote As Decimal
        Dim mappingComplete As Boolean = False
        Dim itemLineCounter As Integer = 0
        Dim totalScontoAmount As Decimal = 0D
        Dim totalPayableAmount As Decimal = 0D
        Dim logType As ErrorLogLevels = ErrorLogLevels.EmptyLine


        ' Clearing first means repeated calls never add up bookings from an earlier run.
        _IsZaltevexSession.DataSet.tabDatevBookings.Clear()
        ' The header count sets the range of the per-item progress bar below.
        Dim ReportHeaders As List(Of dtsIsZaltevexSession.tabSettlementReportHeadersRow) = _IsZaltevexSession.SettlementReports.GetReportHeaders(Settlement.ID)
        _IsZaltevexSession.OnProcessInit("Verbuchung des Zahlungsavis", 0, ReportHeaders.Count, False)

        ' Read once, so the same setting governs the per-header sconto check here and the account
        ' checks in ValidateAccountings.
        Dim DoNotCheckControlAmounts As Boolean = _IsZaltevexSession.DoNotCheckControlAmounts
        If DoNotCheckControlAmounts Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, "Die Kontrollsummenprüfung wurde deaktiviert (Benutzer:" & My.User.Name & ")" & ControlChars.CrLf & "Ixnovia GmbH übernimmt für die erzeugten Buchungen KEINE HAFTUNG!!" & ControlChars.CrLf & "Die folgenden Kontrollsummenfehler führen nicht mehr zum Abbruch des Verarbeitungsvorgangs, sondern werden nur noch als Warnung angezeigt!")
        End If
        ' processedItems and itemLineCounter both rise by one per header; the first feeds the
        ' mapping quote and the second the progress text.
        For Each ReportHeader In ReportHeaders
            processedItems += 1

            Dim netPaymentAmount As Decimal

            Dim ScontoInfo As dtsIsZaltevexSession.tabSettlementReportHeaderScontoInfosRow
            ScontoInfo = Nothing
            ' A header without sconto info leaves ScontoInfo at Nothing. Any other
            ' InvalidOperationException without this German framework message is rethrown
            ' and aborts the booking.
            Try
                ScontoInfo = _IsZaltevexSession.DataSet.tabSettlementReportHeaderScontoInfos.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.SettlementReportHeaderID = ReportHeader.ID).FirstOrDefault
            Catch ex As InvalidOperationException
                If Not ex.Message.Contains("Sequenz enthält keine Elemente") Then
                    Throw
                End If
            End Try

            ' Nothing means no open item matched by number and date, and the header is then booked
            ' to the unmappables account.
            Dim MatchedDatevOP As dtsIsZaltevexSession.tabDatevOPRow = GetMatchingOPs(ReportHeader)

            'Nun also los
            Dim datevDebitorAccount As Integer = 0
            ' Reset on every header, because the sconto loop below reuses this variable for the
            ' sconto accounts.
            Dim datevClearanceAccount As Integer = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ClearanceAccount
            Dim unmappable As String = ""
            Dim voucherNo1 As String = ""
            ' Exported as the "Herkunft" additional info, so every booking, sconto rows included,
            ' can be traced back to its header.
            Dim itemsource As String = "Herkunft: " & SettlementBaseInfo & ", Paginier-Nr. " & ReportHeader.Rechnungsnummer.ToString

            ' A matched header takes the open item's account and invoice number; only matched
            ' headers raise mappedItems.
            If Not MatchedDatevOP Is Nothing Then
                'Debitor ist bekannt
                datevDebitorAccount = MatchedDatevOP.OPKtoNr
                voucherNo1 = MatchedDatevOP.RGNr
                mappedItems += 1
            Else
                'Debitor ist unbekannt
                datevDebitorAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.UnmappablesAccount

                ' The supplier name is shortened to 80 characters only inside the unmappable note;
                ' the log entry below keeps the full name.
                Dim supplierName As String = ReportHeader.LieferantenName
                If supplierName.Length > 80 Then supplierName = supplierName.Substring(0, 80)

                unmappable = "Rg. / GS konnte nicht erm. werden. Lieferant = " & supplierName & " Rg.-Nr. =" & ReportHeader.RechnungsNummerLieferant & " Rg.-Datum =" & Format(ReportHeader.Rechnungsdatum, "dd.MM.yyyy") & " Rg-Betrag = " & Format(ReportHeader.BruttoBetrag, "###,###,##0.00")
                ' Unmatched headers use the supplier's own invoice number, cleaned and cut to the
                ' configured voucher field length.
                voucherNo1 = FitDatevVoucherNo(ReportHeader.RechnungsNummerLieferant, _IsZaltevexSession.DatevSettings.DatevSettingsRow.VoucherNoCompareDirectionID)

                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, "Rechnung. / Gutschrift konnte nicht ermittelt werden." & ControlChars.CrLf & "Lieferant = " & ReportHeader.LieferantenName & ControlChars.CrLf & "Rg.-Nr. =" & ReportHeader.RechnungsNummerLieferant & " Rg.-Datum =" & Format(ReportHeader.Rechnungsdatum, "dd.MM.yyyy") & " Rg-Betrag = " & Format(ReportHeader.BruttoBetrag, "###,###,##0.00") & ControlChars.CrLf & "Der Vorgang wurde auf Konto " & _IsZaltevexSession.AccountSettings.AccountSettingsRow.UnmappablesAccount.ToString & " gebucht.")
                ' Each unmatched header counts once, no matter how many sconto bookings it
                ' produces.
                notMatchedItems += 1
            End If

            ' Example: gross 119.00 with sconto 2.38 gives a payment booking of 116.62; a negative
            ' result is labelled as a credit note instead of a payment.
            netPaymentAmount = ReportHeader.BruttoBetrag - ReportHeader.SkontoBetrag

            Dim debitText As String = "Zahlung"
            If netPaymentAmount < 0 Then
                debitText = "Gutschrift"
            End If
            debitText &= "/" & ReportHeader.LieferantenName

            ' Cut to 60 characters, the length GetAccountingSequence also enforces when the text
            ' is exported.
            debitText = debitText.Trim
            If debitText.Length > 60 Then debitText = debitText.Substring(0, 60)

            Dim createdBooking As dtsIsZaltevexSession.tabDatevBookingsRow

            ' Booking key 0 is exported as an empty key; the payment booking gets no cost center.
            createdBooking = _IsZaltevexSession.DataSet.tabDatevBookings.NewtabDatevBookingsRow
            createdBooking.Amount = netPaymentAmount
            createdBooking.Account = datevDebitorAccount
            createdBooking.BookingKey = 0
            createdBooking.ContraAccount = datevClearanceAccount
            createdBooking.VoucherDate = PaymentDate
            createdBooking.VoucherNo1 = voucherNo1
            createdBooking.BookingText = debitText
            createdBooking.SourceInfo = itemsource
            createdBooking.UnmappableInfo = unmappable
            createdBooking.ScontoInvalidInfo = ""
            _IsZaltevexSession.DataSet.tabDatevBookings.AddtabDatevBookingsRow(createdBooking)
            bookingsCreated += 1
            ' Running total kept alongside the booking; ValidateAccountings compares the
            ' clearance-account sum against the settlement's total payment amount.
            totalPayableAmount += netPaymentAmount

            'Nun noch die Skontobuchungen
            Dim scontoWriteCounter As Decimal = 0D
            ' Headers without sconto info get only the payment booking, and the sconto control
            ' check for them is skipped.
            If Not ScontoInfo Is Nothing Then
                ' Six (sc, scPart) combinations cover five VAT parts: (0,0)=19% full, (1,0)=16%
                ' full, (0,1)=7% reduced, (1,1)=5% reduced and (1,2)=no VAT. (0,2) assigns
                ' nothing, so its amount stays zero and it is skipped.
                For sc As Integer = 0 To 1
                    For scPart As Integer = 0 To 2
                        Dim scontoPartAmount As Decimal = 0D
                        Dim bookingKey As Integer = 0
                        Dim scontoText As String = ""


                        ' Each part brings its own amount, booking key, sconto account and cost
                        ' center, all taken from the account settings.
                        Select Case scPart
                            Case 0
                                If sc = 0 Then
                                    scontoPartAmount = ScontoInfo.ScontoAmountFullVAT19
                                    bookingKey = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoFullVATBookingKey19
                                    datevClearanceAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountFullVAT19
                                    scontoText = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoCostCenterFullVAT19
                                End If
                                If sc = 1 Then
                                    scontoPartAmount = ScontoInfo.ScontoAmountFullVAT16
                                    bookingKey = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoFullVATBookingKey16
                                    datevClearanceAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountFullVAT16
                                    scontoText = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoCostCenterFullVAT16
                                End If
                            Case 1
                                If sc = 0 Then
                                    scontoPartAmount = ScontoInfo.ScontoAmountRedVAT7
                                    bookingKey = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoRedVATBookingKey7
                                    datevClearanceAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountRedVAT7
                                    scontoText = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoCostCenterRedVAT7
                                End If
                                If sc = 1 Then
                                    scontoPartAmount = ScontoInfo.ScontoAmountRedVAT5
                                    bookingKey = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoRedVATBookingKey5
                                    datevClearanceAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountRedVAT5
                                    scontoText = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoCostCenterRedVAT5
                                End If
                            Case 2
                                If sc = 1 Then
                                    scontoPartAmount = ScontoInfo.ScontoAmountNoVAT
                                    bookingKey = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoNoVATBookingKey
                                    datevClearanceAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountNoVAT
                                    scontoText = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoCostCenterNoVAT
                                End If
                        End Select

                        ' Zero parts create no row. A negative part is labelled as refunded sconto
                        ' and keeps its sign, which GetAccountingSequence turns into a credit-side
                        ' entry.
                        If scontoPartAmount <> 0D Then
                            debitText = "Skto. "
                            If scontoPartAmount < 0 Then
                                debitText = "erst. Skto. "
                            End If
                            debitText &= ReportHeader.LieferantenName

                            ' The asterisk is added before truncation, so it survives when the
                            ' text is cut to 60 characters.
                            If ScontoInfo.InvalidateInfo.Length > 0 Then
                                debitText = "*" & debitText
                            End If
                            If debitText.Length > 60 Then debitText = debitText.Substring(0, 60)
                            ' Sconto bookings share the header's account, voucher number, source
                            ' and unmappable notes, so unmatched headers also land on the
                            ' unmappables account for sconto.
                            createdBooking = _IsZaltevexSession.DataSet.tabDatevBookings.NewtabDatevBookingsRow
                            createdBooking.Amount = scontoPartAmount
                            createdBooking.Account = datevDebitorAccount
                            createdBooking.BookingKey = bookingKey
                            createdBooking.ContraAccount = datevClearanceAccount
                            createdBooking.VoucherDate = PaymentDate
                            createdBooking.VoucherNo1 = voucherNo1
                            createdBooking.CostCenter = scontoText
                            createdBooking.BookingText = debitText
                            createdBooking.SourceInfo = itemsource
                            createdBooking.UnmappableInfo = unmappable
                            createdBooking.ScontoInvalidInfo = ScontoInfo.InvalidateInfo
                            _IsZaltevexSession.DataSet.tabDatevBookings.AddtabDatevBookingsRow(createdBooking)
                            bookingsCreated += 1
                            ' scontoWriteCounter sums only this header's sconto parts for the
                            ' check against SkontoBetrag below.
                            scontoWriteCounter += scontoPartAmount
                            totalScontoAmount = totalScontoAmount + scontoPartAmount
                        End If
                    Next
                Next
                ' Each header with invalidate info counts once as a sconto-invalid item, which
                ' later prevents MappingComplete.
                If ScontoInfo.InvalidateInfo.Trim.Length > 0 Then
                    _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, "Skonto mit mehreren Steuersätzen, manuelle Kontrolle erforderlich." & ControlChars.CrLf & "Lieferant = " & ReportHeader.LieferantenName & ControlChars.CrLf & "Rg.-Nr. =" & ReportHeader.RechnungsNummerLieferant & " Rg.-Datum =" & Format(ReportHeader.Rechnungsdatum, "dd.MM.yyyy") & " Rg-Betrag = " & Format(ReportHeader.BruttoBetrag, "###,###,##0.00"))
                    scontoInvalidItems += 1
                End If
                'Bekanntgegebene Skontosumme und Summe der geschriebenen Buchungen vergleichen.
                'Bei Abweichung Programmabbruch!
                If scontoWriteCounter <> ReportHeader.SkontoBetrag Then
                    ' Example: SkontoBetrag 2.38 split as 1.90 at 19% and 0.48 at 7% sums to 2.38
                    ' and passes; any difference logs a failure and throws, or only warns when
                    ' control checks are disabled.
                    logType = ErrorLogLevels.Failure
                    If DoNotCheckControlAmounts Then
                        logType = ErrorLogLevels.Warning
                    End If
                    _IsZaltevexSession.Log.AddLogEntry(logType, "Fehler bei der Verbuchung der Rechnung-Nr. " & ReportHeader.RechnungsNummerLieferant & ". Das gebuchte Skonto (" & Format(scontoWriteCounter, "###,###,##0.00") & ") entspricht nicht dem auf der Rechnung ausgewiesenen Skontobetrag " & Format(ReportHeader.SkontoBetrag, "###,###,##0.00") & ControlChars.CrLf & "Der Vorgang wurde auf Konto " & _IsZaltevexSession.AccountSettings.AccountSettingsRow.UnmappablesAccount.ToString & " gebucht.")
                    If Not DoNotCheckControlAmounts Then
                        Throw New DatevBookerException("Fehler in Skontoverbuchung")
                    End If
                End If
            End If
            itemLineCounter += 1
            Dim cancelProcess As Boolean = False
            _IsZaltevexSession.OnProcessProgress(itemLineCounter, "Verbuche " & itemLineCounter.ToString & " von " & ReportHeaders.Count.ToString, cancelProcess)
        Next
        ' Runs after all headers are booked, because it compares account totals over the whole
        ' table against the settlement's totals.
        ValidateAccountings(Settlement, DoNotCheckControlAmounts)

        If notMatchedItems > 0 Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, notMatchedItems.ToString & " Zahlungen konnten keiner Rechnung zugeordnet werden." & ControlChars.CrLf & "Die nicht zugeordneten Zahlungen und deren Skonto wurden auf das Konto " & _IsZaltevexSession.AccountSettings.AccountSettingsRow.UnmappablesAccount.ToString & " gebucht." & ControlChars.CrLf & "Detailangaben finden Sie in den Zusatzinformationen der jeweiligen Buchung." & ControlChars.CrLf & "Das Klärungskonto muss von Hand bereinigt werden.")
        Else
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Alle " & ReportHeaders.Count.ToString & " Zahlungen und Gutschriften konnten jeweils einem offenen Posten zugeordnet werden.")
        End If
        If scontoInvalidItems > 0 Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Warning, scontoInvalidItems.ToString & " Skonti basieren auf unterschiedlichen Steuersätzen und müssen ggf. manuell korrigiert werden." & ControlChars.CrLf & "Detailangaben finden Sie in den Zusatzinformationen der jeweiligen Buchung.")
        End If
        ' Complete only when every header matched and no sconto spanned several VAT rates; Book
        ' stores this on the settlement as MappedComplete.
        If notMatchedItems = 0 And scontoInvalidItems = 0 Then
            mappingComplete = True
        End If
        If notMatchedItems = 0 AndAlso scontoInvalidItems = 0 Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Das Zaltevex wurde vollständig und korrekt verbucht. Es sind keine Nacharbeiten in Datev-Rewe erforderlich.")
        Else
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Das Zaltevex wurde vollständig verbucht. Es sind jedoch Nacharbeiten in Datev-Rewe erforderlich.")
        End If

        'Statistik und Eckdaten
        mappingQuote = 0D
        If processedItems > 0 Then
            ' Rounded to two decimals: 2 of 3 matched gives 66.67. With no headers the quote stays
            ' 0.
            mappingQuote = Math.Round(mappedItems / processedItems * 100, 2)
        End If

        _IsZaltevexSession.OnProcessComplete()
        result.Items = processedItems
        result.NotMatchedItems = notMatchedItems
        result.ScontoInvalidItems = scontoInvalidItems
        result.BookingsCreated = bookingsCreated
        result.MappingQuote = mappingQuote
        result.MappingComplete = mappingComplete
        Return result
    End Function

    ''' <summary>
    ''' Finds the open item for a header by invoice number and identical invoice date, taking the
    ''' lowest ID when several match. The configured compare direction decides whether the open
    ''' item's number must be a prefix or a suffix of the header's number. Any other direction value
    ''' returns Nothing.
    ''' </summary>
    Private Function GetMatchingOPs(ByVal reportHeader As dtsIsZaltevexSession.tabSettlementReportHeadersRow) As dtsIsZaltevexSession.tabDatevOPRow
        Dim result As dtsIsZaltevexSession.tabDatevOPRow
        result = Nothing

        If _IsZaltevexSession.DatevSettings.DatevSettingsRow.VoucherNoCompareDirectionID = VoucherNoCompareDirections.FromLeft Then
            ' Prefix match: a header number "12345-A" matches an open item numbered "12345" if the
            ' dates are equal.
            result = _IsZaltevexSession.DataSet.tabDatevOP.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso reportHeader.RechnungsNrOpZuordnung.StartsWith(e.RGNr) AndAlso e.RgDatum = reportHeader.Rechnungsdatum).OrderBy(Function(e) e.ID).FirstOrDefault
            If result Is Nothing Then
                ' Second attempt with leading zeros stripped from the header number, so "000123"
                ' can match an open item numbered "123".
                result = _IsZaltevexSession.DataSet.tabDatevOP.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso RemoveLeadingZeros(reportHeader.RechnungsNrOpZuordnung).StartsWith(e.RGNr) AndAlso e.RgDatum = reportHeader.Rechnungsdatum).OrderBy(Function(e) e.ID).FirstOrDefault
            End If
        End If
        If _IsZaltevexSession.DatevSettings.DatevSettingsRow.VoucherNoCompareDirectionID = VoucherNoCompareDirections.FromRight Then
            ' Suffix match: a header number "RE12345" matches an open item numbered "12345" if the
            ' dates are equal.
            result = _IsZaltevexSession.DataSet.tabDatevOP.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso reportHeader.RechnungsNrOpZuordnung.EndsWith(e.RGNr) AndAlso e.RgDatum = reportHeader.Rechnungsdatum).OrderBy(Function(e) e.ID).FirstOrDefault
            If result Is Nothing Then

                result = _IsZaltevexSession.DataSet.tabDatevOP.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso RemoveLeadingZeros(reportHeader.RechnungsNrOpZuordnung).EndsWith(e.RGNr) AndAlso e.RgDatum = reportHeader.Rechnungsdatum).OrderBy(Function(e) e.ID).FirstOrDefault
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns the text from its first non-zero character onward, for example "00450" becomes
    ''' "450". An all-zero or empty text returns an empty string.
    ''' </summary>
    Private Function RemoveLeadingZeros(ByVal text As String) As String
        Dim result As String = ""
        For p As Integer = 0 To text.Length - 1
            If text.Substring(p, 1) <> "0" Then
                result = text.Substring(p, text.Length - p)
                Exit For
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Compares the booked totals per account with the settlement's control amounts: the clearance
    ''' account against the total payment, then each sconto account against its VAT-specific sconto
    ''' total. A mismatch throws DatevBookerException unless control checks are disabled, in which
    ''' case it is logged as a warning.
    ''' </summary>
    Private Sub ValidateAccountings(ByVal settlement As dtsIsZaltevexSession.tabSettlementReportsRow, ByVal doNotCheckControlAmounts As Boolean)
        Dim logType As ErrorLogLevels = ErrorLogLevels.Information

        'Verrechnungskonto closen:
        Dim sumOfClearanceAccount As Decimal = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ContraAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ClearanceAccount).Sum(Function(e) e.Amount)
        ' Only rows whose contra account is the clearance account are summed, which are the
        ' payment bookings from CreateBookings; an empty match sums to zero.
        If sumOfClearanceAccount = settlement.TotalPaymentAmount Then
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Der Saldo des Verrechnungskontos entspricht dem Zahlbetrag des Zaltevex (" & Format(settlement.TotalPaymentAmount, "###,###,##0.00") & ")")
        Else
            logType = ErrorLogLevels.Failure
            If doNotCheckControlAmounts Then
                logType = ErrorLogLevels.Warning
            End If
            _IsZaltevexSession.Log.AddLogEntry(logType, "Der Saldo des Verrechnungskontos (" & Format(sumOfClearanceAccount, "###,###,##0.00") & ") entspricht nicht dem Zahlbetrag des Zaltevex (" & Format(settlement.TotalPaymentAmount, "###,###,##0.00") & ")" & ControlChars.CrLf & "Bitte verständigen Sie die ixnovia-Kundenbetreuung")
            If Not doNotCheckControlAmounts Then
                Throw New DatevBookerException("Saldo Verrechnungskonto stimmt nicht")
            End If
        End If

        'Skontokonto Vollsteuersatz closen
        For i As Integer = 0 To 1
            ' First loop: full VAT, i = 0 for 16% and i = 1 for 19%.
            Dim scontoAmountControl As Decimal = 0D
            Dim sumOfScontoAccount As Decimal = 0D
            Dim scontoVatText As String = ""

            ' Any exception while reading the control amount or summing skips this rate with no
            ' log entry.
            Try
                If i = 0 Then
                    scontoVatText = "16"
                    scontoAmountControl = settlement.ScontoAmountFullVAT16
                    sumOfScontoAccount = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ContraAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountFullVAT16).Sum(Function(e) e.Amount)
                End If
                If i = 1 Then
                    scontoVatText = "19"
                    scontoAmountControl = settlement.ScontoAmountFullVAT19
                    sumOfScontoAccount = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ContraAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountFullVAT19).Sum(Function(e) e.Amount)
                End If
            Catch ex As Exception
                Continue For
            End Try
            ' Exact decimal equality: a difference of 0.01 already counts as a mismatch.
            If sumOfScontoAccount = scontoAmountControl Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Der Saldo des Skonto-Kontos Regelsteuer (" & scontoVatText & "%) entspricht dem Skontobetrag Regelsteuer (" & scontoVatText & "%)  des Zaltevex (" & Format(scontoAmountControl, "###,###,##0.00") & ")")
            Else
                logType = ErrorLogLevels.Failure
                If doNotCheckControlAmounts Then
                    logType = ErrorLogLevels.Warning
                End If
                _IsZaltevexSession.Log.AddLogEntry(logType, "Der Saldo des Skonto-Kontos Regelsteuer (" & scontoVatText & "%, " & Format(sumOfScontoAccount, "###,###,##0.00") & ") entspricht nicht dem Skontobetrag Regelsteuer (" & scontoVatText & "%) des Zaltevex (" & Format(scontoAmountControl, "###,###,##0.00") & ")" & ControlChars.CrLf & "Bitte verständigen Sie die ixnovia-Kundenbetreuung")
                If Not doNotCheckControlAmounts Then
                    Throw New DatevBookerException("Saldo Skontokonto Regelsteuersatz stimmt nicht.")
                End If
            End If

        Next

        'Skontokonto ermäßigter Steuersatz closen
        For i As Integer = 0 To 1
            ' Second loop: reduced VAT, i = 0 for 5% and i = 1 for 7%, handled the same way as the
            ' full-VAT loop.
            Dim sumOfScontoAccount As Decimal = 0D
            Dim scontoAmountControl As Decimal = 0D
            Dim scontoVatText As String = ""

            Try
                If i = 0 Then
                    scontoVatText = "5"
                    scontoAmountControl = settlement.ScontoAmountRedVAT5
                    sumOfScontoAccount = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ContraAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountRedVAT5).Sum(Function(e) e.Amount)
                End If
                If i = 1 Then
                    scontoVatText = "7"
                    scontoAmountControl = settlement.ScontoAmountRedVAT7
                    sumOfScontoAccount = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ContraAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountRedVAT7).Sum(Function(e) e.Amount)
                End If
            Catch ex As Exception
                Continue For
            End Try
            If sumOfScontoAccount = scontoAmountControl Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Der Saldo des Skonto-Kontos ermäßigte Steuer (" & scontoVatText & "%) entspricht dem Skontobetrag ermäßigte Steuer (" & scontoVatText & ")% des Zaltevex (" & Format(scontoAmountControl, "###,###,##0.00") & ")")
            Else
                logType = ErrorLogLevels.Failure
                If doNotCheckControlAmounts Then
                    logType = ErrorLogLevels.Warning
                End If
                _IsZaltevexSession.Log.AddLogEntry(logType, "Der Saldo des Skonto-Kontos ermäßigte Steuer (" & scontoVatText & "% ," & Format(sumOfScontoAccount, "###,###,##0.00") & ") entspricht nicht dem Skontobetrag ermäßigte Steuer (" & scontoVatText & ") % des Zaltevex (" & Format(scontoAmountControl, "###,###,##0.00") & ")" & ControlChars.CrLf & "Bitte verständigen Sie die ixnovia-Kundenbetreuung")
                If Not doNotCheckControlAmounts Then
                    Throw New DatevBookerException("Saldo Skontokonto Regelsteuersatz stimmt nicht.")
                End If
            End If

        Next
        'Skontokonto ohne Steuer closen
        Try
            ' The no-VAT check runs once without a loop. Its own mismatch exception is rethrown,
            ' while any other exception ends the method silently.
            Dim sumOfScontoAccount As Decimal = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted AndAlso e.ContraAccount = _IsZaltevexSession.AccountSettings.AccountSettingsRow.ScontoAccountNoVAT).Sum(Function(e) e.Amount)
            If sumOfScontoAccount = settlement.ScontoAmountNoVAT Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Information, "Der Saldo des Skonto-Kontos ohne Steuer entspricht dem Skontobetrag ohne Steuer des Zaltevex (" & Format(settlement.ScontoAmountNoVAT, "###,###,##0.00") & ")")
            Else
                logType = ErrorLogLevels.Failure
                If doNotCheckControlAmounts Then
                    logType = ErrorLogLevels.Warning
                End If
                _IsZaltevexSession.Log.AddLogEntry(logType, "Der Saldo des Skonto-Kontos ohne Steuer (" & Format(sumOfScontoAccount, "###,###,##0.00") & ") entspricht nicht dem Skontobetrag ohne Steuer des Zaltevex (" & Format(settlement.ScontoAmountNoVAT, "###,###,##0.00") & ")" & ControlChars.CrLf & "Bitte verständigen Sie die ixnovia-Kundenbetreuung")
                If Not doNotCheckControlAmounts Then
                    Throw New DatevBookerException("Saldo Skontokonto Regelsteuersatz stimmt nicht.")
                End If
            End If
        Catch ex As DatevBookerException
            Throw
        Catch ex As Exception
            Return
        End Try
    End Sub

    Private Function FitDatevVoucherNo(ByVal VoucherNo As String, ByVal Direction As VoucherNoCompareDirections) As String
        ' Strips every character except letters, digits and $ % & * + - /. If the result is still
        ' longer than the configured voucher length, the start or the end is kept depending on the
        ' direction. Example with max length 6: "AB-12/345#7" becomes "AB-12/3457", which gives
        ' "AB-12/" from the left or "2/3457" from the right.
        Dim result As String = VoucherNo.ToString

        'Sonderzeichen entfernen.
        result = Regex.Replace(result, "[^0-9a-zA-Z$%&*+\-/]", "")

        ' Texts at or below the maximum length are returned after cleaning only, and a direction
        ' other than FromLeft or FromRight never shortens them.
        Dim maxLen As Integer = _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevMaxVoucherNo1Len
        If result.Length > maxLen Then
            If Direction = VoucherNoCompareDirections.FromLeft Then
                result = result.Substring(0, maxLen).Trim
            End If
            If Direction = VoucherNoCompareDirections.FromRight Then
                result = result.Substring(result.Length - maxLen, maxLen).Trim

            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Export summary returned by WriteDatevBookingsFile; Book uses ExportDate, PayableBookings and
    ''' ArchiveFullFileName.
    ''' </summary>
    Private Structure FileInfo
        Public FullFileName As String
        Public ArchiveFullFileName As String
        Public FileName As String
        Public Inhalt As String
        Public DatumVon As Date
        Public DatumBis As Date
        Public Buchungssumme As Decimal
        Public WriteCounter As Integer
        Public ExportDate As Date
        Public PayableBookings As Integer
    End Structure

    ''' <summary>
    ''' Exportiert alle im Verarbeitungsverzeichnis vorhandenen Buchungen.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function WriteDatevBookingsFile(ByVal exportPath As String, ByVal bookingsFileName As String, ByVal archiveFolder As String, ByVal dateFromTo As Date, ByVal contentDescription As String, ByVal fixBookings As Boolean) As FileInfo

        ' Writes all non-deleted booking rows as one accounting-sequence file into exportPath and,
        ' unless a debug import folder is set, copies it into archiveFolder. dateFromTo serves as
        ' both the start and end date of the batch. With no bookings nothing is written and only
        ' the preset summary is returned.
        Dim writeCounter As Integer = 0
        Dim buchungssumme As Decimal
        Dim bookingCounter As Integer = 0
        Dim displayFileName As String = ""
        Dim archiveCopy As String

        Dim exportInfo As New FileInfo
        exportInfo.FullFileName = exportPath
        exportInfo.FileName = bookingsFileName
        exportInfo.Inhalt = contentDescription
        exportInfo.DatumVon = dateFromTo
        exportInfo.DatumBis = dateFromTo
        exportInfo.Buchungssumme = 0D
        exportInfo.WriteCounter = 0
        ' The export timestamp is taken at the start of the call, before the file is written, and
        ' Book stores it as the batch date.
        exportInfo.ExportDate = Now
        exportInfo.PayableBookings = 0
        Dim DatevBookings As List(Of dtsIsZaltevexSession.tabDatevBookingsRow) = _IsZaltevexSession.DataSet.tabDatevBookings.Where(Function(e) e.RowState <> DataRowState.Deleted).ToList

        ' More than 99,999 bookings are refused before anything is written.
        If DatevBookings.Count > 99999 Then
            Throw New ApplicationException("Anzahl der Buchungen zu groß. Pro Vorlauf dürfen max. 99 999 Buchungen exportiert werden!")
        End If
        If DatevBookings.Count > 0 Then
            ' A day-and-month setting with or without a trailing dot gets exactly one dot before
            ' the fiscal year is appended.
            Dim dateText As String = _IsZaltevexSession.DatevSettings.DatevSettingsRow.FiscalYearBeginDayAndMonth
            If Not dateText.EndsWith(".") Then dateText &= "."
            dateText &= _IsZaltevexSession.DatevSettings.DatevSettingsRow.FiscalYear.ToString
            ' The text is converted implicitly with the current culture; text that does not parse
            ' as a date throws and aborts the export.
            Dim fiscalYearBegin As Date = dateText

            Dim accountingList As List(Of AccountingRecord) = GetAccountingSequence(DatevBookings)

            Dim fh As New FileHeader
            With fh
                .CSVFormatVersionNumber = CSVFormatVersionNumber.v5_10
                .DataCategoryID = DataCategoryID.AccountingSequence
                .FormatVersion = 7
                .Origin = "DK"
                .AdvisorNumber = _IsZaltevexSession.DatevSettings.DatevSettingsRow.DatevBeraterNo
                .ClientNumber = _IsZaltevexSession.DatevSettings.DatevSettingsRow.MandateNo
                .FiscalYearBegin = fiscalYearBegin
                .ExportedBy = "Ixnovia IsZaltevex " & Me.Parent.Parent.ProgramVersion
                ' Book always passes False, so files from a booking run are marked as not
                ' committed.
                If fixBookings = False Then .Comitted = 0 Else .Comitted = 1
                ' Account length is one less than the number of digits of the creditor range end:
                ' an end of 99999 gives 4.
                .LedgerAccountsLength = _IsZaltevexSession.AccountSettings.AccountSettingsRow.CreditorsNoCircleEnd.ToString.Length - 1
                .DateFrom = dateFromTo
                .DateTo = dateFromTo
                .Description = contentDescription
                .AccountingTransactionType = 1
                .AccountingPurpose = 0
            End With
            ' The writer returns its write count, which is stored as WriteCounter.
            writeCounter = New Ixnovia.Company.Datev.Rewe.Writer.AccountingFileWriter().WriteFile(exportPath, bookingsFileName, fh, accountingList)
            ' Payable means carrying no "Zuordnung" info, so every booking of an unmatched header,
            ' sconto rows included, is excluded.
            bookingCounter = accountingList.Where(Function(a) a.AdditionalInfos IsNot Nothing AndAlso Not a.AdditionalInfos.Where(Function(z) z.Type = ZusatzInfoArtZuordnung).Any).Count
            ' Sums the absolute amounts produced by GetAccountingSequence, so credit-side entries
            ' raise the total as well.
            buchungssumme = accountingList.Sum(Function(a) a.Amount)

            Dim importDir As String = Path.Combine(exportPath, bookingsFileName)
            archiveCopy = ""
            'Solange die Datev-Rewe Importfunktion noch buggy ist, funktioniert es nicht den
            'Archivordner als Importverzeichnis freizugeben
            If _IsZaltevexSession.MandateSettings.DebugImportFolder.Length = 0 And archiveFolder.Length > 0 Then
                ' The archive copy exists only when no debug import folder is set and an archive
                ' folder is given; otherwise ArchiveFullFileName stays empty.
                archiveCopy = Path.Combine(archiveFolder, bookingsFileName)
                If File.Exists(archiveCopy) Then
                    File.Delete(archiveCopy)
                End If
                File.Copy(importDir, archiveCopy, True)
            End If
            ' Set only when bookings exist; with an empty table the summary keeps its initial
            ' values.
            exportInfo.ArchiveFullFileName = archiveCopy
            exportInfo.Buchungssumme = buchungssumme
            exportInfo.PayableBookings = bookingCounter
            exportInfo.WriteCounter = writeCounter
        End If

        Return exportInfo
    End Function

    ''' <summary>
    ''' Maps each booking row one-to-one, in list order, to a writer record: the sign becomes the
    ''' debit/credit flag, key 0 becomes no key, and non-empty source and unmappable notes become
    ''' typed additional infos.
    ''' </summary>
    Private Function GetAccountingSequence(ByVal datevBookings As List(Of dtsIsZaltevexSession.tabDatevBookingsRow)) As List(Of AccountingRecord)
        Dim result As New List(Of AccountingRecord)
        For r As Integer = 0 To datevBookings.Count - 1
            Dim bookingRow As dtsIsZaltevexSession.tabDatevBookingsRow = datevBookings(r)

            ' Trimmed and cut to 60 characters again, so rows filled by other code are also kept
            ' within the text field length.
            Dim buchungstext As String = bookingRow.BookingText.Trim
            If buchungstext.Length > 60 Then
                buchungstext = buchungstext.Substring(0, 60)
            End If
            Dim bKey As String = Nothing
            If bookingRow.BookingKey <> 0 Then bKey = bookingRow.BookingKey.ToString
            Dim amount As Decimal = bookingRow.Amount
            ' The amount is exported as a positive value: -12.50 becomes 12.50 with "H", and 12.50
            ' stays 12.50 with "S".
            Dim dcIndicator As String = "S"
            If amount < 0 Then
                amount = Math.Abs(amount)
                dcIndicator = "H"
            End If
            Dim newItem As New AccountingRecord
            newItem.Amount = amount
            newItem.DebitCreditIdentifier = dcIndicator
            newItem.AccountNo = bookingRow.Account
            newItem.AccountingTransactionKey = bKey
            newItem.ContraAccountNo = bookingRow.ContraAccount
            newItem.DocumentField1 = bookingRow.VoucherNo1
            newItem.Cost1Field = bookingRow.CostCenter
            newItem.Date = bookingRow.VoucherDate
            newItem.Text = buchungstext
            ' Whitespace-only notes add no info entry, so a record can end up with none, one or
            ' both tags.
            If bookingRow.SourceInfo.Trim.Length > 0 Then
                Dim info As New AccountingRecordInfo
                info.Type = ZusatzInfoArtHerkunft
                info.Content = bookingRow.SourceInfo
                newItem.AdditionalInfos.Add(info)
            End If
            ' This tag is what WriteDatevBookingsFile counts to exclude a record from the payable
            ' bookings.
            If bookingRow.UnmappableInfo.Trim.Length > 0 Then
                Dim info As New AccountingRecordInfo
                info.Type = ZusatzInfoArtZuordnung
                info.Content = bookingRow.UnmappableInfo
                newItem.AdditionalInfos.Add(info)
            End If

            result.Add(newItem)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Checks the payment date text and batch name and returns a message ID instead of throwing:
    ''' 902, 903, 904 or 905 on failure, or -1 when both inputs are valid. Only 903 names an invalid
    ''' field.
    ''' </summary>
    Friend Function ValidateBookingParameters(ByVal Settlement As dtsIsZaltevexSession.tabSettlementReportsRow, ByVal PaymentDateText As String, ByVal DatevBatchName As String) As IsZaltevexBase.ValidateResult
        Dim result As New IsZaltevexBase.ValidateResult
        result.MessageID = -1
        result.MsgParams = New String() {}
        result.LogicObject = Me
        result.InvalidFieldName = ""
        Dim paymentDate As Date
        Dim errID As Integer = -1
        Dim invalidField As String = ""

        ' Stays 902 when the text is blank or does not parse as a date.
        errID = 902  'Kein Datum eingegeben.
        If PaymentDateText.Trim.Length > 0 Then
            If Date.TryParse(PaymentDateText, paymentDate) = True Then
                paymentDate = paymentDate.Date
                ' Time parts are dropped first, so a payment on the settlement date itself is
                ' accepted.
                If paymentDate < Settlement.SettlementDate Then
                    errID = 903  'Zahlungsdatum kleiner als Abrechnungsdatum.
                    invalidField = "PaymentDate"
                Else
                    errID = -1
                End If
            End If
        End If
        ' The batch name is checked only after a valid date. When both batch checks run, the
        ' length check comes last, but a trimmed name cannot be both empty and longer than 30
        ' characters.
        If errID = -1 Then
            If DatevBatchName.Trim.Length = 0 Then
                errID = 904  'Batchname nicht vergeben.
            End If
            If DatevBatchName.Trim.Length > 30 Then
                errID = 905
            End If
        End If
        result.MessageID = errID
        result.MsgParams = New String() {}
        result.LogicObject = Me
        result.InvalidFieldName = invalidField
        Return result
    End Function

#End Region

#Region "IDisposable Support"


    ''' <summary>
    ''' Raised for business-rule aborts; Book logs and rethrows it like any other exception, after
    ''' rolling back the DataSet.
    ''' </summary>
    Friend Class DatevBookerException
        Inherits ApplicationException
        Friend Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Holds nothing to release; the only effect is setting the disposed flag.
        If Not Me._DisposedValue Then
            If disposing Then
            End If
        End If
        Me._DisposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
    End Sub

#End Region

End Class
