<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInternalFunctions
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
        Me.ButtonShowBaseDataSet = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.chkIgnoreLicence = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxLogDatevCalls = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonTest = New System.Windows.Forms.Button()
        Me.ButtonShowSessionDataset = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelDatebasePath = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxDoNoDeleteFTPFiles = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBoxCreateSettlementFileReadLog = New System.Windows.Forms.CheckBox()
        Me.LabelDebugImportFolder = New System.Windows.Forms.Label()
        Me.TextBoxDebugImportFolder = New System.Windows.Forms.TextBox()
        Me.ButtonOKHoldImperator = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonShowBaseDataSet
        '
        Me.ButtonShowBaseDataSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonShowBaseDataSet.Location = New System.Drawing.Point(14, 31)
        Me.ButtonShowBaseDataSet.Name = "ButtonShowBaseDataSet"
        Me.ButtonShowBaseDataSet.Size = New System.Drawing.Size(273, 37)
        Me.ButtonShowBaseDataSet.TabIndex = 2
        Me.ButtonShowBaseDataSet.Text = "Base-Dataset anzeigen"
        Me.ButtonShowBaseDataSet.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(895, 580)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(268, 27)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'chkIgnoreLicence
        '
        Me.chkIgnoreLicence.AutoSize = True
        Me.chkIgnoreLicence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkIgnoreLicence.Location = New System.Drawing.Point(307, 227)
        Me.chkIgnoreLicence.Name = "chkIgnoreLicence"
        Me.chkIgnoreLicence.Size = New System.Drawing.Size(12, 11)
        Me.chkIgnoreLicence.TabIndex = 5
        Me.chkIgnoreLicence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIgnoreLicence.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(157, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Lizenzprüfung ignorieren"
        '
        'CheckBoxLogDatevCalls
        '
        Me.CheckBoxLogDatevCalls.AutoSize = True
        Me.CheckBoxLogDatevCalls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxLogDatevCalls.Location = New System.Drawing.Point(307, 254)
        Me.CheckBoxLogDatevCalls.Name = "CheckBoxLogDatevCalls"
        Me.CheckBoxLogDatevCalls.Size = New System.Drawing.Size(12, 11)
        Me.CheckBoxLogDatevCalls.TabIndex = 9
        Me.CheckBoxLogDatevCalls.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(86, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Datev.Komponentenaufrufe mitloggen:"
        '
        'ButtonTest
        '
        Me.ButtonTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTest.Location = New System.Drawing.Point(12, 142)
        Me.ButtonTest.Name = "ButtonTest"
        Me.ButtonTest.Size = New System.Drawing.Size(273, 37)
        Me.ButtonTest.TabIndex = 14
        Me.ButtonTest.Text = "Test"
        Me.ButtonTest.UseVisualStyleBackColor = True
        '
        'ButtonShowSessionDataset
        '
        Me.ButtonShowSessionDataset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonShowSessionDataset.Location = New System.Drawing.Point(12, 85)
        Me.ButtonShowSessionDataset.Name = "ButtonShowSessionDataset"
        Me.ButtonShowSessionDataset.Size = New System.Drawing.Size(273, 37)
        Me.ButtonShowSessionDataset.TabIndex = 17
        Me.ButtonShowSessionDataset.Text = "Session-Dataset anzeigen"
        Me.ButtonShowSessionDataset.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 380)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Aktuelles Database-Verzeichnis:"
        '
        'LabelDatebasePath
        '
        Me.LabelDatebasePath.Location = New System.Drawing.Point(234, 380)
        Me.LabelDatebasePath.Name = "LabelDatebasePath"
        Me.LabelDatebasePath.Size = New System.Drawing.Size(535, 15)
        Me.LabelDatebasePath.TabIndex = 19
        Me.LabelDatebasePath.Text = "Label4"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(55, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(244, 15)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Daten nach Abruf auf dem FTP-Server lassen:"
        '
        'CheckBoxDoNoDeleteFTPFiles
        '
        Me.CheckBoxDoNoDeleteFTPFiles.AutoSize = True
        Me.CheckBoxDoNoDeleteFTPFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxDoNoDeleteFTPFiles.Location = New System.Drawing.Point(306, 284)
        Me.CheckBoxDoNoDeleteFTPFiles.Name = "CheckBoxDoNoDeleteFTPFiles"
        Me.CheckBoxDoNoDeleteFTPFiles.Size = New System.Drawing.Size(12, 11)
        Me.CheckBoxDoNoDeleteFTPFiles.TabIndex = 20
        Me.CheckBoxDoNoDeleteFTPFiles.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 317)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(277, 15)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Log mit den Skontobeträgen aus ASC-File erstellen:"
        '
        'CheckBoxCreateSettlementFileReadLog
        '
        Me.CheckBoxCreateSettlementFileReadLog.AutoSize = True
        Me.CheckBoxCreateSettlementFileReadLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxCreateSettlementFileReadLog.Location = New System.Drawing.Point(307, 319)
        Me.CheckBoxCreateSettlementFileReadLog.Name = "CheckBoxCreateSettlementFileReadLog"
        Me.CheckBoxCreateSettlementFileReadLog.Size = New System.Drawing.Size(12, 11)
        Me.CheckBoxCreateSettlementFileReadLog.TabIndex = 22
        Me.CheckBoxCreateSettlementFileReadLog.UseVisualStyleBackColor = True
        '
        'LabelDebugImportFolder
        '
        Me.LabelDebugImportFolder.AutoSize = True
        Me.LabelDebugImportFolder.Location = New System.Drawing.Point(147, 446)
        Me.LabelDebugImportFolder.Name = "LabelDebugImportFolder"
        Me.LabelDebugImportFolder.Size = New System.Drawing.Size(149, 15)
        Me.LabelDebugImportFolder.TabIndex = 24
        Me.LabelDebugImportFolder.Text = "Debug-Import-Verzeichnis:"
        '
        'TextBoxDebugImportFolder
        '
        Me.TextBoxDebugImportFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDebugImportFolder.Location = New System.Drawing.Point(307, 443)
        Me.TextBoxDebugImportFolder.Name = "TextBoxDebugImportFolder"
        Me.TextBoxDebugImportFolder.Size = New System.Drawing.Size(518, 23)
        Me.TextBoxDebugImportFolder.TabIndex = 25
        '
        'ButtonOKHoldImperator
        '
        Me.ButtonOKHoldImperator.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOKHoldImperator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOKHoldImperator.Location = New System.Drawing.Point(895, 537)
        Me.ButtonOKHoldImperator.Name = "ButtonOKHoldImperator"
        Me.ButtonOKHoldImperator.Size = New System.Drawing.Size(268, 27)
        Me.ButtonOKHoldImperator.TabIndex = 26
        Me.ButtonOKHoldImperator.Text = "OK - Imperatormodus halten"
        '
        'frmInternalFunctions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1177, 621)
        Me.Controls.Add(Me.ButtonOKHoldImperator)
        Me.Controls.Add(Me.TextBoxDebugImportFolder)
        Me.Controls.Add(Me.LabelDebugImportFolder)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckBoxCreateSettlementFileReadLog)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CheckBoxDoNoDeleteFTPFiles)
        Me.Controls.Add(Me.LabelDatebasePath)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonShowSessionDataset)
        Me.Controls.Add(Me.ButtonTest)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBoxLogDatevCalls)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkIgnoreLicence)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ButtonShowBaseDataSet)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInternalFunctions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Interne Funktionen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonShowBaseDataSet As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents chkIgnoreLicence As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxLogDatevCalls As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonTest As System.Windows.Forms.Button
    Friend WithEvents ButtonShowSessionDataset As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelDatebasePath As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDoNoDeleteFTPFiles As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCreateSettlementFileReadLog As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDebugImportFolder As System.Windows.Forms.Label
    Friend WithEvents TextBoxDebugImportFolder As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOKHoldImperator As System.Windows.Forms.Button
End Class
