<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrireTroSettings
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireTroSettings))
        Me.txtBoxFTPRootDirectory = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkBoxFTPPassive = New System.Windows.Forms.CheckBox()
        Me.txtBoxFTPServer = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBoxFTPPassword = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtBoxFTPUserName = New System.Windows.Forms.TextBox()
        Me.txtBoxFTPPort = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBoxArchiveRootFolder = New System.Windows.Forms.TextBox()
        Me.btnSelectArchiveRootFolder = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBoxPriretroCustomerNo = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonTestFTP = New System.Windows.Forms.ToolStripButton()
        Me.TextBoxProxyPasswort = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxProxyUserName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxProxyIP = New System.Windows.Forms.TextBox()
        Me.LabelProxyIP = New System.Windows.Forms.Label()
        Me.TextBoxProxyPort = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBoxFTPRootDirectory
        '
        Me.txtBoxFTPRootDirectory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFTPRootDirectory.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFTPRootDirectory.Location = New System.Drawing.Point(264, 177)
        Me.txtBoxFTPRootDirectory.Name = "txtBoxFTPRootDirectory"
        Me.txtBoxFTPRootDirectory.Size = New System.Drawing.Size(603, 23)
        Me.txtBoxFTPRootDirectory.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(115, 179)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 15)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "FTP-Basisverzeichnis:"
        '
        'chkBoxFTPPassive
        '
        Me.chkBoxFTPPassive.AutoSize = True
        Me.chkBoxFTPPassive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBoxFTPPassive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBoxFTPPassive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBoxFTPPassive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkBoxFTPPassive.Location = New System.Drawing.Point(263, 280)
        Me.chkBoxFTPPassive.Name = "chkBoxFTPPassive"
        Me.chkBoxFTPPassive.Size = New System.Drawing.Size(12, 11)
        Me.chkBoxFTPPassive.TabIndex = 13
        Me.chkBoxFTPPassive.UseVisualStyleBackColor = True
        '
        'txtBoxFTPServer
        '
        Me.txtBoxFTPServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFTPServer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFTPServer.Location = New System.Drawing.Point(264, 107)
        Me.txtBoxFTPServer.Name = "txtBoxFTPServer"
        Me.txtBoxFTPServer.Size = New System.Drawing.Size(603, 23)
        Me.txtBoxFTPServer.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(173, 246)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Kennwort:"
        '
        'txtBoxFTPPassword
        '
        Me.txtBoxFTPPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFTPPassword.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFTPPassword.Location = New System.Drawing.Point(263, 244)
        Me.txtBoxFTPPassword.Name = "txtBoxFTPPassword"
        Me.txtBoxFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBoxFTPPassword.Size = New System.Drawing.Size(234, 23)
        Me.txtBoxFTPPassword.TabIndex = 11
        Me.txtBoxFTPPassword.UseSystemPasswordChar = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(111, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Priretro-FTP-Server:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(148, 212)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 15)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Benutzername:"
        '
        'txtBoxFTPUserName
        '
        Me.txtBoxFTPUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFTPUserName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFTPUserName.Location = New System.Drawing.Point(264, 212)
        Me.txtBoxFTPUserName.Name = "txtBoxFTPUserName"
        Me.txtBoxFTPUserName.Size = New System.Drawing.Size(233, 23)
        Me.txtBoxFTPUserName.TabIndex = 9
        '
        'txtBoxFTPPort
        '
        Me.txtBoxFTPPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFTPPort.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFTPPort.Location = New System.Drawing.Point(264, 143)
        Me.txtBoxFTPPort.Name = "txtBoxFTPPort"
        Me.txtBoxFTPPort.Size = New System.Drawing.Size(33, 23)
        Me.txtBoxFTPPort.TabIndex = 5
        Me.txtBoxFTPPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(177, 145)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 15)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "FTP-Port:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(169, 278)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 15)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "FTP passiv:"
        '
        'txtBoxArchiveRootFolder
        '
        Me.txtBoxArchiveRootFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxArchiveRootFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxArchiveRootFolder.Location = New System.Drawing.Point(102, 485)
        Me.txtBoxArchiveRootFolder.Multiline = True
        Me.txtBoxArchiveRootFolder.Name = "txtBoxArchiveRootFolder"
        Me.txtBoxArchiveRootFolder.Size = New System.Drawing.Size(654, 26)
        Me.txtBoxArchiveRootFolder.TabIndex = 23
        '
        'btnSelectArchiveRootFolder
        '
        Me.btnSelectArchiveRootFolder.CausesValidation = False
        Me.btnSelectArchiveRootFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectArchiveRootFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectArchiveRootFolder.Image = CType(resources.GetObject("btnSelectArchiveRootFolder.Image"), System.Drawing.Image)
        Me.btnSelectArchiveRootFolder.Location = New System.Drawing.Point(763, 483)
        Me.btnSelectArchiveRootFolder.Name = "btnSelectArchiveRootFolder"
        Me.btnSelectArchiveRootFolder.Size = New System.Drawing.Size(57, 35)
        Me.btnSelectArchiveRootFolder.TabIndex = 24
        Me.btnSelectArchiveRootFolder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectArchiveRootFolder.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(99, 453)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 15)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Archiv-Basisverzeichnis:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(106, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Priretro-Kunden-Nr.:"
        '
        'txtBoxPriretroCustomerNo
        '
        Me.txtBoxPriretroCustomerNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxPriretroCustomerNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxPriretroCustomerNo.Location = New System.Drawing.Point(263, 63)
        Me.txtBoxPriretroCustomerNo.Name = "txtBoxPriretroCustomerNo"
        Me.txtBoxPriretroCustomerNo.Size = New System.Drawing.Size(107, 23)
        Me.txtBoxPriretroCustomerNo.TabIndex = 1
        Me.txtBoxPriretroCustomerNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(36, 36)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTestFTP})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1256, 43)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonTestFTP
        '
        Me.ToolStripButtonTestFTP.AutoSize = False
        Me.ToolStripButtonTestFTP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTestFTP.Image = CType(resources.GetObject("ToolStripButtonTestFTP.Image"), System.Drawing.Image)
        Me.ToolStripButtonTestFTP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTestFTP.Name = "ToolStripButtonTestFTP"
        Me.ToolStripButtonTestFTP.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButtonTestFTP.Text = "FTP-Verbindung testen"
        '
        'TextBoxProxyPasswort
        '
        Me.TextBoxProxyPasswort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyPasswort.Location = New System.Drawing.Point(263, 404)
        Me.TextBoxProxyPasswort.Name = "TextBoxProxyPasswort"
        Me.TextBoxProxyPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxProxyPasswort.Size = New System.Drawing.Size(182, 23)
        Me.TextBoxProxyPasswort.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(140, 407)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Proxy Kennwort:"
        '
        'TextBoxProxyUserName
        '
        Me.TextBoxProxyUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyUserName.Location = New System.Drawing.Point(263, 370)
        Me.TextBoxProxyUserName.Name = "TextBoxProxyUserName"
        Me.TextBoxProxyUserName.Size = New System.Drawing.Size(182, 23)
        Me.TextBoxProxyUserName.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(115, 372)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Proxy Benutzername:"
        '
        'TextBoxProxyIP
        '
        Me.TextBoxProxyIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyIP.Location = New System.Drawing.Point(263, 304)
        Me.TextBoxProxyIP.Name = "TextBoxProxyIP"
        Me.TextBoxProxyIP.Size = New System.Drawing.Size(234, 23)
        Me.TextBoxProxyIP.TabIndex = 15
        '
        'LabelProxyIP
        '
        Me.LabelProxyIP.AutoSize = True
        Me.LabelProxyIP.Location = New System.Drawing.Point(157, 306)
        Me.LabelProxyIP.Name = "LabelProxyIP"
        Me.LabelProxyIP.Size = New System.Drawing.Size(77, 15)
        Me.LabelProxyIP.TabIndex = 14
        Me.LabelProxyIP.Text = "Proxy-Server:"
        '
        'TextBoxProxyPort
        '
        Me.TextBoxProxyPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyPort.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxProxyPort.Location = New System.Drawing.Point(263, 336)
        Me.TextBoxProxyPort.Name = "TextBoxProxyPort"
        Me.TextBoxProxyPort.Size = New System.Drawing.Size(33, 23)
        Me.TextBoxProxyPort.TabIndex = 17
        Me.TextBoxProxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(167, 340)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Proxy-Port:"
        '
        'frmPrireTroSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1256, 711)
        Me.Controls.Add(Me.TextBoxProxyPort)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxProxyPasswort)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxProxyUserName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxProxyIP)
        Me.Controls.Add(Me.LabelProxyIP)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBoxPriretroCustomerNo)
        Me.Controls.Add(Me.txtBoxArchiveRootFolder)
        Me.Controls.Add(Me.btnSelectArchiveRootFolder)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtBoxFTPRootDirectory)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.chkBoxFTPPassive)
        Me.Controls.Add(Me.txtBoxFTPServer)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtBoxFTPPassword)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtBoxFTPUserName)
        Me.Controls.Add(Me.txtBoxFTPPort)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPrireTroSettings"
        Me.Text = "frmPrireTroSettings"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtBoxFTPRootDirectory As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents chkBoxFTPPassive As CheckBox
    Friend WithEvents txtBoxFTPServer As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtBoxFTPPassword As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents txtBoxFTPUserName As TextBox
    Friend WithEvents txtBoxFTPPort As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtBoxArchiveRootFolder As TextBox
    Friend WithEvents btnSelectArchiveRootFolder As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBoxPriretroCustomerNo As TextBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButtonTestFTP As ToolStripButton
    Friend WithEvents TextBoxProxyPasswort As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxProxyUserName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxProxyIP As TextBox
    Friend WithEvents LabelProxyIP As Label
    Friend WithEvents TextBoxProxyPort As TextBox
    Friend WithEvents Label4 As Label

End Class
