<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItemMandate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemNewMandate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCopyMandate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDeleteMandate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemGeneralSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemLicenceInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemInternalFunctions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMandates = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabelMandate = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBoxMandates = New System.Windows.Forms.ToolStripComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.MainTreeview1 = New MainTreeview()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripMandates.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemMandate, Me.ToolStripMenuItemExtras})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripMenuItemMandate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemNewMandate, Me.ToolStripMenuItemCopyMandate, Me.ToolStripMenuItemDeleteMandate, Me.ToolStripSeparator1, Me.ToolStripMenuItemExit})
        Me.ToolStripMenuItemMandate.Text = "&Mandant"
        Me.ToolStripMenuItemNewMandate.Text = "&Neuer Mandant"
        Me.ToolStripMenuItemCopyMandate.Text = "Mandant &kopieren"
        Me.ToolStripMenuItemDeleteMandate.Text = "Mandant &löschen"
        Me.ToolStripMenuItemExit.Text = "&Beenden"
        Me.ToolStripMenuItemExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemGeneralSettings, Me.ToolStripMenuItemLicenceInfo, Me.ToolStripMenuItemInternalFunctions})
        Me.ToolStripMenuItemExtras.Text = "&Extras"
        Me.ToolStripMenuItemGeneralSettings.Text = "&Allgemeine Einstellungen"
        Me.ToolStripMenuItemLicenceInfo.Text = "&Lizenzinformationen"
        Me.ToolStripMenuItemInternalFunctions.Text = "&Interne Funktionen"
        '
        'ToolStripMandates
        '
        Me.ToolStripMandates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabelMandate, Me.ToolStripComboBoxMandates})
        Me.ToolStripMandates.Name = "ToolStripMandates"
        Me.ToolStripLabelMandate.Text = "Mandant:"
        Me.ToolStripComboBoxMandates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBoxMandates.Name = "ToolStripComboBoxMandates"
        Me.ToolStripComboBoxMandates.Size = New System.Drawing.Size(300, 25)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.MainTreeview1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 600)
        Me.SplitContainer1.SplitterDistance = 220
        Me.MainTreeview1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTreeview1.Name = "MainTreeview1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStripMandates)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripMandates.ResumeLayout(False)
        Me.ToolStripMandates.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItemMandate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemNewMandate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCopyMandate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteMandate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemGeneralSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemLicenceInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemInternalFunctions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMandates As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabelMandate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBoxMandates As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents MainTreeview1 As MainTreeview
End Class
