' Hosts the settlement report list as a borderless child form that fills its container. It binds a
' grid to a view supplied by SettlementReports, builds every column by hand, and runs the fetch,
' import, booking, delete and status actions through the session and base objects reached from
' that SettlementReports. Each action that reloads data clears the grid first. Once the grid is
' cleared, the action rebuilds the bindings, resets the filters, restores the standard columns and
' re-decides which controls are visible, whatever the action's outcome. The _DoFormEvents flag
' gates cell formatting, filtering, the info dialog and row reselection, so these do nothing while
' the form is hidden or while the filter combos are set in code. Results and failures are reported
' as numbered Messenger messages and session log entries, and the log is opened afterwards when
' needed.
Imports System.ComponentModel
Imports Ixnovia.Formats.PDF.Reader.V2
Imports ixnoviaUniversal

Friend Class frmSettlementReports

    ''' <summary>
    ''' Each of these three texts is both the caption of a grid context-menu item and the key that
    ''' _GridContextMenue_ItemClicked matches on ClickedItem.Text. Changing a constant keeps the
    ''' menu and the dispatch in step, while changing an item's text anywhere else would make its
    ''' click match no case.
    ''' </summary>
    Const AVISANZEIGEN As String = "Zaltevex anzeigen"
    Const LOGANZEIGEN As String = "Verarbeitungsprotokoll anzeigen"
    Const HEADERINFOSBEARBEITEN As String = "Verarbeitungsinformationen ergänzen"

    ''' <summary>
    ''' Source of the grid's data view and of both filter lists. Its Parent is the session and the
    ''' session's Parent is the base object; the constructor resolves both once and keeps them in
    ''' the fields below.
    ''' </summary>
    Private _SettlementReports As SettlementReports = Nothing

    Private _IsZaltevexSession As IsZaltevexSession = Nothing
    Private _IsZaltevexBase As IsZaltevexBase = Nothing
    ''' <summary>
    ''' Holds the three status icons. CellFormatting picks them by position, so the order in which
    ''' the constructor adds them must follow the TotalStatusImageKey values 0, 1 and 2.
    ''' </summary>
    Private _TotalStatusImageList As ImageList = Nothing
    Private _Messenger As Messenger = Nothing

    ''' <summary>
    ''' Declared WithEvents so the ItemClicked handler below binds to the menu created in
    ''' InitContextMenue, which hangs it on the grid as its ContextMenuStrip.
    ''' </summary>
    Private WithEvents _GridContextMenue As ContextMenuStrip = Nothing
    ''' <summary>
    ''' Inner ComboBox controls of the two toolbar combo boxes. Their SelectedValueChanged handlers
    ''' are attached by AddHandlers on first show and detached by RemoveHandlers when the form
    ''' closes.
    ''' </summary>
    Private _ComboBoxFilterStatus As ComboBox = Nothing
    Private _ComboBoxFilterYears As ComboBox = Nothing
    ''' <summary>
    ''' True means only the standard column set is visible.
    ''' SetColumnsVisibilityToolStripMenuItem_Click flips this value before applying it, so callers
    ''' set it to False first to end up in standard mode.
    ''' </summary>
    Private _IsVisibleStandard As Boolean = True
    ''' <summary>
    ''' Set by the first Shown or VisibleChanged event so that the one-time setup there runs once.
    ''' </summary>
    Private _HasShown As Boolean = False
    ''' <summary>
    ''' Gate for cell formatting, filtering, the info dialog and row reselection. It is True while
    ''' the form is visible after setup, and briefly False inside ToolStripButtonResetFilter_Click
    ''' so the two combo changes there do not each trigger a filter.
    ''' </summary>
    Private _DoFormEvents As Boolean = False

    ''' <summary>
    ''' Receives the SettlementReports and resolves the session, base object and messenger from it,
    ''' loads the status icons, then builds the grid columns over a sorted view and attaches the
    ''' context menu. The combo handlers and the status filter data source are set later, on first
    ''' show.
    ''' </summary>
    Friend Sub New(SettlementReports As SettlementReports)

        Me.InitializeComponent()

        Me.TopLevel = False
        Me.Dock = DockStyle.Fill
        Me.FormBorderStyle = FormBorderStyle.None
        Me.AutoScroll = True

        _SettlementReports = SettlementReports
        ' Relies on SettlementReports.Parent and the session's Parent already being set when the
        ' form is created.
        _IsZaltevexSession = SettlementReports.Parent
        _IsZaltevexBase = _IsZaltevexSession.Parent
        _Messenger = _IsZaltevexBase.Messenger


        ' Icons are scaled to 28 by 28 pixels when added to the list.
        _TotalStatusImageList = New ImageList
        Dim targetSize = New Size(28, 28)
        With _TotalStatusImageList
            .ImageSize = targetSize
            With .Images
                ' The string keys are the enum values as text, but CellFormatting reads Images by
                ' integer index, so it relies on the add order Green, Yellow, Red matching 0, 1
                ' and 2.
                .Add(Convert.ToInt32(TotalStatusImageKey.Green).ToString, My.Resources.grün)
                .Add(Convert.ToInt32(TotalStatusImageKey.Yellow).ToString, My.Resources.gelb)
                .Add(Convert.ToInt32(TotalStatusImageKey.Red).ToString, My.Resources.rot)
            End With
        End With

        ' Keeping the inner ComboBox gives access to SelectedValue and SelectedValueChanged, which
        ' the filter logic reads.
        _ComboBoxFilterStatus = Me.ToolStripComboBoxTotalStatus.ComboBox
        _ComboBoxFilterYears = Me.ToolStripComboBoxYears.ComboBox

        ' True asks GetSettlementReportsView for a sorted view.
        SetDataBindings(True)

        InitContextMenue()

    End Sub


    ''' <summary>
    ''' Rebuilds the grid from scratch: it unbinds the grid, removes all rows and columns, rebinds
    ''' to the view from GetSettlementReportsView(Sort) and adds each column by hand. Each new
    ''' column starts with the visibility set here, which is why reload paths call ShowColumns
    ''' afterwards through the toggle. Column Name values are the keys used by ShowColumns,
    ''' CellFormatting and SetCurrentSettlement, so renaming a column means updating those places
    ''' too.
    ''' </summary>
    Private Sub SetDataBindings(Sort As Boolean)

        'Die Datenbindings müssen wir nur 1x vornehmen, dann nur noch My.Forms.frmSettlementReports.DataGridviewSettlementReports.CurrentRow.DataBoundItem abfragen, um die aktuell gewählte Zeile und die dazugehörigen Daten zu identifizieren
        With Me.DataGridviewSettlementReports
            ' With AutoGenerateColumns off, only the columns added below appear, whatever other
            ' fields the bound view carries.
            .AutoGenerateColumns = False
            .AutoSize = False
            .DataSource = Nothing
            .Columns.Clear()
            .Rows.Clear()
            .AllowUserToOrderColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With

        With Me.DataGridviewSettlementReports

            '**************************************************************************************************
            'Hier die Spaltendefinitionen mit ihren Eigenschaften und angehefteten Datenblöcken
            .DataSource = _SettlementReports.GetSettlementReportsView(Sort)
            .RowTemplate.MinimumHeight = 35

            ' Added first, so it is column index 0, which SetCurrentSettlement uses for the
            ' current cell. It has no DataPropertyName and gets its image only in CellFormatting.
            ' It stays visible in both column modes, which matters because the current cell must
            ' be visible.
            Dim TotalStatusImageColumn As New DataGridViewImageColumn
            Dim TotalStatusImageSize = New Size(32, 32)

            With TotalStatusImageColumn
                .Name = "TotalStatusImage"

                .HeaderText = "Status"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .Visible = True
                .ReadOnly = True
                Me.DataGridviewSettlementReports.Columns.Add(TotalStatusImageColumn)
            End With

            ' Hidden data column holding the raw status value. CellFormatting reads it by name to
            ' choose the icon, so it must stay in the grid even though ShowColumns always hides
            ' it.
            Dim TotalStatusColumn As New DataGridViewTextBoxColumn
            With TotalStatusColumn
                .DataPropertyName = "TotalStatus"
                .Name = "TotalStatus"
                .ReadOnly = True
                .Visible = False
                Me.DataGridviewSettlementReports.Columns.Add(TotalStatusColumn)
            End With

            ' Created hidden, but ShowColumns shows it in the full view because it is not in the
            ' hide list. CellFormatting also copies its text into the status icon's tooltip.
            Dim TotalStatusInfoColumn As New DataGridViewTextBoxColumn
            With TotalStatusInfoColumn
                .Name = "TotalStatusInfo"
                .DataPropertyName = "TotalStatusInfo"
                .HeaderText = "Status-Info"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .Visible = False
                .MinimumWidth = 250
                .Width = 250
                Me.DataGridviewSettlementReports.Columns.Add(TotalStatusInfoColumn)
            End With


            ' Its Name contains "Date", so CellFormatting blanks a default Date value in this
            ' column. The same applies to every column whose Name contains that text.
            Dim SettlementDatumColumn As New DataGridViewTextBoxColumn
            With SettlementDatumColumn
                .Name = "SettlementDate"
                .DataPropertyName = "SettlementDate"
                .HeaderText = "Datum"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .ReadOnly = True
                .MinimumWidth = 50
                Me.DataGridviewSettlementReports.Columns.Add(SettlementDatumColumn)
            End With

            Dim DecadeColumn As New DataGridViewTextBoxColumn
            With DecadeColumn
                .Name = "Decade"
                .DataPropertyName = "Decade"
                .HeaderText = "Dekade"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 55
                .Width = 55
                Me.DataGridviewSettlementReports.Columns.Add(DecadeColumn)
            End With

            Dim DateFromColumn As New DataGridViewTextBoxColumn
            With DateFromColumn
                .Name = "DateFrom"
                .DataPropertyName = "DateFrom"
                ' vbNewLine splits the header over two lines; several headers below do the same.
                .HeaderText = "Dekade" + vbNewLine + "vom"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 50
                Me.DataGridviewSettlementReports.Columns.Add(DateFromColumn)
            End With

            Dim DateToColumn As New DataGridViewTextBoxColumn
            With DateToColumn
                .Name = "DateTo"
                .DataPropertyName = "DateTo"
                .HeaderText = "Dekade" + vbNewLine + "bis"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 50
                Me.DataGridviewSettlementReports.Columns.Add(DateToColumn)
            End With

            Dim TotalPaymentAmountColumn As New DataGridViewTextBoxColumn
            With TotalPaymentAmountColumn
                .Name = "TotalPaymentAmount"
                .DataPropertyName = "TotalPaymentAmount"
                .HeaderText = "Zahlbetrag"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                ' The format uses the current culture's separators. Under German settings
                ' 1234567.5 shows as 1.234.567,50, and under English settings as 1,234,567.50. The
                ' 0 before the decimal point makes 0.5 show as 0,50 rather than ,50.
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(TotalPaymentAmountColumn)
            End With

            Dim ScontoTotalAmountColumn As New DataGridViewTextBoxColumn
            With ScontoTotalAmountColumn
                .Name = "ScontoTotalAmount"
                .DataPropertyName = "ScontoTotalAmount"
                .HeaderText = "Skontobetrag" + vbNewLine + "gesamt"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(ScontoTotalAmountColumn)
            End With

            Dim ScontoAmountNoVATColumn As New DataGridViewTextBoxColumn
            With ScontoAmountNoVATColumn
                .Name = "ScontoAmountNoVAT"
                .DataPropertyName = "ScontoAmountNoVAT"
                .HeaderText = "Skontobetrag" + vbNewLine + "0% USt."
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(ScontoAmountNoVATColumn)
            End With

            Dim ScontoAmountRedVAT5Column As New DataGridViewTextBoxColumn
            With ScontoAmountRedVAT5Column
                .Name = "ScontoAmountRedVAT5"
                .DataPropertyName = "ScontoAmountRedVAT5"
                .HeaderText = "Skontobetrag" + vbNewLine + "ermäßigte USt. 5%"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(ScontoAmountRedVAT5Column)
            End With

            Dim ScontoAmountFullVAT16Column As New DataGridViewTextBoxColumn
            With ScontoAmountFullVAT16Column
                .Name = "ScontoAmountFullVAT16"
                .DataPropertyName = "ScontoAmountFullVAT16"
                .HeaderText = "Skontobetrag" + vbNewLine + "normale USt. 16%"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(ScontoAmountFullVAT16Column)
            End With

            Dim ScontoAmountRedVAT7Column As New DataGridViewTextBoxColumn
            With ScontoAmountRedVAT7Column
                .Name = "ScontoAmountRedVAT7"
                .DataPropertyName = "ScontoAmountRedVAT7"
                .HeaderText = "Skontobetrag" + vbNewLine + "ermäßigte USt. 7%"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(ScontoAmountRedVAT7Column)
            End With

            Dim ScontoAmountFullVAT19Column As New DataGridViewTextBoxColumn
            With ScontoAmountFullVAT19Column
                .Name = "ScontoAmountFullVAT19"
                .DataPropertyName = "ScontoAmountFullVAT19"
                .HeaderText = "Skontobetrag" + vbNewLine + "normale USt. 19%"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "###,###,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(ScontoAmountFullVAT19Column)
            End With

            ' Not in the standard list, so it is visible only in the full view. The same holds for
            ' every column not named in colListStandard or colListHide.
            Dim ArchiveFolderColumn As New DataGridViewTextBoxColumn
            With ArchiveFolderColumn
                .Name = "ArchiveFolder"
                .DataPropertyName = "ArchiveFolder"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "Archivverzeichnis"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 180
                Me.DataGridviewSettlementReports.Columns.Add(ArchiveFolderColumn)
            End With


            Dim ZIPFileNameColumn As New DataGridViewTextBoxColumn
            With ZIPFileNameColumn
                .Name = "ZIPFileName"
                .DataPropertyName = "ZIPFileName"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "Abrechnungsdatei"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 170
                .Width = 170
                Me.DataGridviewSettlementReports.Columns.Add(ZIPFileNameColumn)
            End With

            Dim ImportDateColumn As New DataGridViewTextBoxColumn
            With ImportDateColumn
                .Name = "ImportDate"
                .DataPropertyName = "ImportDate"
                .HeaderText = "Import-" + vbNewLine + "Datum"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .Visible = False
                .MinimumWidth = 50
                Me.DataGridviewSettlementReports.Columns.Add(ImportDateColumn)
            End With

            Dim ImportSourceColumn As New DataGridViewTextBoxColumn
            With ImportSourceColumn
                .Name = "ImportSource"
                .DataPropertyName = "ImportSource"
                .HeaderText = "Herkunft"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .Visible = False 'Die Herkunft wird momentan nicht benötigt
                .MinimumWidth = 30
                Me.DataGridviewSettlementReports.Columns.Add(ImportSourceColumn)
            End With

            Dim SettlementFileNoColumn As New DataGridViewTextBoxColumn
            With SettlementFileNoColumn
                .Name = "SettlementFileNo"
                .DataPropertyName = "SettlementFileNo"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "lfd. Nr." + vbNewLine + "Abr.-Datei"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 65
                .Width = 65
                Me.DataGridviewSettlementReports.Columns.Add(SettlementFileNoColumn)
            End With

            Dim PaymentDateColumn As New DataGridViewTextBoxColumn
            With PaymentDateColumn
                .Name = "PaymentDate"
                .DataPropertyName = "PaymentDate"
                .HeaderText = "Zahl-" + vbNewLine + "Datum"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .MinimumWidth = 50
                Me.DataGridviewSettlementReports.Columns.Add(PaymentDateColumn)
            End With

            Dim DatevBatchNameColumn As New DataGridViewTextBoxColumn
            With DatevBatchNameColumn
                .Name = "DatevBatchName"
                .DataPropertyName = "DatevBatchName"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "Bez. des Datev-Vorlaufs"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(DatevBatchNameColumn)
            End With

            Dim DatevBatchDateColumn As New DataGridViewTextBoxColumn
            With DatevBatchDateColumn
                .Name = "DatevBatchDate"
                .DataPropertyName = "DatevBatchDate"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "Datev Vorl." + vbNewLine + "erzeugt am"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(DatevBatchDateColumn)
            End With

            Dim DatevImportedDateColumn As New DataGridViewTextBoxColumn
            With DatevImportedDateColumn
                .Name = "DatevImportedDate"
                .DataPropertyName = "DatevImportedDate"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "Datev Vorl." + vbNewLine + "eingelesen am"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(DatevImportedDateColumn)
            End With

            Dim DatevKrStapVProtocolColumn As New DataGridViewTextBoxColumn
            With DatevKrStapVProtocolColumn
                .Name = "DatevKrStapVProtocol"
                .DataPropertyName = "DatevKrStapVProtocol"
                .HeaderText = "Datev Protokoll" + vbNewLine + " autom.  Stapelverarb."
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(DatevKrStapVProtocolColumn)
            End With

            Dim DatevImportProtocolColumn As New DataGridViewTextBoxColumn
            With DatevImportProtocolColumn
                .Name = "DatevImportProtocol"
                .DataPropertyName = "DatevImportProtocol"
                .HeaderText = "Datev Protokoll" + vbNewLine + " autom.  Import"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(DatevImportProtocolColumn)
            End With

            ' Check box column bound to a boolean field. FlatStyle.Flat draws the box flat, and
            ' ReadOnly keeps users from toggling it.
            Dim MappedCompleteColumn As New DataGridViewCheckBoxColumn
            With MappedCompleteColumn
                .Name = "MappedComplete"
                .DataPropertyName = "MappedComplete"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "Fehler in Datev" + vbNewLine + "beseitigt"
                .FlatStyle = FlatStyle.Flat
                .ReadOnly = True
                .MinimumWidth = 60
                Me.DataGridviewSettlementReports.Columns.Add(MappedCompleteColumn)
            End With


            Dim DatevFileNameColumn As New DataGridViewTextBoxColumn
            With DatevFileNameColumn
                .Name = "DatevFileName"
                .DataPropertyName = "DatevFileName"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .HeaderText = "erzeugte Datev" + vbNewLine + "Datei"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(DatevFileNameColumn)
            End With

            Dim LogFileNameColumn As New DataGridViewTextBoxColumn
            With LogFileNameColumn
                .Name = "LogFileName"
                .DataPropertyName = "LogFileName"
                .HeaderText = "LogFile"
                With .HeaderCell
                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .MinimumWidth = 80
                Me.DataGridviewSettlementReports.Columns.Add(LogFileNameColumn)
            End With

            '***************************************************************************************************************************************
            'Nachfolgend die Datenelemente, die uns als Typ zwar zur Verfügung stehen aber noch nicht benötigt werden
            Dim IDColumn As New DataGridViewTextBoxColumn
            ' Hidden but required: SetCurrentSettlement finds rows by the integer in this column's
            ' cells.
            With IDColumn
                .Name = "ID"
                .DataPropertyName = "ID"
                .HeaderText = "ID"
                .ReadOnly = True
                .Visible = False
                .MinimumWidth = 10
                Me.DataGridviewSettlementReports.Columns.Add(IDColumn)
            End With

            Dim SortOrderColumn As New DataGridViewTextBoxColumn
            With SortOrderColumn
                .Name = "SortOrder"
                .DataPropertyName = "SortOrder"
                .HeaderText = "SortOrder"
                .ReadOnly = True
                .Visible = False
                .MinimumWidth = 10
                Me.DataGridviewSettlementReports.Columns.Add(SortOrderColumn)
            End With

            Dim KeepInViewColumn As New DataGridViewCheckBoxColumn
            With KeepInViewColumn
                .Name = "KeepInView"
                .DataPropertyName = "KeepInView"
                .HeaderText = "KeepInView"
                .ReadOnly = True
                .Visible = False
                .MinimumWidth = 10
                Me.DataGridviewSettlementReports.Columns.Add(KeepInViewColumn)
            End With

        End With

    End Sub

    ''' <summary>
    ''' Builds the grid's right-click menu with 24 by 24 pixel icons, using the constants that the
    ''' ItemClicked handler dispatches on. It is called once, from the constructor. The menu
    ''' survives column rebuilds because it hangs on the grid itself, and ShowControls enables it
    ''' only when settlements exist.
    ''' </summary>
    Private Sub InitContextMenue()
        _GridContextMenue = New ContextMenuStrip
        Dim toolStripItemSize = New Size(24, 24)

        With _GridContextMenue
            .ImageScalingSize = toolStripItemSize
            .AutoSize = True
            .Items.Add(AVISANZEIGEN, My.Resources.PDF_Anzeigen)
            .Items.Add(LOGANZEIGEN, My.Resources.Log_Anzeigen)
            .Items.Add(HEADERINFOSBEARBEITEN, My.Resources.ZUSA_Bearbeiten)
        End With
        Me.DataGridviewSettlementReports.ContextMenuStrip = _GridContextMenue

    End Sub

    ''' <summary>
    ''' Handles both Shown and VisibleChanged, and whichever arrives first does the one-time setup.
    ''' That setup attaches the combo handlers and fills the status filter. It then sets
    ''' _IsVisibleStandard to False, so the toggle call flips it to True, gives the menu item its
    ''' standard-mode look and applies the standard columns; ShowColumns then applies them again. On
    ''' later events FirstCall follows Visible: each time the form becomes visible it re-enables the
    ''' gated events, refreshes the controls and resets the filters, and each time it is hidden it
    ''' turns _DoFormEvents off.
    ''' </summary>
    Private Sub frmSettlementReports_Shown_OrVisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged, Me.Shown
        Dim FirstCall As Boolean = False
        If Not _HasShown Then
            _HasShown = True
            FirstCall = True
            Me.AddHandlers()
            Me._ComboBoxFilterStatus.DataSource = _SettlementReports.StatusFilterList
            Me._IsVisibleStandard = False
            Me.SetColumnsVisibilityToolStripMenuItem_Click(Nothing, Nothing)
            Me.ShowColumns(_IsVisibleStandard)
        Else
            FirstCall = Me.Visible
        End If
        ' ShowControls runs before the filter reset, so the years combo already has its data
        ' source when ToolStripButtonResetFilter_Click selects the all-years entry.
        If FirstCall Then
            _DoFormEvents = True
            Me.ShowControls()
            Me.ToolStripButtonResetFilter_Click(Nothing, Nothing)
            Me.DataGridviewSettlementReports.Refresh()
        Else
            _DoFormEvents = False
        End If
    End Sub

    ''' <summary>
    ''' Sets each column's Visible from two name lists. A name in colListHide is always hidden.
    ''' Otherwise, with Standard True a column is visible only when it is named in colListStandard,
    ''' and with Standard False it is visible. For example, ArchiveFolder is hidden in standard mode
    ''' and shown in full mode, while ID is hidden in both. A new column must be added to
    ''' colListStandard to appear in standard mode.
    ''' </summary>
    Private Sub ShowColumns(Standard As Boolean)
        'Hier die Spalten auswählen, die nicht angezeigt werden sollen
        Dim colListHide = {"TotalStatus", "ID", "SortOrder", "KeepInView"}

        Dim colListStandard = {"TotalStatusImage", "SettlementDate", "Decade",
                               "DateFrom", "DateTo", "TotalPaymentAmount", "ScontoTotalAmount",
                               "PaymentDate", "DatevBatchName", "DatevBatchDate", "DatevImportedDate", "MappedComplete"}
        For Each c As DataGridViewColumn In Me.DataGridviewSettlementReports.Columns
            Dim v As Boolean = True
            ' ToList never yields Nothing here, so the Count test alone decides whether the column
            ' is listed.
            Dim indexList As List(Of String) = (From e In colListHide
                                                Where e = c.Name).ToList
            If Not (indexList Is Nothing OrElse indexList.Count = 0) Then
                v = False
            End If
            If v Then
                If Standard Then
                    indexList = (From e In colListStandard
                                 Where e = c.Name).ToList
                    If indexList Is Nothing OrElse indexList.Count = 0 Then
                        v = False
                    End If
                End If
            End If
            c.Visible = v
        Next

    End Sub

    ''' <summary>
    ''' Detaches the combo handlers added on first show, so combo changes during teardown no longer
    ''' reach SetFilter.
    ''' </summary>
    Private Sub frmSettlementReports_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        Me.RemoveHandlers()

    End Sub

    ''' <summary>
    ''' Fetches new settlement reports through the reader after validation at the Convert level.
    ''' When the session skips control-amount checks, it first asks for confirmation with message
    ''' 952. The grid is cleared before the fetch, and once cleared it is rebuilt after the Try
    ''' block even when the fetch throws. The reader returns the count of new reports: 0 gives
    ''' message 885, a count with log warnings gives 945 and opens the log, and otherwise 891
    ''' reports the count.
    ''' </summary>
    Private Sub ToolStripButtonGetNewSettlementReports_Click(sender As Object, e As EventArgs) Handles ToolStripButtonGetNewSettlementReports.Click

        Dim Successfull As Boolean = True
        Dim HasShowLog As Boolean = False
        Dim ResetDataGrid As Boolean = False
        Try
            ' Validate signals success with MessageID -1. Any other ID is shown with its
            ' parameters, and a returned LogicObject is handed to the session through
            ' OnLogicObjectGUINeeded.
            Dim ValidateResult = _IsZaltevexSession.Validate(ValdiationLevels.[Convert])
            If ValidateResult.MessageID <> -1 Then
                Successfull = False
                Me._Messenger.Message(ValidateResult.MessageID).Show(ValidateResult.MsgParams)
                If Not ValidateResult.LogicObject Is Nothing Then
                    _IsZaltevexSession.OnLogicObjectGUINeeded(ValidateResult.LogicObject)
                End If
            End If
            ' Asked only while DoNotCheckControlAmounts is on, which
            ' DoNotCheckControlAmountsToolStripMenuItem_Click toggles. Any answer other than OK
            ' cancels the fetch.
            If Successfull AndAlso _IsZaltevexSession.DoNotCheckControlAmounts Then
                If Me._Messenger.Message(952).Show <> MsgBoxResult.Ok Then
                    Successfull = False
                End If
            End If
            If Successfull Then
                Dim dg As DataGridview = Me.DataGridviewSettlementReports
                With dg
                    ' Hidden until ShowControls: Mono fails to paint a grid scrolled right without columns.
                    .Visible = False
                    .DataSource = Nothing
                    .Rows.Clear()
                    .Columns.Clear()
                End With
                ' Set only after the grid has been cleared, so the rebuild below runs exactly when
                ' needed, including after an exception thrown later in the Try block.
                ResetDataGrid = True
            End If

            If Successfull Then
                Dim SettlementReportNewCount As Integer
                SettlementReportNewCount = _IsZaltevexBase.Session.PriretroReader.GetSettlementReports()

                ' Errors are detected through the session log rather than the return value. When
                ' the log has errors, message 884 is shown, the log opens, and no count message
                ' follows.
                If _IsZaltevexSession.Log.HasErrors Then
                    _IsZaltevexBase.Messenger.Message(884).Show()
                    HasShowLog = True
                    Successfull = False
                End If
                If Successfull Then
                    If SettlementReportNewCount = 0 Then
                        _IsZaltevexBase.Messenger.Message(885).Show()
                    Else
                        If _IsZaltevexSession.Log.HasWarnings Then
                            _IsZaltevexBase.Messenger.Message(945).Show(SettlementReportNewCount.ToString)
                            HasShowLog = True
                        Else
                            _IsZaltevexBase.Messenger.Message(891).Show(SettlementReportNewCount.ToString)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            _IsZaltevexSession.OnProcessFailed()
            _IsZaltevexBase.Messenger.Message(886).Show()
            Dim LogWrote As Boolean = False
            ' For FTPException and SettlementReportReadException no entry is added here. Any other
            ' exception gets a Failure entry with its message and stack trace. In every case
            ' OnProcessFailed is called, message 886 is shown and the log opens afterwards.
            If TypeOf ex Is FTPException Then
                LogWrote = True
            End If
            If TypeOf ex Is SettlementReportReadException Then
                LogWrote = True
            End If
            If Not LogWrote Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Unerwarteter Fehler (Exception) " & vbNewLine & ex.Message & vbNewLine & "Stacktrace " & ex.StackTrace)
            End If
            HasShowLog = True
        End Try
        ' Rebuild order: rebind with sorting and reset the filters. Then set _IsVisibleStandard to
        ' False so the toggle lands on standard mode, and let ShowControls make the grid visible
        ' again only when settlements exist.
        If ResetDataGrid Then
            'Neues Datenbinding zum Aktualisieren der Datagridview
            Me.SetDataBindings(True)
            Me.ToolStripButtonResetFilter_Click(Nothing, Nothing)
            Me._IsVisibleStandard = False
            Me.SetColumnsVisibilityToolStripMenuItem_Click(Nothing, Nothing)
            Me.ShowControls()
        End If
        If HasShowLog Then
            Try
                ' Called with Nothing instead of a settlement. A failure while opening the logs is
                ' reported with message 887 instead of escaping the handler.
                _IsZaltevexSession.SettlementReports.ShowLogs(Nothing)
            Catch ex As Exception
                _IsZaltevexBase.Messenger.Message(887).Show(ex.Message, ex.StackTrace)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Books the selected settlement through the DatevBooker. It validates at the Convert level,
    ''' requires a selected row (otherwise message 901), and asks for payment date and batch name in
    ''' dlgDatevBookerParameters. It then clears the grid and books. It reports 916 when no booking
    ''' was created, 917 with errors or warnings, and 918 otherwise. The log opens after every
    ''' booking attempt and after any exception.
    ''' </summary>
    Private Sub ToolStripButtonConvert_Click(sender As Object, e As EventArgs) Handles ToolStripButtonConvert.Click
        Dim Successfull As Boolean = True
        Dim HasShowLog As Boolean = False
        Dim PaymentDate As Date
        Dim DatevBatchName As String = ""
        Dim ResetDataGrid As Boolean = False

        Dim CurrentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        Try
            Dim ValidateResult = _IsZaltevexSession.Validate(ValdiationLevels.[Convert])
            If ValidateResult.MessageID <> -1 Then
                Successfull = False
                Me._Messenger.Message(ValidateResult.MessageID).Show(ValidateResult.MsgParams)
                If Not ValidateResult.LogicObject Is Nothing Then
                    _IsZaltevexSession.OnLogicObjectGUINeeded(ValidateResult.LogicObject)
                End If
            End If

            If Successfull Then
                Try
                    ' Any exception while reading the current row is ignored and treated like no
                    ' selection, which leads to message 901.
                    CurrentSettlement = Me.GetCurrentSettlement
                Catch ex As Exception

                End Try
                If CurrentSettlement Is Nothing Then
                    Successfull = False
                    _Messenger.Message(901).Show()
                End If
            End If

            If Successfull Then
                Dim dlgDatevBookerParameters As dlgDatevBookerParameters
                dlgDatevBookerParameters = New dlgDatevBookerParameters(Me._SettlementReports, CurrentSettlement)

                ' The values are read only after OK; the dialog is closed and disposed on both
                ' paths.
                If dlgDatevBookerParameters.ShowDialog <> DialogResult.OK Then
                    Successfull = False
                Else
                    PaymentDate = dlgDatevBookerParameters.PaymentDate
                    DatevBatchName = dlgDatevBookerParameters.DatevBatchName
                End If
                dlgDatevBookerParameters.Close()
                dlgDatevBookerParameters.Dispose()
                dlgDatevBookerParameters = Nothing
            End If

            If Successfull Then
                Dim dg As DataGridview = Me.DataGridviewSettlementReports
                With dg
                    ' Hidden until ShowControls: Mono fails to paint a grid scrolled right without columns.
                    .Visible = False
                    .DataSource = Nothing
                    .Rows.Clear()
                    .Columns.Clear()
                End With
                ResetDataGrid = True
            End If

            If Successfull Then
                Dim BookResult As DatevBooker.BookResult
                BookResult = _IsZaltevexSession.DatevBooker.Book(CurrentSettlement, PaymentDate, DatevBatchName)
                ' Book may hand back a settlement row. When it does, that row replaces the local
                ' one, so the reselection and the log below use it.
                If Not BookResult.Settlement Is Nothing Then
                    CurrentSettlement = BookResult.Settlement
                End If

                If BookResult.BookingCreated = 0 Then
                    _Messenger.Message(916).Show()
                Else
                    If BookResult.HasErrorsOrWarnings Then
                        _Messenger.Message(917).Show()
                    Else
                        _Messenger.Message(918).Show()
                    End If
                End If
                ' Set regardless of the booking result, so the log opens after every completed
                ' booking call.
                HasShowLog = True
            End If

        Catch ex As Exception
            _IsZaltevexSession.OnProcessFailed()
            Dim LogWrote As Boolean = False
            ' These exception types get no extra "unexpected error" entry. Every exception, listed
            ' or not, adds the entry saying the booking was aborted and opens the log.
            If TypeOf ex Is SettlementReportReadException Then
                LogWrote = True
            End If
            If TypeOf ex Is DatevBooker.DatevBookerException Then
                LogWrote = True
            End If
            If TypeOf ex Is DatevCommunicator.DatevOPCallException Then
                LogWrote = True
            End If
            If TypeOf ex Is DatevCommunicator.AutoExportToDatevException Then
                LogWrote = True
            End If
            If TypeOf ex Is Billing.BillingDataTransferException Then
                LogWrote = True
            End If
            If Not LogWrote Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Unerwarteter Fehler (Exception) " & vbNewLine & ex.Message & vbNewLine & "Stacktrace " & ex.StackTrace)
            End If
            _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Der Buchungsvorgang wurde abgebrochen.")
            HasShowLog = True
        End Try
        ' After the rebuild, the booked settlement is reselected by ID. If its row is filtered out
        ' or missing, SetCurrentSettlement leaves the selection as it is, and any exception from
        ' it is ignored.
        If ResetDataGrid Then
            'Neues Datenbinding zum Aktualisieren der Datagridview
            Me.SetDataBindings(True)
            Me.ToolStripButtonResetFilter_Click(Nothing, Nothing)
            Me._IsVisibleStandard = False
            Me.SetColumnsVisibilityToolStripMenuItem_Click(Nothing, Nothing)
            Me.ShowControls()
            Try
                SetCurrentSettlement(CurrentSettlement.ID)
            Catch ex As Exception

            End Try

        End If
        If HasShowLog Then
            ' Opens the logs for this settlement. CurrentSettlement can be Nothing here when an
            ' exception occurred before a row was read.
            _SettlementReports.ShowLogs(CurrentSettlement)
        End If

    End Sub

    Private Sub ToolStripButtonSettlementReportUserAddedInfos_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSettlementReportUserAddedInfos.Click

        Me.ShowUserAddedInformationsDialog()

    End Sub

    ''' <summary>
    ''' Selects the in-progress status and all years with _DoFormEvents False, so the
    ''' SelectedValueChanged handlers return early inside SetFilter. It then turns the gate on and
    ''' filters once. _DoFormEvents is left True afterwards, even when it was False before the call.
    ''' The two texts must match entries of StatusFilterList and YearFilterList.
    ''' </summary>
    Private Sub ToolStripButtonResetFilter_Click(sender As Object, e As EventArgs) Handles ToolStripButtonResetFilter.Click

        _DoFormEvents = False
        Me._ComboBoxFilterStatus.SelectedItem = "in Bearbeitung"
        Me._ComboBoxFilterYears.SelectedItem = "Alle Jahre"
        _DoFormEvents = True
        Me.SetFilter()

    End Sub

    ''' <summary>
    ''' Flips between the standard and full column sets. The menu item always shows the action it
    ''' will perform next: in standard mode it offers all information, and in full mode it offers
    ''' the standard set.
    ''' </summary>
    Private Sub SetColumnsVisibilityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetColumnsVisibilityToolStripMenuItem.Click

        Me._IsVisibleStandard = Not _IsVisibleStandard

        If _IsVisibleStandard Then
            With Me.SetColumnsVisibilityToolStripMenuItem
                .Image = My.Resources.Daten_entdichten_klein
                .ToolTipText = "Zeigt alle verfügbaren Informationen"
                .Text = "Zeigt alle verfügbaren Informationen"
            End With
        Else
            With Me.SetColumnsVisibilityToolStripMenuItem
                .Image = My.Resources.Daten_verdichten_klein
                .ToolTipText = "Zeigt die Standard-Informationen"
                .Text = "Zeigt die Standard-Informationen"
            End With
        End If

        Me.ShowColumns(_IsVisibleStandard)

    End Sub

    ''' <summary>
    ''' Opens the archived log file of the selected settlement. A SettlementReportShowDocException
    ''' whose message contains the no-log-file text gets message 894, and other show errors get 895.
    ''' Unexpected exceptions get 895 with the stack trace.
    ''' </summary>
    Private Sub ShowLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowLogToolStripMenuItem.Click

        Dim Successfull As Boolean = True
        Dim CurrentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        CurrentSettlement = Me.GetCurrentSettlement
        If CurrentSettlement Is Nothing Then
            _Messenger.Message(892).Show()
            Successfull = False
        End If

        If Successfull Then
            Try
                _SettlementReports.ShowSettlementLogArchiveFile(CurrentSettlement)
            Catch ex As SettlementReports.SettlementReportShowDocException
                If ex.Message.Contains("Kein LogFile vorhanden") Then
                    _Messenger.Message(894).Show(ex.Message)
                Else
                    _Messenger.Message(895).Show(ex.Message)
                End If

            Catch ex As Exception
                _Messenger.Message(895).Show(ex.Message & vbNewLine & ex.StackTrace)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens the settlement's PDF by ID. A show exception gives message 893 with its text; any
    ''' other exception adds the stack trace.
    ''' </summary>
    Private Sub ShowPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowPDFToolStripMenuItem.Click

        Dim Successfull As Boolean = True
        Dim CurrentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        CurrentSettlement = Me.GetCurrentSettlement
        If CurrentSettlement Is Nothing Then
            _Messenger.Message(892).Show()
            Successfull = False
        End If

        If Successfull Then
            Try
                _SettlementReports.ShowSettlementPDF(CurrentSettlement.ID)
            Catch ex As SettlementReports.SettlementReportShowDocException
                _Messenger.Message(893).Show(ex.Message)
            Catch ex As Exception
                _Messenger.Message(893).Show(ex.Message & vbNewLine & ex.StackTrace)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Opens the archive folder of the selected settlement by ID; any failure gives message 896
    ''' with the stack trace.
    ''' </summary>
    Private Sub ToolStripMenuItemShowArchiveFolder_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemShowArchiveFolder.Click

        Dim Successfull As Boolean = True
        Dim CurrentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        CurrentSettlement = Me.GetCurrentSettlement
        If CurrentSettlement Is Nothing Then
            _Messenger.Message(892).Show()
            Successfull = False
        End If

        If Successfull Then
            Try
                _SettlementReports.ShowArchiveFolder(CurrentSettlement.ID)
            Catch ex As Exception
                _Messenger.Message(896).Show(ex.Message & vbNewLine & ex.StackTrace)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Imports one or more ZIP files picked by the user, after validation at the Import level. Log
    ''' errors give 908, and warnings give 945 with the file counter. A clean run shows no message,
    ''' and the rebuilt grid is the only result. Exceptions are handled as in
    ''' ToolStripButtonGetNewSettlementReports_Click, but with message 909.
    ''' </summary>
    Private Sub ToolStripMenuItemReadSettlementManually_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemReadSettlementManually.Click

        Dim Successfull As Boolean = True
        Dim HasShowLog As Boolean = False
        Dim FileNames As String() = {}
        Dim ResetDataGrid As Boolean = False
        Try
            Dim ValidateResult = _IsZaltevexSession.Validate(ValdiationLevels.Import)
            If ValidateResult.MessageID <> -1 Then
                Successfull = False
                Me._Messenger.Message(ValidateResult.MessageID).Show(ValidateResult.MsgParams)
                If Not ValidateResult.LogicObject Is Nothing Then
                    _IsZaltevexSession.OnLogicObjectGUINeeded(ValidateResult.LogicObject)
                End If
            End If

            If Successfull Then
                ' Reset before the file dialog, so cancelling it ends the handler quietly before
                ' the grid is touched.
                Successfull = False

                ' CheckFileExists rejects typed names of missing files inside the dialog. The
                ' filter offers ZIP files in either letter case first, then all files.
                Dim fd As OpenFileDialog = New OpenFileDialog With {
                    .Filter = "ZIP-Dateien (*.zip)|*.zip;*.ZIP|Alle Dateien(*.*)|*.*",
                    .Title = "Abrechungs-Datei auswählen",
                    .Multiselect = True,
                    .CheckFileExists = True
                }

                If fd.ShowDialog() = DialogResult.OK Then
                    FileNames = fd.FileNames
                    Successfull = True
                End If
                fd.Dispose()
                fd = Nothing
            End If

            If Successfull Then
                Dim dg As DataGridview = Me.DataGridviewSettlementReports
                With dg
                    ' Hidden until ShowControls: Mono fails to paint a grid scrolled right without columns.
                    .Visible = False
                    .DataSource = Nothing
                    .Rows.Clear()
                    .Columns.Clear()
                End With
                ResetDataGrid = True
            End If

            If Successfull Then
                Dim fileCounter As Integer
                fileCounter = _IsZaltevexSession.PriretroReader.ReadSettlementZIPFileManually(FileNames)

                If _IsZaltevexSession.Log.HasErrors Then
                    _IsZaltevexBase.Messenger.Message(908).Show()
                    HasShowLog = True
                    Successfull = False
                End If
                If Successfull Then
                    If _IsZaltevexSession.Log.HasWarnings Then
                        _IsZaltevexBase.Messenger.Message(945).Show(fileCounter.ToString)
                        HasShowLog = True
                    End If
                End If
            End If

        Catch ex As Exception
            _IsZaltevexSession.OnProcessFailed()
            _IsZaltevexBase.Messenger.Message(909).Show()
            Dim LogWrote As Boolean = False
            If TypeOf ex Is FTPException Then
                LogWrote = True
            End If
            If TypeOf ex Is SettlementReportReadException Then
                LogWrote = True
            End If
            If Not LogWrote Then
                _IsZaltevexSession.Log.AddLogEntry(ErrorLogLevels.Failure, "Unerwarteter Fehler (Exception) " & vbNewLine & ex.Message & vbNewLine & "Stacktrace " & ex.StackTrace)
            End If
            HasShowLog = True
        End Try
        If ResetDataGrid Then
            'Neues Datenbinding zum Aktualisieren der Datagridview
            Me.SetDataBindings(True)
            Me.ToolStripButtonResetFilter_Click(Nothing, Nothing)
            Me._IsVisibleStandard = False
            Me.SetColumnsVisibilityToolStripMenuItem_Click(Nothing, Nothing)
            Me.ShowControls()
        End If
        If HasShowLog Then
            Try
                _IsZaltevexSession.SettlementReports.ShowLogs(Nothing)
            Catch ex As Exception
                _IsZaltevexBase.Messenger.Message(887).Show(ex.Message, ex.StackTrace)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected settlement after confirmation 910. Unless ImperatorModusIsActive, the
    ''' user must also type the code from MandateSettings that the prompt displays. After deleting
    ''' and saving, the grid is rebound unsorted when no settlements remain.
    ''' </summary>
    Private Sub ToolStripMenuItemDeleteSettlement_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDeleteSettlement.Click

        Dim Successfull As Boolean = True
        Dim CurrentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        CurrentSettlement = Me.GetCurrentSettlement
        If CurrentSettlement Is Nothing Then
            _Messenger.Message(892).Show()
            Successfull = False
        End If

        If Successfull AndAlso Me._Messenger.Message(910).Show <> MsgBoxResult.Ok Then
            Successfull = False
        End If

        If Successfull AndAlso Not _IsZaltevexBase.ImperatorModusIsActive Then
            Successfull = False
            Dim pw As String = _IsZaltevexSession.MandateSettings.SetttlementDeletePassword
            Dim dlgInputPassword As New dlgInputBox("Avisenlöschung bestätigen",
                                                    "Bitte Bestätigungscode eingeben:" & vbNewLine & pw)
            Dim Confirmed As Boolean = False
            ' Confirmed is set True at the top of each pass, so only a wrong entry after OK
            ' repeats the prompt, with message 816. Cancelling ends the loop with Successfull
            ' still False. The same dialog instance is shown again on each pass.
            While Not Confirmed
                Confirmed = True
                If dlgInputPassword.ShowDialog = DialogResult.OK Then
                    If dlgInputPassword.Value = pw Then
                        Successfull = True
                    Else
                        Me._Messenger.Message(816).Show()
                        Confirmed = False
                    End If
                End If
            End While
        End If

        If Successfull Then
            Try
                ' The base data is saved right after the delete, before the grid is touched.
                _SettlementReports.DeleteSettlement(CurrentSettlement, True)
                _IsZaltevexBase.Save(False, False)
                If Not _SettlementReports.HasSettlements Then
                    Me.SetDataBindings(False)
                End If
                _Messenger.Message(912).Show()
            Catch ex As Exception
                _Messenger.Message(911).Show(ex.Message & vbNewLine & ex.StackTrace)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Marks the selected settlement as completely processed after confirmation 913. Unless
    ''' ImperatorModusIsActive, it also requires the same code loop as deletion, using
    ''' SetttelementSetCompletedPassword. Success gives 915; any exception gives 914 with the stack
    ''' trace.
    ''' </summary>
    Private Sub ToolStripMenuItemSetStatusCompleted_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemSetStatusCompleted.Click
        Dim Successfull As Boolean = True
        Dim CurrentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        CurrentSettlement = Me.GetCurrentSettlement
        If CurrentSettlement Is Nothing Then
            _Messenger.Message(892).Show()
            Successfull = False
        End If

        If Successfull AndAlso Me._Messenger.Message(913).Show <> MsgBoxResult.Ok Then
            Successfull = False
        End If

        If Successfull AndAlso Not _IsZaltevexBase.ImperatorModusIsActive Then
            Successfull = False
            Dim pw As String = _IsZaltevexSession.MandateSettings.SetttelementSetCompletedPassword
            Dim dlgInputPassword As New dlgInputBox("Zaltevex auf vollst. verarbeitet setzen",
                                                    "Bitte Bestätigungscode eingeben:" & vbNewLine & pw)
            Dim Confirmed As Boolean = False
            While Not Confirmed
                Confirmed = True
                If dlgInputPassword.ShowDialog = DialogResult.OK Then
                    If dlgInputPassword.Value = pw Then
                        Successfull = True
                    Else
                        Me._Messenger.Message(816).Show()
                        Confirmed = False
                    End If
                End If
            End While
        End If

        If Successfull Then
            Try
                _SettlementReports.SetSettlementReportTotalStatusCompleted(CurrentSettlement)
                _IsZaltevexBase.Save(False, False)
                ' Repaints the grid so CellFormatting draws the icon for the new status.
                Me.DataGridviewSettlementReports.Refresh()
                _Messenger.Message(915).Show()
            Catch ex As Exception
                _Messenger.Message(914).Show(ex.Message & vbNewLine & ex.StackTrace)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Any failure while showing the billing log is reported with message 925 and its text.
    ''' </summary>
    Private Sub ToolStripMenuItemShowBillingLog_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemShowBillingLog.Click
        Try
            _IsZaltevexSession.Billing.DecryptAndShowBillingInfoLog()
        Catch ex As Exception
            _Messenger.Message(925).Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the session-wide control-amount check flag. While the flag is on,
    ''' ToolStripButtonGetNewSettlementReports_Click asks for confirmation 952 before fetching.
    ''' SetLockUnlock makes the menu item offer the opposite action, and 951 or 954 reports the new
    ''' state.
    ''' </summary>
    Private Sub DoNotCheckControlAmountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DoNotCheckControlAmountsToolStripMenuItem.Click
        _IsZaltevexSession.DoNotCheckControlAmounts = Not _IsZaltevexSession.DoNotCheckControlAmounts
        SetLockUnlock()
        If _IsZaltevexSession.DoNotCheckControlAmounts Then
            _Messenger.Message(951).Show()
        Else
            _Messenger.Message(954).Show()
        End If
    End Sub

    ''' <summary>
    ''' Dispatches context menu clicks by caption to the same handlers as the toolbar. With no
    ''' selected row, only 892 is shown. The called handlers check the selection again themselves.
    ''' </summary>
    Private Sub _GridContextMenue_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles _GridContextMenue.ItemClicked
        Dim Successful As Boolean = True
        If Me.GetCurrentSettlement Is Nothing Then
            _Messenger.Message(892).Show()
            Successful = False
        End If

        If Successful Then
            Select Case e.ClickedItem.Text
                Case AVISANZEIGEN
                    Me.ShowPDFToolStripMenuItem_Click(Nothing, Nothing)
                Case LOGANZEIGEN
                    Me.ShowLogToolStripMenuItem_Click(Nothing, Nothing)
                Case HEADERINFOSBEARBEITEN
                    Me.ToolStripButtonSettlementReportUserAddedInfos_Click(Nothing, Nothing)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' The item shows the action it will perform: a lock icon and "deactivate" text while checks
    ''' are on, an unlock icon and "activate" text while they are off.
    ''' </summary>
    Private Sub SetLockUnlock()
        If Not _IsZaltevexSession.DoNotCheckControlAmounts Then
            With Me.DoNotCheckControlAmountsToolStripMenuItem
                .Image = My.Resources.Sperren_32
                .Text = "Kontrollsummenprüfung temporär deaktivieren"
            End With
        Else
            With Me.DoNotCheckControlAmountsToolStripMenuItem
                .Image = My.Resources.Entsperren_32
                .Text = "Kontrollsummenprüfung aktivieren"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows either the grid or the no-settlements label, depending on HasSettlements. It ties
    ''' every settlement-specific toolbar and menu item, and the context menu, to the same state.
    ''' Manual import and the billing log always stay visible, so data can be loaded into an empty
    ''' list.
    ''' </summary>
    Private Sub ShowControls()
        Dim GridVisible As Boolean = False
        If Me._SettlementReports.HasSettlements Then
            GridVisible = True
            Me.DataGridviewSettlementReports.Visible = True
            Me.LabelNoSettlementsAvailable.Visible = False

        Else
            Me.LabelNoSettlementsAvailable.Visible = True
            GridVisible = False
            Me.DataGridviewSettlementReports.Visible = False
        End If

        Me.ToolStripSeparator1.Visible = GridVisible
        Me.ToolStripButtonConvert.Visible = GridVisible

        Me.ToolStripSeparator2.Visible = GridVisible
        Me.ToolStripSeparator3.Visible = GridVisible
        Me.ToolStripLabelStatus.Visible = GridVisible
        Me.ToolStripComboBoxTotalStatus.Visible = GridVisible
        Me.ToolStripLabelYear.Visible = GridVisible
        Me.ToolStripComboBoxYears.Visible = GridVisible
        Me.ToolStripButtonResetFilter.Visible = GridVisible
        Me.ToolStripButtonSettlementReportUserAddedInfos.Visible = GridVisible
        Me.ShowLogToolStripMenuItem.Visible = GridVisible
        Me.ShowPDFToolStripMenuItem.Visible = GridVisible
        Me.ToolStripMenuItemShowArchiveFolder.Visible = GridVisible
        Me.SetColumnsVisibilityToolStripMenuItem.Visible = GridVisible
        Me.ToolStripMenuItemDeleteSettlement.Visible = GridVisible
        Me.ToolStripMenuItemSetStatusCompleted.Visible = GridVisible
        Me.ToolStripMenuItemReadSettlementManually.Visible = True
        Me.ToolStripMenuItemShowBillingLog.Visible = True

        ' Rebound on every call, so the year list follows the current data after each reload.
        _ComboBoxFilterYears.DataSource = _SettlementReports.YearFilterList

        If GridVisible Then
            _GridContextMenue.Enabled = True
        Else
            _GridContextMenue.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens dlgSettlementReportUserAddedInfos for the current row; the toolbar, the context menu
    ''' and a grid double-click all call it. It does nothing while _DoFormEvents is False, and it
    ''' shows 897 when no row is selected. After the dialog closes, the base data is saved and the
    ''' grid repainted, whatever the dialog result.
    ''' </summary>
    Private Sub ShowUserAddedInformationsDialog()
        Dim Successful As Boolean = True
        If Not _DoFormEvents Then
            Successful = False
        End If

        If Successful Then
            If Me.GetCurrentSettlement Is Nothing Then
                _Messenger.Message(897).Show()
                Successful = False
            End If
        End If

        If Successful Then
            ' Reads the row the same way as GetCurrentSettlement, so the bound item must be a
            ' DataRowView over a tabSettlementReportsRow.
            Dim Row As dtsIsZaltevexSession.tabSettlementReportsRow = CType(CType(Me.DataGridviewSettlementReports.CurrentRow.DataBoundItem, System.Data.DataRowView).Row, dtsIsZaltevexSession.tabSettlementReportsRow)
            Dim dlg As dlgSettlementReportUserAddedInfos = New dlgSettlementReportUserAddedInfos(_SettlementReports, Row)
            dlg.ShowDialog()
            dlg.Close()
            dlg.Dispose()
            _IsZaltevexBase.Save(False, False)
            Me.DataGridviewSettlementReports.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Supplies the status icon for the unbound image column and blanks default dates; it does
    ''' nothing while _DoFormEvents is False. FormattingApplied starts False and is set True only
    ''' when this handler has produced the display value; otherwise the grid applies the column's
    ''' own format.
    ''' </summary>
    Private Sub DataGridviewImportHeaders_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridviewSettlementReports.CellFormatting
        Dim Successfull As Boolean = True
        Dim celmage As Image = Nothing
        Dim currCell As DataGridViewCell = Nothing
        e.FormattingApplied = False
        If Not _DoFormEvents Then
            Successfull = False
        End If

        If Successfull Then
            Try
                ' Header cells arrive with RowIndex or ColumnIndex -1, for which Rows or Cells
                ' throws. The exception is swallowed and currCell stays Nothing, so the handler
                ' stops.
                currCell = Me.DataGridviewSettlementReports.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Catch ex As Exception
            End Try
            If currCell Is Nothing Then
                Successfull = False
            End If
        End If

        If Successfull Then
            Select Case currCell.OwningColumn.Name
                Case "TotalStatusImage"
                    ' The status comes from the hidden TotalStatus cell of the same row, cast to
                    ' TotalStatus. The icon index comes from the TotalStatusImageKey values, which
                    ' match the ImageList order.
                    Select Case CType(currCell.OwningRow.Cells("TotalStatus").Value, TotalStatus)
                        Case TotalStatus.Complete
                            celmage = Me._TotalStatusImageList.Images(CInt(TotalStatusImageKey.Green))
                        Case TotalStatus.IsNew, TotalStatus.Working
                            celmage = Me._TotalStatusImageList.Images(CInt(TotalStatusImageKey.Yellow))
                        ' Every TotalStatus value other than Complete, IsNew and Working
                        ' falls through to red.
                        Case Else
                            celmage = Me._TotalStatusImageList.Images(CInt(TotalStatusImageKey.Red))
                    End Select
                    ' The tooltip comes from the hidden TotalStatusInfo cell; a DBNull value gives
                    ' an empty tooltip.
                    currCell.ToolTipText = currCell.OwningRow.Cells("TotalStatusInfo").Value.ToString
                    e.Value = celmage
                    e.FormattingApplied = True
            End Select
            If Not e.FormattingApplied Then
                ' Applies to every column whose Name contains "Date". A DBNull value gives an
                ' empty string and is skipped. A value equal to the default Date (d is never
                ' assigned) is shown as an empty cell. Values that CDate cannot convert are left
                ' as they are.
                If currCell.OwningColumn.Name.Contains("Date") AndAlso currCell.Value.ToString.Length > 0 Then
                    Dim d As Date
                    Try
                        If CDate(e.Value) = d Then
                            e.Value = ""
                            e.FormattingApplied = True
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click on any cell opens the same info dialog as the toolbar button, for the grid's
    ''' current row.
    ''' </summary>
    Private Sub DataGridviewSettlementReports_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridviewSettlementReports.CellMouseDoubleClick
        Me.ShowUserAddedInformationsDialog()
    End Sub

    ''' <summary>
    ''' Returns the typed data row behind the grid's current row. It returns Nothing when there is
    ''' no current row, when reading CurrentRow throws, or when the row has no bound item. The
    ''' double cast requires the grid to be bound to a DataView over tabSettlementReports rows, as
    ''' SetDataBindings sets up; any other source makes the cast throw.
    ''' </summary>
    Private Function GetCurrentSettlement() As dtsIsZaltevexSession.tabSettlementReportsRow

        Dim currentSettlement As dtsIsZaltevexSession.tabSettlementReportsRow = Nothing
        Dim Successful As Boolean = True
        Dim currentRow As DataGridViewRow = Nothing

        Try
            currentRow = Me.DataGridviewSettlementReports.CurrentRow
        Catch ex As Exception
        End Try
        If currentRow Is Nothing Then
            Successful = False
        End If
        If Successful Then
            If currentRow.DataBoundItem Is Nothing Then
                Successful = False
            End If
        End If
        If Successful Then
            currentSettlement = CType(CType(currentRow.DataBoundItem, System.Data.DataRowView).Row, dtsIsZaltevexSession.tabSettlementReportsRow)
        End If
        Return currentSettlement

    End Function

    ''' <summary>
    ''' Makes the row whose hidden ID cell equals SettlementID the current row and the only selected
    ''' one. It does nothing while _DoFormEvents is False, when no row matches, or when the filter
    ''' hides the matching row, since a hidden row cannot hold the current cell.
    ''' </summary>
    Private Function SetCurrentSettlement(SettlementID As Integer) As Boolean

        Dim currentRow As DataGridViewRow = Nothing
        Dim Successful As Boolean = True

        ' The query is deferred and only runs at Query.FirstOrDefault, after the _DoFormEvents check.
        Dim Query = From r As DataGridViewRow In Me.DataGridviewSettlementReports.Rows
                    Where CInt(r.Cells("ID").Value) = SettlementID

        If Not _DoFormEvents Then
            Successful = False
        End If
        If Successful Then
            Try
                currentRow = Query.FirstOrDefault
            Catch ex As System.InvalidOperationException
                ' An InvalidOperationException carrying the localized empty-sequence message is
                ' ignored; any other is rethrown to the caller.
                If Not ex.Message.Contains("Sequenz enthält keine Elemente") Then
                    Throw
                End If
            End Try
        End If
        If Successful Then
            If currentRow Is Nothing Then
                Successful = False
            End If
        End If
        If Successful Then
            If Not currentRow.Visible Then
                Successful = False
            End If
        End If
        If Successful Then
            ' Column 0 is the status image column, which ShowColumns never hides. Setting
            ' CurrentCell also scrolls the grid to that row.
            Me.DataGridviewSettlementReports.CurrentCell = currentRow.Cells(0)

            ' Clears the previous selection and then selects only the first cell, so an earlier
            ' multi-cell selection does not survive the jump.
            For Each c As DataGridViewCell In Me.DataGridviewSettlementReports.SelectedCells
                c.Selected = False
            Next
            currentRow.Cells(0).Selected = True
        End If

    End Function

    ''' <summary>
    ''' Applies to every data error the grid raises, from any column and any operation.
    ''' </summary>
    Private Sub DataGridviewSettlementReports_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridviewSettlementReports.DataError
        'Keine Fehlermeldung ausgeben
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Abandons any pending cell edit when the wheel scrolls the grid; all columns are read-only,
    ''' and any exception is ignored.
    ''' </summary>
    Private Sub DataGridviewSettlementReports_MouseWheel(sender As Object, e As MouseEventArgs) Handles DataGridviewSettlementReports.MouseWheel
        Try
            Me.DataGridviewSettlementReports.CancelEdit()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Attached by hand because the combos come from ToolStripComboBox.ComboBox rather than from
    ''' WithEvents fields. It is called only from the first Shown or VisibleChanged, so each handler
    ''' is attached once.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler _ComboBoxFilterStatus.SelectedValueChanged, AddressOf ComboBoxFilterStatusSelectionChangedEventHandler
        AddHandler _ComboBoxFilterYears.SelectedValueChanged, AddressOf ComboBoxFilterYearsSelectionChangedEventHandler
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler _ComboBoxFilterStatus.SelectedValueChanged, AddressOf ComboBoxFilterStatusSelectionChangedEventHandler
        RemoveHandler _ComboBoxFilterYears.SelectedValueChanged, AddressOf ComboBoxFilterYearsSelectionChangedEventHandler
    End Sub

    ''' <summary>
    ''' Both combos route into SetFilter, which always applies status and year together.
    ''' </summary>
    Private Sub ComboBoxFilterStatusSelectionChangedEventHandler(sender As Object, e As EventArgs)
        Me.SetFilter()
    End Sub
    Private Sub ComboBoxFilterYearsSelectionChangedEventHandler(sender As Object, e As EventArgs)
        Me.SetFilter()
    End Sub
    ''' <summary>
    ''' Applies the status and year selections to the grid's DataView through
    ''' SettlementReports.SetFilter. It stops while _DoFormEvents is False, when either combo's
    ''' value is missing or blank, or when the grid is unbound, as it is while an action has cleared
    ''' it.
    ''' </summary>
    Private Sub SetFilter()
        Dim Successful As Boolean = True

        Dim Filter As DataView = Nothing

        If Not _DoFormEvents Then
            Successful = False
        End If

        If Successful Then
            If _ComboBoxFilterStatus.SelectedValue Is Nothing OrElse _ComboBoxFilterStatus.SelectedValue.ToString.Trim.Length = 0 Then
                Successful = False
            End If
        End If
        If Successful Then
            If _ComboBoxFilterYears.SelectedValue Is Nothing OrElse _ComboBoxFilterYears.SelectedValue.ToString.Trim.Length = 0 Then
                Successful = False
            End If
        End If
        If Successful AndAlso DataGridviewSettlementReports.DataSource Is Nothing Then
            Successful = False
        End If
        If Successful Then
            ' Layout is suspended around the change, so the grid is laid out once after the view
            ' is filtered.
            Me.DataGridviewSettlementReports.SuspendLayout()
            Filter = CType(Me.DataGridviewSettlementReports.DataSource, DataView)
            _SettlementReports.SetFilter(Filter, _ComboBoxFilterStatus.SelectedValue.ToString.Trim, _ComboBoxFilterYears.SelectedValue.ToString.Trim)
            Me.DataGridviewSettlementReports.ResumeLayout()
        End If
    End Sub


    ''' <summary>
    ''' These values double as ImageList positions: the constructor adds green, yellow and red in
    ''' this order, and CellFormatting indexes by these integers.
    ''' </summary>
    Private Enum TotalStatusImageKey
        Green = 0
        Yellow = 1
        Red = 2
    End Enum

End Class
