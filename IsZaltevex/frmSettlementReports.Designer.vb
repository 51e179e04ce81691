<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettlementReports
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettlementReports))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripSettlementFunctions = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonGetNewSettlementReports = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonConvert = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSettlementReportUserAddedInfos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabelStatus = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBoxTotalStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabelYear = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBoxYears = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButtonResetFilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButtonFunctions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SetColumnsVisibilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemShowArchiveFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemReadSettlementManually = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDeleteSettlement = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSetStatusCompleted = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemShowBillingLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoNotCheckControlAmountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridviewSettlementReports = New ixnoviaUniversal.DataGridview()
        Me.LabelNoSettlementsAvailable = New System.Windows.Forms.Label()
        Me.ToolStripSettlementFunctions.SuspendLayout()
        CType(Me.DataGridviewSettlementReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripSettlementFunctions
        '
        Me.ToolStripSettlementFunctions.ImageScalingSize = New System.Drawing.Size(36, 36)
        Me.ToolStripSettlementFunctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonGetNewSettlementReports, Me.ToolStripSeparator2, Me.ToolStripButtonConvert, Me.ToolStripSeparator1, Me.ToolStripButtonSettlementReportUserAddedInfos, Me.ToolStripSeparator3, Me.ToolStripLabelStatus, Me.ToolStripComboBoxTotalStatus, Me.ToolStripLabel2, Me.ToolStripLabelYear, Me.ToolStripComboBoxYears, Me.ToolStripButtonResetFilter, Me.ToolStripDropDownButtonFunctions})
        Me.ToolStripSettlementFunctions.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripSettlementFunctions.Name = "ToolStripSettlementFunctions"
        Me.ToolStripSettlementFunctions.Size = New System.Drawing.Size(1592, 43)
        Me.ToolStripSettlementFunctions.TabIndex = 1
        Me.ToolStripSettlementFunctions.Text = "ToolStrip1"
        '
        'ToolStripButtonGetNewSettlementReports
        '
        Me.ToolStripButtonGetNewSettlementReports.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonGetNewSettlementReports.Image = CType(resources.GetObject("ToolStripButtonGetNewSettlementReports.Image"), System.Drawing.Image)
        Me.ToolStripButtonGetNewSettlementReports.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripButtonGetNewSettlementReports.Name = "ToolStripButtonGetNewSettlementReports"
        Me.ToolStripButtonGetNewSettlementReports.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButtonGetNewSettlementReports.Text = "ToolStripButton1"
        Me.ToolStripButtonGetNewSettlementReports.ToolTipText = "Neue Priretro Zahlungsavis abholen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButtonConvert
        '
        Me.ToolStripButtonConvert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonConvert.Image = CType(resources.GetObject("ToolStripButtonConvert.Image"), System.Drawing.Image)
        Me.ToolStripButtonConvert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonConvert.Name = "ToolStripButtonConvert"
        Me.ToolStripButtonConvert.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButtonConvert.Text = "Zahlungsavis gegen offene Posten abgleichen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButtonSettlementReportUserAddedInfos
        '
        Me.ToolStripButtonSettlementReportUserAddedInfos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSettlementReportUserAddedInfos.Image = CType(resources.GetObject("ToolStripButtonSettlementReportUserAddedInfos.Image"), System.Drawing.Image)
        Me.ToolStripButtonSettlementReportUserAddedInfos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSettlementReportUserAddedInfos.Name = "ToolStripButtonSettlementReportUserAddedInfos"
        Me.ToolStripButtonSettlementReportUserAddedInfos.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButtonSettlementReportUserAddedInfos.Text = "ToolStripButton1"
        Me.ToolStripButtonSettlementReportUserAddedInfos.ToolTipText = "Öffnet den Dialog zur Ergänzung von Informationen zum aktuellen Zahlungsavis"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabelStatus
        '
        Me.ToolStripLabelStatus.Name = "ToolStripLabelStatus"
        Me.ToolStripLabelStatus.Size = New System.Drawing.Size(42, 40)
        Me.ToolStripLabelStatus.Text = "Status:"
        '
        'ToolStripComboBoxTotalStatus
        '
        Me.ToolStripComboBoxTotalStatus.Name = "ToolStripComboBoxTotalStatus"
        Me.ToolStripComboBoxTotalStatus.Size = New System.Drawing.Size(170, 43)
        Me.ToolStripComboBoxTotalStatus.ToolTipText = "Zeigt die Zahlunsavise mit dem ausgewählten Status an"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(0, 40)
        '
        'ToolStripLabelYear
        '
        Me.ToolStripLabelYear.Name = "ToolStripLabelYear"
        Me.ToolStripLabelYear.Size = New System.Drawing.Size(31, 40)
        Me.ToolStripLabelYear.Text = "Jahr:"
        '
        'ToolStripComboBoxYears
        '
        Me.ToolStripComboBoxYears.Name = "ToolStripComboBoxYears"
        Me.ToolStripComboBoxYears.Size = New System.Drawing.Size(121, 43)
        Me.ToolStripComboBoxYears.ToolTipText = "Zeit die Zahlungsavise aus dem ausgewählten Jahr bzw. aus allen Jahren an"
        '
        'ToolStripButtonResetFilter
        '
        Me.ToolStripButtonResetFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonResetFilter.Image = CType(resources.GetObject("ToolStripButtonResetFilter.Image"), System.Drawing.Image)
        Me.ToolStripButtonResetFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonResetFilter.Name = "ToolStripButtonResetFilter"
        Me.ToolStripButtonResetFilter.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButtonResetFilter.Text = "ToolStripButtonDeleteFilter"
        Me.ToolStripButtonResetFilter.ToolTipText = "Setzt den Filter auf die Standardeinstellung zurück"
        '
        'ToolStripDropDownButtonFunctions
        '
        Me.ToolStripDropDownButtonFunctions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButtonFunctions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetColumnsVisibilityToolStripMenuItem, Me.ShowPDFToolStripMenuItem, Me.ShowLogToolStripMenuItem, Me.ToolStripMenuItemShowArchiveFolder, Me.ToolStripMenuItemReadSettlementManually, Me.ToolStripMenuItemDeleteSettlement, Me.ToolStripMenuItemSetStatusCompleted, Me.ToolStripMenuItemShowBillingLog, Me.DoNotCheckControlAmountsToolStripMenuItem})
        Me.ToolStripDropDownButtonFunctions.Image = CType(resources.GetObject("ToolStripDropDownButtonFunctions.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButtonFunctions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonFunctions.Name = "ToolStripDropDownButtonFunctions"
        Me.ToolStripDropDownButtonFunctions.Size = New System.Drawing.Size(49, 40)
        Me.ToolStripDropDownButtonFunctions.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButtonFunctions.ToolTipText = "Stellt zusätzliche Funktionen zur Verfügung"
        '
        'SetColumnsVisibilityToolStripMenuItem
        '
        Me.SetColumnsVisibilityToolStripMenuItem.Image = CType(resources.GetObject("SetColumnsVisibilityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetColumnsVisibilityToolStripMenuItem.Name = "SetColumnsVisibilityToolStripMenuItem"
        Me.SetColumnsVisibilityToolStripMenuItem.Size = New System.Drawing.Size(345, 42)
        Me.SetColumnsVisibilityToolStripMenuItem.Text = "Zeige alle verfügbaren Informationen eines Zaltevex"
        Me.SetColumnsVisibilityToolStripMenuItem.ToolTipText = "Erweitert die Avisenliste so, dass ALLE verfügbaren Informationen sichtbar werden" &
    " bzw. reduziert diese auf die wesentlichen Informationen"
        '
        'ShowPDFToolStripMenuItem
        '
        Me.ShowPDFToolStripMenuItem.Image = CType(resources.GetObject("ShowPDFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowPDFToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowPDFToolStripMenuItem.Name = "ShowPDFToolStripMenuItem"
        Me.ShowPDFToolStripMenuItem.Size = New System.Drawing.Size(345, 42)
        Me.ShowPDFToolStripMenuItem.Text = "Zaltevex anzeigen (PDF)"
        '
        'ShowLogToolStripMenuItem
        '
        Me.ShowLogToolStripMenuItem.Image = CType(resources.GetObject("ShowLogToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowLogToolStripMenuItem.Name = "ShowLogToolStripMenuItem"
        Me.ShowLogToolStripMenuItem.Size = New System.Drawing.Size(345, 42)
        Me.ShowLogToolStripMenuItem.Text = "Verarbeitungs-Protokoll anzeigen"
        '
        'ToolStripMenuItemShowArchiveFolder
        '
        Me.ToolStripMenuItemShowArchiveFolder.Image = CType(resources.GetObject("ToolStripMenuItemShowArchiveFolder.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemShowArchiveFolder.Name = "ToolStripMenuItemShowArchiveFolder"
        Me.ToolStripMenuItemShowArchiveFolder.Size = New System.Drawing.Size(345, 42)
        Me.ToolStripMenuItemShowArchiveFolder.Text = "Archivverzeichnis öffnen"
        '
        'ToolStripMenuItemReadSettlementManually
        '
        Me.ToolStripMenuItemReadSettlementManually.Image = CType(resources.GetObject("ToolStripMenuItemReadSettlementManually.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemReadSettlementManually.Name = "ToolStripMenuItemReadSettlementManually"
        Me.ToolStripMenuItemReadSettlementManually.Size = New System.Drawing.Size(345, 42)
        Me.ToolStripMenuItemReadSettlementManually.Text = "Zaltevex manuell einlesen"
        Me.ToolStripMenuItemReadSettlementManually.ToolTipText = "Liest eine einzelne Abrechnungsdatei (.ZIP) aus einem Verzeichnis ein."
        '
        'ToolStripMenuItemDeleteSettlement
        '
        Me.ToolStripMenuItemDeleteSettlement.Image = CType(resources.GetObject("ToolStripMenuItemDeleteSettlement.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemDeleteSettlement.Name = "ToolStripMenuItemDeleteSettlement"
        Me.ToolStripMenuItemDeleteSettlement.Size = New System.Drawing.Size(345, 42)
        Me.ToolStripMenuItemDeleteSettlement.Text = "Zaltevex komplett löschen"
        Me.ToolStripMenuItemDeleteSettlement.ToolTipText = "Löscht das akutell ausgewählte Zaltevex, einschließlich aller archivierten Daten!"
        '
        'ToolStripMenuItemSetStatusCompleted
        '
        Me.ToolStripMenuItemSetStatusCompleted.Image = CType(resources.GetObject("ToolStripMenuItemSetStatusCompleted.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemSetStatusCompleted.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripMenuItemSetStatusCompleted.Name = "ToolStripMenuItemSetStatusCompleted"
        Me.ToolStripMenuItemSetStatusCompleted.Size = New System.Drawing.Size(345, 42)
        Me.ToolStripMenuItemSetStatusCompleted.Text = "Zaltevex manuell auf vollständig verarbeitet setzen"
        Me.ToolStripMenuItemSetStatusCompleted.ToolTipText = "Setzt das Zaltevex auf den Status ""vollständig verarbeitet"""
        '
        'ToolStripMenuItemShowBillingLog
        '
        Me.ToolStripMenuItemShowBillingLog.Image = CType(resources.GetObject("ToolStripMenuItemShowBillingLog.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemShowBillingLog.Name = "ToolStripMenuItemShowBillingLog"
        Me.ToolStripMenuItemShowBillingLog.Size = New System.Drawing.Size(345, 42)
        Me.ToolStripMenuItemShowBillingLog.Text = "Abrechnungsprotokoll anzeigen"
        Me.ToolStripMenuItemShowBillingLog.ToolTipText = "Zeigt das Protokoll aller an den ixnovia-Zentralrechner übermittelten Abrechnungsd" &
    "aten an."
        '
        'DoNotCheckControlAmountsToolStripMenuItem
        '
        Me.DoNotCheckControlAmountsToolStripMenuItem.Image = My.Resources.Sperren_32
        Me.DoNotCheckControlAmountsToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DoNotCheckControlAmountsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DoNotCheckControlAmountsToolStripMenuItem.Name = "DoNotCheckControlAmountsToolStripMenuItem"
        Me.DoNotCheckControlAmountsToolStripMenuItem.Size = New System.Drawing.Size(345, 42)
        Me.DoNotCheckControlAmountsToolStripMenuItem.Text = "Kontrollsummenprüfung temporär deaktivieren"
        Me.DoNotCheckControlAmountsToolStripMenuItem.ToolTipText = "Deaktiviert die Kontrollsummenprüfung zur Fehlersuche"
        '
        'DataGridviewSettlementReports
        '
        Me.DataGridviewSettlementReports.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridviewSettlementReports.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridviewSettlementReports.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridviewSettlementReports.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridviewSettlementReports.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridviewSettlementReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridviewSettlementReports.Location = New System.Drawing.Point(0, 43)
        Me.DataGridviewSettlementReports.Name = "DataGridviewSettlementReports"
        Me.DataGridviewSettlementReports.OpenCombosOnCellMouseClick = True
        Me.DataGridviewSettlementReports.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(29, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridviewSettlementReports.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.DataGridviewSettlementReports.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridviewSettlementReports.Size = New System.Drawing.Size(1592, 320)
        Me.DataGridviewSettlementReports.TabIndex = 2
        '
        'LabelNoSettlementsAvailable
        '
        Me.LabelNoSettlementsAvailable.AutoSize = True
        Me.LabelNoSettlementsAvailable.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoSettlementsAvailable.Location = New System.Drawing.Point(12, 173)
        Me.LabelNoSettlementsAvailable.Name = "LabelNoSettlementsAvailable"
        Me.LabelNoSettlementsAvailable.Size = New System.Drawing.Size(177, 21)
        Me.LabelNoSettlementsAvailable.TabIndex = 3
        Me.LabelNoSettlementsAvailable.Text = "Keine Avise verfügbar"
        '
        'frmSettlementReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1592, 363)
        Me.Controls.Add(Me.DataGridviewSettlementReports)
        Me.Controls.Add(Me.LabelNoSettlementsAvailable)
        Me.Controls.Add(Me.ToolStripSettlementFunctions)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettlementReports"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgSelectSettlement"
        Me.ToolStripSettlementFunctions.ResumeLayout(False)
        Me.ToolStripSettlementFunctions.PerformLayout()
        CType(Me.DataGridviewSettlementReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripSettlementFunctions As ToolStrip
    Friend WithEvents ToolStripButtonConvert As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabelStatus As ToolStripLabel
    Friend WithEvents ToolStripComboBoxTotalStatus As ToolStripComboBox
    Friend WithEvents DataGridviewSettlementReports As ixnoviaUniversal.DataGridview
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripLabelYear As ToolStripLabel
    Friend WithEvents ToolStripComboBoxYears As ToolStripComboBox
    Friend WithEvents ToolStripButtonResetFilter As ToolStripButton
    Friend WithEvents ToolStripButtonGetNewSettlementReports As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButtonFunctions As ToolStripDropDownButton
    Friend WithEvents SetColumnsVisibilityToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowLogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemShowArchiveFolder As ToolStripMenuItem
    Friend WithEvents LabelNoSettlementsAvailable As Label
    Friend WithEvents ToolStripButtonSettlementReportUserAddedInfos As ToolStripButton
    Friend WithEvents ToolStripMenuItemReadSettlementManually As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteSettlement As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSetStatusCompleted As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemShowBillingLog As ToolStripMenuItem
    Friend WithEvents DoNotCheckControlAmountsToolStripMenuItem As ToolStripMenuItem
End Class
