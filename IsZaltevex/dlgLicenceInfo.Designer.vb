<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgLicenceInfo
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

    Friend WithEvents OK As Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgLicenceInfo))
        Me.OK = New System.Windows.Forms.Button()
        Me.LabelCustomerNo = New System.Windows.Forms.Label()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.LabelCustomerNoInfo = New System.Windows.Forms.Label()
        Me.LabelCustomerNameInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonReadLicenceFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonGetLicenceBridgingCode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK.Location = New System.Drawing.Point(314, 147)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(110, 27)
        Me.OK.TabIndex = 4
        Me.OK.Text = "&OK"
        '
        'LabelCustomerNo
        '
        Me.LabelCustomerNo.AutoSize = True
        Me.LabelCustomerNo.Location = New System.Drawing.Point(33, 45)
        Me.LabelCustomerNo.Name = "LabelCustomerNo"
        Me.LabelCustomerNo.Size = New System.Drawing.Size(72, 15)
        Me.LabelCustomerNo.TabIndex = 5
        Me.LabelCustomerNo.Text = "Kunden-Nr.:"
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Location = New System.Drawing.Point(33, 80)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(88, 15)
        Me.LabelCustomerName.TabIndex = 6
        Me.LabelCustomerName.Text = "Kunden-Name:"
        '
        'LabelCustomerNoInfo
        '
        Me.LabelCustomerNoInfo.AutoSize = True
        Me.LabelCustomerNoInfo.Location = New System.Drawing.Point(145, 45)
        Me.LabelCustomerNoInfo.Name = "LabelCustomerNoInfo"
        Me.LabelCustomerNoInfo.Size = New System.Drawing.Size(41, 15)
        Me.LabelCustomerNoInfo.TabIndex = 7
        Me.LabelCustomerNoInfo.Text = "Label3"
        '
        'LabelCustomerNameInfo
        '
        Me.LabelCustomerNameInfo.AutoSize = True
        Me.LabelCustomerNameInfo.Location = New System.Drawing.Point(145, 80)
        Me.LabelCustomerNameInfo.Name = "LabelCustomerNameInfo"
        Me.LabelCustomerNameInfo.Size = New System.Drawing.Size(41, 15)
        Me.LabelCustomerNameInfo.TabIndex = 8
        Me.LabelCustomerNameInfo.Text = "Label3"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(36, 36)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonReadLicenceFile, Me.ToolStripButtonGetLicenceBridgingCode})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(455, 40)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonReadLicenceFile
        '
        Me.ToolStripButtonReadLicenceFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonReadLicenceFile.Image = CType(resources.GetObject("ToolStripButtonReadLicenceFile.Image"), System.Drawing.Image)
        Me.ToolStripButtonReadLicenceFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReadLicenceFile.Name = "ToolStripButtonReadLicenceFile"
        Me.ToolStripButtonReadLicenceFile.Size = New System.Drawing.Size(40, 37)
        Me.ToolStripButtonReadLicenceFile.Text = "ToolStripButton1"
        Me.ToolStripButtonReadLicenceFile.ToolTipText = "Neue Lizenzdatei einlesen."
        '
        'ToolStripButtonGetLicenceBridgingCode
        '
        Me.ToolStripButtonGetLicenceBridgingCode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonGetLicenceBridgingCode.Image = CType(resources.GetObject("ToolStripButtonGetLicenceBridgingCode.Image"), System.Drawing.Image)
        Me.ToolStripButtonGetLicenceBridgingCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonGetLicenceBridgingCode.Name = "ToolStripButtonGetLicenceBridgingCode"
        Me.ToolStripButtonGetLicenceBridgingCode.Size = New System.Drawing.Size(40, 37)
        Me.ToolStripButtonGetLicenceBridgingCode.Text = "ToolStripButton1"
        Me.ToolStripButtonGetLicenceBridgingCode.ToolTipText = "Überbrückungscode eingeben"
        '
        'dlgLicenceInfo
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 201)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LabelCustomerNameInfo)
        Me.Controls.Add(Me.LabelCustomerNoInfo)
        Me.Controls.Add(Me.LabelCustomerName)
        Me.Controls.Add(Me.LabelCustomerNo)
        Me.Controls.Add(Me.OK)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgLicenceInfo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lizenzinformation"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCustomerNo As Windows.Forms.Label
    Friend WithEvents LabelCustomerName As Windows.Forms.Label
    Friend WithEvents LabelCustomerNoInfo As Windows.Forms.Label
    Friend WithEvents LabelCustomerNameInfo As Windows.Forms.Label
    Friend WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonReadLicenceFile As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonGetLicenceBridgingCode As Windows.Forms.ToolStripButton
End Class
