Option Explicit On
Option Infer Off

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneralSettings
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtFTPTimeout = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtProxyPasswort = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtProxyUserName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtProxyPort = New System.Windows.Forms.TextBox()
        Me.LabelProxyPort = New System.Windows.Forms.Label()
        Me.txtProxyIP = New System.Windows.Forms.TextBox()
        Me.LabelProxyIP = New System.Windows.Forms.Label()
        Me.txtIxnoviaWebServicesTimeOut = New System.Windows.Forms.TextBox()
        Me.LabelDekdoWebServicesTimeout = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataBasePath = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtFTPTimeout)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtProxyPasswort)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtProxyUserName)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtProxyPort)
        Me.GroupBox3.Controls.Add(Me.LabelProxyPort)
        Me.GroupBox3.Controls.Add(Me.txtProxyIP)
        Me.GroupBox3.Controls.Add(Me.LabelProxyIP)
        Me.GroupBox3.Controls.Add(Me.txtIxnoviaWebServicesTimeOut)
        Me.GroupBox3.Controls.Add(Me.LabelDekdoWebServicesTimeout)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(623, 264)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Einstellungen für Zugriff auf ixnovia-Zentralrechner"
        '
        'txtFTPTimeout
        '
        Me.txtFTPTimeout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPTimeout.Location = New System.Drawing.Point(276, 67)
        Me.txtFTPTimeout.Name = "txtFTPTimeout"
        Me.txtFTPTimeout.Size = New System.Drawing.Size(73, 23)
        Me.txtFTPTimeout.TabIndex = 3
        Me.txtFTPTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(84, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Auszeit in ms für FTP-Zugriffe:"
        '
        'txtProxyPasswort
        '
        Me.txtProxyPasswort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProxyPasswort.Location = New System.Drawing.Point(276, 218)
        Me.txtProxyPasswort.Name = "txtProxyPasswort"
        Me.txtProxyPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtProxyPasswort.Size = New System.Drawing.Size(181, 23)
        Me.txtProxyPasswort.TabIndex = 11
        Me.txtProxyPasswort.UseSystemPasswordChar = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(158, 221)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 15)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Proxy Kennwort:"
        '
        'txtProxyUserName
        '
        Me.txtProxyUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProxyUserName.Location = New System.Drawing.Point(276, 180)
        Me.txtProxyUserName.Name = "txtProxyUserName"
        Me.txtProxyUserName.Size = New System.Drawing.Size(181, 23)
        Me.txtProxyUserName.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(133, 183)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Proxy Benutzername:"
        '
        'txtProxyPort
        '
        Me.txtProxyPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProxyPort.Location = New System.Drawing.Point(276, 142)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(73, 23)
        Me.txtProxyPort.TabIndex = 7
        Me.txtProxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelProxyPort
        '
        Me.LabelProxyPort.AutoSize = True
        Me.LabelProxyPort.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProxyPort.Location = New System.Drawing.Point(150, 145)
        Me.LabelProxyPort.Name = "LabelProxyPort"
        Me.LabelProxyPort.Size = New System.Drawing.Size(102, 15)
        Me.LabelProxyPort.TabIndex = 6
        Me.LabelProxyPort.Text = "Proxy-Server Port:"
        '
        'txtProxyIP
        '
        Me.txtProxyIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProxyIP.Location = New System.Drawing.Point(276, 104)
        Me.txtProxyIP.Name = "txtProxyIP"
        Me.txtProxyIP.Size = New System.Drawing.Size(129, 23)
        Me.txtProxyIP.TabIndex = 5
        '
        'LabelProxyIP
        '
        Me.LabelProxyIP.AutoSize = True
        Me.LabelProxyIP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProxyIP.Location = New System.Drawing.Point(175, 107)
        Me.LabelProxyIP.Name = "LabelProxyIP"
        Me.LabelProxyIP.Size = New System.Drawing.Size(77, 15)
        Me.LabelProxyIP.TabIndex = 4
        Me.LabelProxyIP.Text = "Proxy-Server:"
        '
        'txtIxnoviaWebServicesTimeOut
        '
        Me.txtIxnoviaWebServicesTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIxnoviaWebServicesTimeOut.Location = New System.Drawing.Point(276, 33)
        Me.txtIxnoviaWebServicesTimeOut.Name = "txtIxnoviaWebServicesTimeOut"
        Me.txtIxnoviaWebServicesTimeOut.Size = New System.Drawing.Size(73, 23)
        Me.txtIxnoviaWebServicesTimeOut.TabIndex = 1
        Me.txtIxnoviaWebServicesTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelDekdoWebServicesTimeout
        '
        Me.LabelDekdoWebServicesTimeout.AutoSize = True
        Me.LabelDekdoWebServicesTimeout.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDekdoWebServicesTimeout.Location = New System.Drawing.Point(30, 36)
        Me.LabelDekdoWebServicesTimeout.Name = "LabelDekdoWebServicesTimeout"
        Me.LabelDekdoWebServicesTimeout.Size = New System.Drawing.Size(221, 15)
        Me.LabelDekdoWebServicesTimeout.TabIndex = 0
        Me.LabelDekdoWebServicesTimeout.Text = "Auszeit in ms für ixnovia-Internetdienste:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CausesValidation = False
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(474, 432)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(184, 31)
        Me.TableLayoutPanel1.TabIndex = 35
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(3, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(85, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.CausesValidation = False
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Location = New System.Drawing.Point(95, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(85, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "Datenverzeichnis:"
        '
        'DataBasePath
        '
        Me.DataBasePath.Location = New System.Drawing.Point(127, 30)
        Me.DataBasePath.Name = "DataBasePath"
        Me.DataBasePath.Size = New System.Drawing.Size(508, 15)
        Me.DataBasePath.TabIndex = 132
        '
        'frmGeneralSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(670, 475)
        Me.Controls.Add(Me.DataBasePath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmGeneralSettings"
        Me.ShowIcon = False
        Me.Text = "Mandantenübergreifende Einstellungen"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProxyPasswort As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtProxyUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents LabelProxyPort As System.Windows.Forms.Label
    Friend WithEvents txtProxyIP As System.Windows.Forms.TextBox
    Friend WithEvents LabelProxyIP As System.Windows.Forms.Label
    Friend WithEvents txtIxnoviaWebServicesTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents LabelDekdoWebServicesTimeout As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataBasePath As System.Windows.Forms.Label
    Friend WithEvents txtFTPTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
