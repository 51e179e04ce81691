<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountSettings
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
        Me.txtBoxUnmappablesAccount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBoxClearanceAccount = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtBoxScontoAccountNoVAT = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBoxScontoAccountRedVAT7 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtBoxScontoAccountFullVAT19 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBoxCreditorNoCircleEnd = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBoxCreditorsNoCircleStart = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBoxScontoFullVATBookingKey19 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoRedVATBookingKey7 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoNoVATBookingKey = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBoxScontoCostCenterFullVAT19 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoCostCenterRedVAT7 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoCostCenterNoVAT = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBoxScontoAccountFullVAT16 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBoxScontoAccountRedVAT5 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoFullVATBookingKey16 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoRedVATBookingKey5 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoCostCenterFullVAT16 = New System.Windows.Forms.TextBox()
        Me.txtBoxScontoCostCenterRedVAT5 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtBoxUnmappablesAccount
        '
        Me.txtBoxUnmappablesAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxUnmappablesAccount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxUnmappablesAccount.Location = New System.Drawing.Point(279, 431)
        Me.txtBoxUnmappablesAccount.Name = "txtBoxUnmappablesAccount"
        Me.txtBoxUnmappablesAccount.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxUnmappablesAccount.TabIndex = 30
        Me.txtBoxUnmappablesAccount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(68, 433)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 15)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Kto. für  nicht zuordenbare. Zhlg.:"
        '
        'txtBoxClearanceAccount
        '
        Me.txtBoxClearanceAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxClearanceAccount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxClearanceAccount.Location = New System.Drawing.Point(279, 390)
        Me.txtBoxClearanceAccount.Name = "txtBoxClearanceAccount"
        Me.txtBoxClearanceAccount.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxClearanceAccount.TabIndex = 28
        Me.txtBoxClearanceAccount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(139, 392)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 15)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Verrechnungskonto:"
        '
        'txtBoxScontoAccountNoVAT
        '
        Me.txtBoxScontoAccountNoVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoAccountNoVAT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoAccountNoVAT.Location = New System.Drawing.Point(337, 330)
        Me.txtBoxScontoAccountNoVAT.Name = "txtBoxScontoAccountNoVAT"
        Me.txtBoxScontoAccountNoVAT.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxScontoAccountNoVAT.TabIndex = 25
        Me.txtBoxScontoAccountNoVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(115, 338)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Skonto-Kto.  keine Steuer:"
        '
        'txtBoxScontoAccountRedVAT7
        '
        Me.txtBoxScontoAccountRedVAT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoAccountRedVAT7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoAccountRedVAT7.Location = New System.Drawing.Point(337, 180)
        Me.txtBoxScontoAccountRedVAT7.Name = "txtBoxScontoAccountRedVAT7"
        Me.txtBoxScontoAccountRedVAT7.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxScontoAccountRedVAT7.TabIndex = 13
        Me.txtBoxScontoAccountRedVAT7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(145, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 15)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Skonto-Kto. 7% USt.:"
        '
        'txtBoxScontoAccountFullVAT19
        '
        Me.txtBoxScontoAccountFullVAT19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoAccountFullVAT19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoAccountFullVAT19.Location = New System.Drawing.Point(337, 141)
        Me.txtBoxScontoAccountFullVAT19.Name = "txtBoxScontoAccountFullVAT19"
        Me.txtBoxScontoAccountFullVAT19.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxScontoAccountFullVAT19.TabIndex = 9
        Me.txtBoxScontoAccountFullVAT19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(139, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 15)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Skonto-Kto. 19% USt.:"
        '
        'txtBoxCreditorNoCircleEnd
        '
        Me.txtBoxCreditorNoCircleEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxCreditorNoCircleEnd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxCreditorNoCircleEnd.Location = New System.Drawing.Point(279, 60)
        Me.txtBoxCreditorNoCircleEnd.Name = "txtBoxCreditorNoCircleEnd"
        Me.txtBoxCreditorNoCircleEnd.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxCreditorNoCircleEnd.TabIndex = 3
        Me.txtBoxCreditorNoCircleEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(131, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Kreditoren-Kto-Nr. bis:"
        '
        'txtBoxCreditorsNoCircleStart
        '
        Me.txtBoxCreditorsNoCircleStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxCreditorsNoCircleStart.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxCreditorsNoCircleStart.Location = New System.Drawing.Point(279, 20)
        Me.txtBoxCreditorsNoCircleStart.Name = "txtBoxCreditorsNoCircleStart"
        Me.txtBoxCreditorsNoCircleStart.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxCreditorsNoCircleStart.TabIndex = 1
        Me.txtBoxCreditorsNoCircleStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(126, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(132, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Kreditoren-Kto-Nr. von:"
        '
        'txtBoxScontoFullVATBookingKey19
        '
        Me.txtBoxScontoFullVATBookingKey19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoFullVATBookingKey19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoFullVATBookingKey19.Location = New System.Drawing.Point(279, 141)
        Me.txtBoxScontoFullVATBookingKey19.Name = "txtBoxScontoFullVATBookingKey19"
        Me.txtBoxScontoFullVATBookingKey19.Size = New System.Drawing.Size(45, 23)
        Me.txtBoxScontoFullVATBookingKey19.TabIndex = 8
        Me.txtBoxScontoFullVATBookingKey19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBoxScontoRedVATBookingKey7
        '
        Me.txtBoxScontoRedVATBookingKey7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoRedVATBookingKey7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoRedVATBookingKey7.Location = New System.Drawing.Point(279, 182)
        Me.txtBoxScontoRedVATBookingKey7.Name = "txtBoxScontoRedVATBookingKey7"
        Me.txtBoxScontoRedVATBookingKey7.Size = New System.Drawing.Size(45, 23)
        Me.txtBoxScontoRedVATBookingKey7.TabIndex = 12
        Me.txtBoxScontoRedVATBookingKey7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBoxScontoNoVATBookingKey
        '
        Me.txtBoxScontoNoVATBookingKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoNoVATBookingKey.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoNoVATBookingKey.Location = New System.Drawing.Point(279, 332)
        Me.txtBoxScontoNoVATBookingKey.Name = "txtBoxScontoNoVATBookingKey"
        Me.txtBoxScontoNoVATBookingKey.Size = New System.Drawing.Size(45, 23)
        Me.txtBoxScontoNoVATBookingKey.TabIndex = 24
        Me.txtBoxScontoNoVATBookingKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(289, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "BU:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(339, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Konto:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(435, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Kost 1:"
        '
        'txtBoxScontoCostCenterFullVAT19
        '
        Me.txtBoxScontoCostCenterFullVAT19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoCostCenterFullVAT19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoCostCenterFullVAT19.Location = New System.Drawing.Point(438, 141)
        Me.txtBoxScontoCostCenterFullVAT19.Name = "txtBoxScontoCostCenterFullVAT19"
        Me.txtBoxScontoCostCenterFullVAT19.Size = New System.Drawing.Size(98, 23)
        Me.txtBoxScontoCostCenterFullVAT19.TabIndex = 10
        '
        'txtBoxScontoCostCenterRedVAT7
        '
        Me.txtBoxScontoCostCenterRedVAT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoCostCenterRedVAT7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoCostCenterRedVAT7.Location = New System.Drawing.Point(438, 182)
        Me.txtBoxScontoCostCenterRedVAT7.Name = "txtBoxScontoCostCenterRedVAT7"
        Me.txtBoxScontoCostCenterRedVAT7.Size = New System.Drawing.Size(98, 23)
        Me.txtBoxScontoCostCenterRedVAT7.TabIndex = 14
        '
        'txtBoxScontoCostCenterNoVAT
        '
        Me.txtBoxScontoCostCenterNoVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoCostCenterNoVAT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoCostCenterNoVAT.Location = New System.Drawing.Point(438, 330)
        Me.txtBoxScontoCostCenterNoVAT.Name = "txtBoxScontoCostCenterNoVAT"
        Me.txtBoxScontoCostCenterNoVAT.Size = New System.Drawing.Size(98, 23)
        Me.txtBoxScontoCostCenterNoVAT.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(139, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Skonto-Kto. 16% USt.:"
        '
        'txtBoxScontoAccountFullVAT16
        '
        Me.txtBoxScontoAccountFullVAT16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoAccountFullVAT16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoAccountFullVAT16.Location = New System.Drawing.Point(337, 230)
        Me.txtBoxScontoAccountFullVAT16.Name = "txtBoxScontoAccountFullVAT16"
        Me.txtBoxScontoAccountFullVAT16.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxScontoAccountFullVAT16.TabIndex = 17
        Me.txtBoxScontoAccountFullVAT16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(145, 277)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 15)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Skonto-Kto. 5% USt.:"
        '
        'txtBoxScontoAccountRedVAT5
        '
        Me.txtBoxScontoAccountRedVAT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoAccountRedVAT5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoAccountRedVAT5.Location = New System.Drawing.Point(337, 269)
        Me.txtBoxScontoAccountRedVAT5.Name = "txtBoxScontoAccountRedVAT5"
        Me.txtBoxScontoAccountRedVAT5.Size = New System.Drawing.Size(84, 23)
        Me.txtBoxScontoAccountRedVAT5.TabIndex = 21
        Me.txtBoxScontoAccountRedVAT5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBoxScontoFullVATBookingKey16
        '
        Me.txtBoxScontoFullVATBookingKey16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoFullVATBookingKey16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoFullVATBookingKey16.Location = New System.Drawing.Point(279, 230)
        Me.txtBoxScontoFullVATBookingKey16.Name = "txtBoxScontoFullVATBookingKey16"
        Me.txtBoxScontoFullVATBookingKey16.Size = New System.Drawing.Size(45, 23)
        Me.txtBoxScontoFullVATBookingKey16.TabIndex = 16
        Me.txtBoxScontoFullVATBookingKey16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBoxScontoRedVATBookingKey5
        '
        Me.txtBoxScontoRedVATBookingKey5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoRedVATBookingKey5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoRedVATBookingKey5.Location = New System.Drawing.Point(279, 271)
        Me.txtBoxScontoRedVATBookingKey5.Name = "txtBoxScontoRedVATBookingKey5"
        Me.txtBoxScontoRedVATBookingKey5.Size = New System.Drawing.Size(45, 23)
        Me.txtBoxScontoRedVATBookingKey5.TabIndex = 20
        Me.txtBoxScontoRedVATBookingKey5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBoxScontoCostCenterFullVAT16
        '
        Me.txtBoxScontoCostCenterFullVAT16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoCostCenterFullVAT16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoCostCenterFullVAT16.Location = New System.Drawing.Point(438, 230)
        Me.txtBoxScontoCostCenterFullVAT16.Name = "txtBoxScontoCostCenterFullVAT16"
        Me.txtBoxScontoCostCenterFullVAT16.Size = New System.Drawing.Size(98, 23)
        Me.txtBoxScontoCostCenterFullVAT16.TabIndex = 18
        '
        'txtBoxScontoCostCenterRedVAT5
        '
        Me.txtBoxScontoCostCenterRedVAT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxScontoCostCenterRedVAT5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxScontoCostCenterRedVAT5.Location = New System.Drawing.Point(438, 271)
        Me.txtBoxScontoCostCenterRedVAT5.Name = "txtBoxScontoCostCenterRedVAT5"
        Me.txtBoxScontoCostCenterRedVAT5.Size = New System.Drawing.Size(98, 23)
        Me.txtBoxScontoCostCenterRedVAT5.TabIndex = 22
        '
        'frmAccountSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 528)
        Me.Controls.Add(Me.txtBoxScontoCostCenterRedVAT5)
        Me.Controls.Add(Me.txtBoxScontoCostCenterFullVAT16)
        Me.Controls.Add(Me.txtBoxScontoRedVATBookingKey5)
        Me.Controls.Add(Me.txtBoxScontoFullVATBookingKey16)
        Me.Controls.Add(Me.txtBoxScontoAccountRedVAT5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtBoxScontoAccountFullVAT16)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtBoxScontoCostCenterNoVAT)
        Me.Controls.Add(Me.txtBoxScontoCostCenterRedVAT7)
        Me.Controls.Add(Me.txtBoxScontoCostCenterFullVAT19)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBoxScontoNoVATBookingKey)
        Me.Controls.Add(Me.txtBoxScontoRedVATBookingKey7)
        Me.Controls.Add(Me.txtBoxScontoFullVATBookingKey19)
        Me.Controls.Add(Me.txtBoxUnmappablesAccount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBoxClearanceAccount)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtBoxScontoAccountNoVAT)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtBoxScontoAccountRedVAT7)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtBoxScontoAccountFullVAT19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtBoxCreditorNoCircleEnd)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtBoxCreditorsNoCircleStart)
        Me.Controls.Add(Me.Label10)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAccountSettings"
        Me.Text = "frmAccountSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBoxUnmappablesAccount As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtBoxClearanceAccount As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtBoxScontoAccountNoVAT As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtBoxScontoAccountRedVAT7 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtBoxScontoAccountFullVAT19 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtBoxCreditorNoCircleEnd As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtBoxCreditorsNoCircleStart As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtBoxScontoFullVATBookingKey19 As TextBox
    Friend WithEvents txtBoxScontoRedVATBookingKey7 As TextBox
    Friend WithEvents txtBoxScontoNoVATBookingKey As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBoxScontoCostCenterFullVAT19 As TextBox
    Friend WithEvents txtBoxScontoCostCenterRedVAT7 As TextBox
    Friend WithEvents txtBoxScontoCostCenterNoVAT As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtBoxScontoAccountFullVAT16 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtBoxScontoAccountRedVAT5 As TextBox
    Friend WithEvents txtBoxScontoFullVATBookingKey16 As TextBox
    Friend WithEvents txtBoxScontoRedVATBookingKey5 As TextBox
    Friend WithEvents txtBoxScontoCostCenterFullVAT16 As TextBox
    Friend WithEvents txtBoxScontoCostCenterRedVAT5 As TextBox
End Class
