<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSettlementReportUserAddedInfos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelSettlementInfo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxPaymentDate = New System.Windows.Forms.TextBox()
        Me.TextBoxDatevImportedDate = New System.Windows.Forms.TextBox()
        Me.CheckBoxMappedComplete = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelSettlementInfo
        '
        Me.LabelSettlementInfo.AutoSize = True
        Me.LabelSettlementInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSettlementInfo.Location = New System.Drawing.Point(20, 24)
        Me.LabelSettlementInfo.Name = "LabelSettlementInfo"
        Me.LabelSettlementInfo.Size = New System.Drawing.Size(80, 15)
        Me.LabelSettlementInfo.TabIndex = 0
        Me.LabelSettlementInfo.Text = "Zahlungsavis:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Datum der Wertstellung der Zahlung:"
        '
        'TextBoxPaymentDate
        '
        Me.TextBoxPaymentDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPaymentDate.Location = New System.Drawing.Point(254, 77)
        Me.TextBoxPaymentDate.Name = "TextBoxPaymentDate"
        Me.TextBoxPaymentDate.Size = New System.Drawing.Size(76, 23)
        Me.TextBoxPaymentDate.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Datev Vorl. eingelesen am:"
        '
        'TextBoxDatevImportedDate
        '
        Me.TextBoxDatevImportedDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDatevImportedDate.Location = New System.Drawing.Point(254, 117)
        Me.TextBoxDatevImportedDate.Name = "TextBoxDatevImportedDate"
        Me.TextBoxDatevImportedDate.Size = New System.Drawing.Size(76, 23)
        Me.TextBoxDatevImportedDate.TabIndex = 4
        '
        'CheckBoxMappedComplete
        '
        Me.CheckBoxMappedComplete.AutoSize = True
        Me.CheckBoxMappedComplete.Location = New System.Drawing.Point(254, 157)
        Me.CheckBoxMappedComplete.Name = "CheckBoxMappedComplete"
        Me.CheckBoxMappedComplete.Size = New System.Drawing.Size(290, 19)
        Me.CheckBoxMappedComplete.TabIndex = 5
        Me.CheckBoxMappedComplete.Text = "vollständig zugeordnet (Fehler in Datev beseitigt)"
        '
        'OK_Button
        '
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(467, 212)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(78, 27)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Location = New System.Drawing.Point(552, 212)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(78, 27)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'dlgSettlementReportUserAddedInfos
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(648, 256)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.CheckBoxMappedComplete)
        Me.Controls.Add(Me.TextBoxDatevImportedDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxPaymentDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelSettlementInfo)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSettlementReportUserAddedInfos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Verarbeitungsinformationen ergänzen:"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelSettlementInfo As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxPaymentDate As TextBox
    Friend WithEvents TextBoxDatevImportedDate As TextBox
    Friend WithEvents CheckBoxMappedComplete As CheckBox
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
