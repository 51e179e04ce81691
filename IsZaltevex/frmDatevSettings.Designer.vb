<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatevSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatevSettings))
        Me.LabelMandateID = New System.Windows.Forms.Label()
        Me.ComboBoxVoucherNoCompareDirection = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSelectExportFolder = New System.Windows.Forms.Button()
        Me.txtBoxExportFolder = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSelectWorkFolder = New System.Windows.Forms.Button()
        Me.txtBoxWorkFolder = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBoxFiscalYear = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBoxFiscalYearBeginDayAndMonth = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBoxDatevOPFormatVersion = New System.Windows.Forms.TextBox()
        Me.txtBoxDatevBeraterNo = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBoxDatevOPDataCategoryID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtBoxMandateNo = New System.Windows.Forms.TextBox()
        Me.chkBoxAutoExportToDatev = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSelectDatevDataPath = New System.Windows.Forms.Button()
        Me.txtBoxMandateName = New System.Windows.Forms.TextBox()
        Me.txtBoxDatevDataFolder = New System.Windows.Forms.TextBox()
        Me.txtBoxDatevProgFolder = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSelectDatevProgFolder = New System.Windows.Forms.Button()
        Me.txtBoxImpersonalAccountsLength = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBoxDatevMaxVoucherNo1Len = New System.Windows.Forms.ComboBox()
        Me.LabelMaxVoucherNo1Len = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelMandateID
        '
        Me.LabelMandateID.AutoSize = True
        Me.LabelMandateID.Location = New System.Drawing.Point(353, 101)
        Me.LabelMandateID.Name = "LabelMandateID"
        Me.LabelMandateID.Size = New System.Drawing.Size(0, 15)
        Me.LabelMandateID.TabIndex = 6
        '
        'ComboBoxVoucherNoCompareDirection
        '
        Me.ComboBoxVoucherNoCompareDirection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxVoucherNoCompareDirection.FormattingEnabled = True
        Me.ComboBoxVoucherNoCompareDirection.Location = New System.Drawing.Point(262, 332)
        Me.ComboBoxVoucherNoCompareDirection.Name = "ComboBoxVoucherNoCompareDirection"
        Me.ComboBoxVoucherNoCompareDirection.Size = New System.Drawing.Size(101, 23)
        Me.ComboBoxVoucherNoCompareDirection.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(121, 335)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 15)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Vergleich von Beleg 1:"
        '
        'btnSelectExportFolder
        '
        Me.btnSelectExportFolder.CausesValidation = False
        Me.btnSelectExportFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectExportFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectExportFolder.Image = CType(resources.GetObject("btnSelectExportFolder.Image"), System.Drawing.Image)
        Me.btnSelectExportFolder.Location = New System.Drawing.Point(601, 616)
        Me.btnSelectExportFolder.Name = "btnSelectExportFolder"
        Me.btnSelectExportFolder.Size = New System.Drawing.Size(49, 30)
        Me.btnSelectExportFolder.TabIndex = 34
        Me.btnSelectExportFolder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectExportFolder.UseVisualStyleBackColor = True
        '
        'txtBoxExportFolder
        '
        Me.txtBoxExportFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxExportFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxExportFolder.Location = New System.Drawing.Point(33, 621)
        Me.txtBoxExportFolder.Multiline = True
        Me.txtBoxExportFolder.Name = "txtBoxExportFolder"
        Me.txtBoxExportFolder.Size = New System.Drawing.Size(561, 23)
        Me.txtBoxExportFolder.TabIndex = 33
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(30, 604)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 15)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Exportverzeichnis:"
        '
        'btnSelectWorkFolder
        '
        Me.btnSelectWorkFolder.CausesValidation = False
        Me.btnSelectWorkFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectWorkFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectWorkFolder.Image = CType(resources.GetObject("btnSelectWorkFolder.Image"), System.Drawing.Image)
        Me.btnSelectWorkFolder.Location = New System.Drawing.Point(601, 554)
        Me.btnSelectWorkFolder.Name = "btnSelectWorkFolder"
        Me.btnSelectWorkFolder.Size = New System.Drawing.Size(49, 30)
        Me.btnSelectWorkFolder.TabIndex = 31
        Me.btnSelectWorkFolder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectWorkFolder.UseVisualStyleBackColor = True
        '
        'txtBoxWorkFolder
        '
        Me.txtBoxWorkFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxWorkFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxWorkFolder.Location = New System.Drawing.Point(34, 558)
        Me.txtBoxWorkFolder.Multiline = True
        Me.txtBoxWorkFolder.Name = "txtBoxWorkFolder"
        Me.txtBoxWorkFolder.Size = New System.Drawing.Size(561, 23)
        Me.txtBoxWorkFolder.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 540)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 15)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Arbeitsverzeichnis:"
        '
        'txtBoxFiscalYear
        '
        Me.txtBoxFiscalYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFiscalYear.Location = New System.Drawing.Point(260, 132)
        Me.txtBoxFiscalYear.Name = "txtBoxFiscalYear"
        Me.txtBoxFiscalYear.Size = New System.Drawing.Size(38, 23)
        Me.txtBoxFiscalYear.TabIndex = 8
        Me.txtBoxFiscalYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(105, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "aktuelles Wirtschaftsjahr:"
        '
        'txtBoxFiscalYearBeginDayAndMonth
        '
        Me.txtBoxFiscalYearBeginDayAndMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxFiscalYearBeginDayAndMonth.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFiscalYearBeginDayAndMonth.Location = New System.Drawing.Point(261, 167)
        Me.txtBoxFiscalYearBeginDayAndMonth.Name = "txtBoxFiscalYearBeginDayAndMonth"
        Me.txtBoxFiscalYearBeginDayAndMonth.Size = New System.Drawing.Size(38, 23)
        Me.txtBoxFiscalYearBeginDayAndMonth.TabIndex = 10
        Me.txtBoxFiscalYearBeginDayAndMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Beginn des Wirtschaftsjahres TT.MM:"
        '
        'txtBoxDatevOPFormatVersion
        '
        Me.txtBoxDatevOPFormatVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxDatevOPFormatVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxDatevOPFormatVersion.Location = New System.Drawing.Point(262, 237)
        Me.txtBoxDatevOPFormatVersion.Name = "txtBoxDatevOPFormatVersion"
        Me.txtBoxDatevOPFormatVersion.Size = New System.Drawing.Size(36, 23)
        Me.txtBoxDatevOPFormatVersion.TabIndex = 14
        Me.txtBoxDatevOPFormatVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBoxDatevBeraterNo
        '
        Me.txtBoxDatevBeraterNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxDatevBeraterNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxDatevBeraterNo.Location = New System.Drawing.Point(260, 27)
        Me.txtBoxDatevBeraterNo.Name = "txtBoxDatevBeraterNo"
        Me.txtBoxDatevBeraterNo.Size = New System.Drawing.Size(75, 23)
        Me.txtBoxDatevBeraterNo.TabIndex = 1
        Me.txtBoxDatevBeraterNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(105, 239)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(138, 15)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Datev OP Formatversion:"
        '
        'txtBoxDatevOPDataCategoryID
        '
        Me.txtBoxDatevOPDataCategoryID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxDatevOPDataCategoryID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxDatevOPDataCategoryID.Location = New System.Drawing.Point(262, 202)
        Me.txtBoxDatevOPDataCategoryID.Name = "txtBoxDatevOPDataCategoryID"
        Me.txtBoxDatevOPDataCategoryID.Size = New System.Drawing.Size(36, 23)
        Me.txtBoxDatevOPDataCategoryID.TabIndex = 12
        Me.txtBoxDatevOPDataCategoryID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(140, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datev-Berater-Nr.:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(85, 204)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(158, 15)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Datev OP Datenkategorie-ID:"
        '
        'txtBoxMandateNo
        '
        Me.txtBoxMandateNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxMandateNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxMandateNo.Location = New System.Drawing.Point(260, 97)
        Me.txtBoxMandateNo.Name = "txtBoxMandateNo"
        Me.txtBoxMandateNo.Size = New System.Drawing.Size(75, 23)
        Me.txtBoxMandateNo.TabIndex = 5
        Me.txtBoxMandateNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBoxAutoExportToDatev
        '
        Me.chkBoxAutoExportToDatev.AutoSize = True
        Me.chkBoxAutoExportToDatev.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBoxAutoExportToDatev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBoxAutoExportToDatev.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBoxAutoExportToDatev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkBoxAutoExportToDatev.Location = New System.Drawing.Point(262, 303)
        Me.chkBoxAutoExportToDatev.Name = "chkBoxAutoExportToDatev"
        Me.chkBoxAutoExportToDatev.Size = New System.Drawing.Size(12, 11)
        Me.chkBoxAutoExportToDatev.TabIndex = 18
        Me.chkBoxAutoExportToDatev.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(154, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Mandanten-Nr:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(28, 301)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(215, 15)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Buchung.  autom. an Datev übertragen:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(140, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Mandanten-Name:"
        '
        'btnSelectDatevDataPath
        '
        Me.btnSelectDatevDataPath.CausesValidation = False
        Me.btnSelectDatevDataPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectDatevDataPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectDatevDataPath.Image = CType(resources.GetObject("btnSelectDatevDataPath.Image"), System.Drawing.Image)
        Me.btnSelectDatevDataPath.Location = New System.Drawing.Point(601, 492)
        Me.btnSelectDatevDataPath.Name = "btnSelectDatevDataPath"
        Me.btnSelectDatevDataPath.Size = New System.Drawing.Size(49, 30)
        Me.btnSelectDatevDataPath.TabIndex = 28
        Me.btnSelectDatevDataPath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectDatevDataPath.UseVisualStyleBackColor = True
        '
        'txtBoxMandateName
        '
        Me.txtBoxMandateName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxMandateName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxMandateName.Location = New System.Drawing.Point(260, 62)
        Me.txtBoxMandateName.Name = "txtBoxMandateName"
        Me.txtBoxMandateName.Size = New System.Drawing.Size(304, 23)
        Me.txtBoxMandateName.TabIndex = 3
        '
        'txtBoxDatevDataFolder
        '
        Me.txtBoxDatevDataFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxDatevDataFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxDatevDataFolder.Location = New System.Drawing.Point(33, 495)
        Me.txtBoxDatevDataFolder.Name = "txtBoxDatevDataFolder"
        Me.txtBoxDatevDataFolder.Size = New System.Drawing.Size(561, 23)
        Me.txtBoxDatevDataFolder.TabIndex = 27
        '
        'txtBoxDatevProgFolder
        '
        Me.txtBoxDatevProgFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxDatevProgFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxDatevProgFolder.Location = New System.Drawing.Point(33, 432)
        Me.txtBoxDatevProgFolder.Name = "txtBoxDatevProgFolder"
        Me.txtBoxDatevProgFolder.Size = New System.Drawing.Size(561, 23)
        Me.txtBoxDatevProgFolder.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(33, 477)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(179, 15)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Abweichender Datev-Datenpfad:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 413)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 15)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Datev-Programmverzeichnis:"
        '
        'btnSelectDatevProgFolder
        '
        Me.btnSelectDatevProgFolder.CausesValidation = False
        Me.btnSelectDatevProgFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectDatevProgFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectDatevProgFolder.Image = CType(resources.GetObject("btnSelectDatevProgFolder.Image"), System.Drawing.Image)
        Me.btnSelectDatevProgFolder.Location = New System.Drawing.Point(601, 428)
        Me.btnSelectDatevProgFolder.Name = "btnSelectDatevProgFolder"
        Me.btnSelectDatevProgFolder.Size = New System.Drawing.Size(49, 30)
        Me.btnSelectDatevProgFolder.TabIndex = 25
        Me.btnSelectDatevProgFolder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectDatevProgFolder.UseVisualStyleBackColor = True
        '
        'txtBoxImpersonalAccountsLength
        '
        Me.txtBoxImpersonalAccountsLength.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxImpersonalAccountsLength.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxImpersonalAccountsLength.Location = New System.Drawing.Point(262, 270)
        Me.txtBoxImpersonalAccountsLength.Name = "txtBoxImpersonalAccountsLength"
        Me.txtBoxImpersonalAccountsLength.Size = New System.Drawing.Size(36, 23)
        Me.txtBoxImpersonalAccountsLength.TabIndex = 16
        Me.txtBoxImpersonalAccountsLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(116, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 15)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Länge der Sachkonten:"
        '
        'ComboBoxDatevMaxVoucherNo1Len
        '
        Me.ComboBoxDatevMaxVoucherNo1Len.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDatevMaxVoucherNo1Len.FormattingEnabled = True
        Me.ComboBoxDatevMaxVoucherNo1Len.Location = New System.Drawing.Point(261, 366)
        Me.ComboBoxDatevMaxVoucherNo1Len.Name = "ComboBoxDatevMaxVoucherNo1Len"
        Me.ComboBoxDatevMaxVoucherNo1Len.Size = New System.Drawing.Size(62, 23)
        Me.ComboBoxDatevMaxVoucherNo1Len.TabIndex = 22
        '
        'LabelMaxVoucherNo1Len
        '
        Me.LabelMaxVoucherNo1Len.AutoSize = True
        Me.LabelMaxVoucherNo1Len.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaxVoucherNo1Len.Location = New System.Drawing.Point(132, 369)
        Me.LabelMaxVoucherNo1Len.Name = "LabelMaxVoucherNo1Len"
        Me.LabelMaxVoucherNo1Len.Size = New System.Drawing.Size(111, 15)
        Me.LabelMaxVoucherNo1Len.TabIndex = 21
        Me.LabelMaxVoucherNo1Len.Text = "Max. Länge Beleg 1:"
        '
        'frmDatevSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1385, 804)
        Me.Controls.Add(Me.ComboBoxDatevMaxVoucherNo1Len)
        Me.Controls.Add(Me.LabelMaxVoucherNo1Len)
        Me.Controls.Add(Me.txtBoxImpersonalAccountsLength)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LabelMandateID)
        Me.Controls.Add(Me.ComboBoxVoucherNoCompareDirection)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnSelectExportFolder)
        Me.Controls.Add(Me.txtBoxExportFolder)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnSelectWorkFolder)
        Me.Controls.Add(Me.txtBoxWorkFolder)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBoxFiscalYear)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtBoxFiscalYearBeginDayAndMonth)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBoxDatevOPFormatVersion)
        Me.Controls.Add(Me.txtBoxDatevBeraterNo)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtBoxDatevOPDataCategoryID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtBoxMandateNo)
        Me.Controls.Add(Me.chkBoxAutoExportToDatev)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnSelectDatevDataPath)
        Me.Controls.Add(Me.txtBoxMandateName)
        Me.Controls.Add(Me.txtBoxDatevDataFolder)
        Me.Controls.Add(Me.txtBoxDatevProgFolder)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnSelectDatevProgFolder)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDatevSettings"
        Me.Text = "frmDatevSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelMandateID As Label
    Friend WithEvents ComboBoxVoucherNoCompareDirection As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnSelectExportFolder As Button
    Friend WithEvents txtBoxExportFolder As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btnSelectWorkFolder As Button
    Friend WithEvents txtBoxWorkFolder As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBoxFiscalYear As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtBoxFiscalYearBeginDayAndMonth As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBoxDatevOPFormatVersion As TextBox
    Friend WithEvents txtBoxDatevBeraterNo As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txtBoxDatevOPDataCategoryID As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txtBoxMandateNo As TextBox
    Friend WithEvents chkBoxAutoExportToDatev As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents btnSelectDatevDataPath As Button
    Friend WithEvents txtBoxMandateName As TextBox
    Friend WithEvents txtBoxDatevDataFolder As TextBox
    Friend WithEvents txtBoxDatevProgFolder As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents btnSelectDatevProgFolder As Button
    Friend WithEvents txtBoxImpersonalAccountsLength As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents ComboBoxDatevMaxVoucherNo1Len As ComboBox
    Friend WithEvents LabelMaxVoucherNo1Len As Label
End Class
