<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNicePaymentSetup
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNicePaymentSetup))
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.cmbConnectType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIp4 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIp3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIp2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtBuga3 = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBuga2 = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBuga1 = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBarcode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBaurate = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtPOSSerial = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSignGubun = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTID = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPort = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIp1 = New DevExpress.XtraEditors.TextEdit()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSerialPort = New DevExpress.XtraEditors.TextEdit()
        Me.cmbSaup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlRight = New DevExpress.XtraEditors.PanelControl()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.chkPrintY = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPrintN = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.cmbConnectType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIp4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIp3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuga3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuga2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuga1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaurate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPOSSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignGubun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIp1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSerialPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSaup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlMain.Controls.Add(Me.chkPrintN)
        Me.pnlMain.Controls.Add(Me.chkPrintY)
        Me.pnlMain.Controls.Add(Me.PictureBox13)
        Me.pnlMain.Controls.Add(Me.LabelControl17)
        Me.pnlMain.Controls.Add(Me.cmbConnectType)
        Me.pnlMain.Controls.Add(Me.PictureBox12)
        Me.pnlMain.Controls.Add(Me.LabelControl16)
        Me.pnlMain.Controls.Add(Me.LabelControl15)
        Me.pnlMain.Controls.Add(Me.txtIp4)
        Me.pnlMain.Controls.Add(Me.LabelControl14)
        Me.pnlMain.Controls.Add(Me.txtIp3)
        Me.pnlMain.Controls.Add(Me.LabelControl13)
        Me.pnlMain.Controls.Add(Me.txtIp2)
        Me.pnlMain.Controls.Add(Me.txtBuga3)
        Me.pnlMain.Controls.Add(Me.PictureBox11)
        Me.pnlMain.Controls.Add(Me.LabelControl12)
        Me.pnlMain.Controls.Add(Me.txtBuga2)
        Me.pnlMain.Controls.Add(Me.PictureBox10)
        Me.pnlMain.Controls.Add(Me.LabelControl11)
        Me.pnlMain.Controls.Add(Me.txtBuga1)
        Me.pnlMain.Controls.Add(Me.PictureBox9)
        Me.pnlMain.Controls.Add(Me.LabelControl10)
        Me.pnlMain.Controls.Add(Me.cmbBarcode)
        Me.pnlMain.Controls.Add(Me.PictureBox6)
        Me.pnlMain.Controls.Add(Me.LabelControl7)
        Me.pnlMain.Controls.Add(Me.cmbBaurate)
        Me.pnlMain.Controls.Add(Me.txtPOSSerial)
        Me.pnlMain.Controls.Add(Me.PictureBox5)
        Me.pnlMain.Controls.Add(Me.LabelControl6)
        Me.pnlMain.Controls.Add(Me.txtSignGubun)
        Me.pnlMain.Controls.Add(Me.PictureBox7)
        Me.pnlMain.Controls.Add(Me.LabelControl8)
        Me.pnlMain.Controls.Add(Me.txtTID)
        Me.pnlMain.Controls.Add(Me.PictureBox8)
        Me.pnlMain.Controls.Add(Me.LabelControl9)
        Me.pnlMain.Controls.Add(Me.txtPort)
        Me.pnlMain.Controls.Add(Me.PictureBox3)
        Me.pnlMain.Controls.Add(Me.LabelControl4)
        Me.pnlMain.Controls.Add(Me.txtIp1)
        Me.pnlMain.Controls.Add(Me.PictureBox4)
        Me.pnlMain.Controls.Add(Me.LabelControl5)
        Me.pnlMain.Controls.Add(Me.PictureBox2)
        Me.pnlMain.Controls.Add(Me.LabelControl3)
        Me.pnlMain.Controls.Add(Me.txtSerialPort)
        Me.pnlMain.Controls.Add(Me.cmbSaup)
        Me.pnlMain.Controls.Add(Me.PictureBox1)
        Me.pnlMain.Controls.Add(Me.LabelControl2)
        Me.pnlMain.Controls.Add(Me.PictureBox24)
        Me.pnlMain.Controls.Add(Me.LabelControl1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(423, 431)
        Me.pnlMain.TabIndex = 0
        '
        'cmbConnectType
        '
        Me.cmbConnectType.Location = New System.Drawing.Point(133, 196)
        Me.cmbConnectType.Name = "cmbConnectType"
        Me.cmbConnectType.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbConnectType.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbConnectType.Properties.Appearance.Options.UseBackColor = True
        Me.cmbConnectType.Properties.Appearance.Options.UseFont = True
        Me.cmbConnectType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConnectType.Size = New System.Drawing.Size(102, 22)
        Me.cmbConnectType.TabIndex = 19
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(17, 199)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox12.TabIndex = 132
        Me.PictureBox12.TabStop = False
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(35, 197)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(79, 15)
        Me.LabelControl16.TabIndex = 131
        Me.LabelControl16.Text = "통신연결타입 :"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("맑은 고딕", 13.0!)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(247, 60)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(4, 23)
        Me.LabelControl15.TabIndex = 130
        Me.LabelControl15.Text = "."
        '
        'txtIp4
        '
        Me.txtIp4.Location = New System.Drawing.Point(255, 59)
        Me.txtIp4.Name = "txtIp4"
        Me.txtIp4.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIp4.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtIp4.Properties.Appearance.Options.UseBackColor = True
        Me.txtIp4.Properties.Appearance.Options.UseFont = True
        Me.txtIp4.Properties.MaxLength = 3
        Me.txtIp4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIp4.Size = New System.Drawing.Size(30, 22)
        Me.txtIp4.TabIndex = 14
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("맑은 고딕", 13.0!)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(206, 60)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(4, 23)
        Me.LabelControl14.TabIndex = 128
        Me.LabelControl14.Text = "."
        '
        'txtIp3
        '
        Me.txtIp3.Location = New System.Drawing.Point(214, 59)
        Me.txtIp3.Name = "txtIp3"
        Me.txtIp3.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIp3.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtIp3.Properties.Appearance.Options.UseBackColor = True
        Me.txtIp3.Properties.Appearance.Options.UseFont = True
        Me.txtIp3.Properties.MaxLength = 3
        Me.txtIp3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIp3.Size = New System.Drawing.Size(30, 22)
        Me.txtIp3.TabIndex = 13
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("맑은 고딕", 13.0!)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(165, 60)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(4, 23)
        Me.LabelControl13.TabIndex = 126
        Me.LabelControl13.Text = "."
        '
        'txtIp2
        '
        Me.txtIp2.Location = New System.Drawing.Point(173, 59)
        Me.txtIp2.Name = "txtIp2"
        Me.txtIp2.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIp2.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtIp2.Properties.Appearance.Options.UseBackColor = True
        Me.txtIp2.Properties.Appearance.Options.UseFont = True
        Me.txtIp2.Properties.MaxLength = 3
        Me.txtIp2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIp2.Size = New System.Drawing.Size(30, 22)
        Me.txtIp2.TabIndex = 12
        '
        'txtBuga3
        '
        Me.txtBuga3.Location = New System.Drawing.Point(133, 358)
        Me.txtBuga3.Name = "txtBuga3"
        Me.txtBuga3.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuga3.Properties.Appearance.Options.UseFont = True
        Me.txtBuga3.Size = New System.Drawing.Size(279, 22)
        Me.txtBuga3.TabIndex = 25
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(17, 361)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox11.TabIndex = 123
        Me.PictureBox11.TabStop = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(35, 359)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(62, 15)
        Me.LabelControl12.TabIndex = 122
        Me.LabelControl12.Text = "부가정보3 :"
        '
        'txtBuga2
        '
        Me.txtBuga2.Location = New System.Drawing.Point(133, 331)
        Me.txtBuga2.Name = "txtBuga2"
        Me.txtBuga2.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuga2.Properties.Appearance.Options.UseFont = True
        Me.txtBuga2.Size = New System.Drawing.Size(279, 22)
        Me.txtBuga2.TabIndex = 24
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(17, 334)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox10.TabIndex = 120
        Me.PictureBox10.TabStop = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(35, 332)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(62, 15)
        Me.LabelControl11.TabIndex = 119
        Me.LabelControl11.Text = "부가정보2 :"
        '
        'txtBuga1
        '
        Me.txtBuga1.Location = New System.Drawing.Point(133, 304)
        Me.txtBuga1.Name = "txtBuga1"
        Me.txtBuga1.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuga1.Properties.Appearance.Options.UseFont = True
        Me.txtBuga1.Size = New System.Drawing.Size(279, 22)
        Me.txtBuga1.TabIndex = 23
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(17, 307)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox9.TabIndex = 117
        Me.PictureBox9.TabStop = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(35, 305)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(62, 15)
        Me.LabelControl10.TabIndex = 116
        Me.LabelControl10.Text = "부가정보1 :"
        '
        'cmbBarcode
        '
        Me.cmbBarcode.Location = New System.Drawing.Point(133, 277)
        Me.cmbBarcode.Name = "cmbBarcode"
        Me.cmbBarcode.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbBarcode.Properties.Appearance.Options.UseFont = True
        Me.cmbBarcode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBarcode.Size = New System.Drawing.Size(80, 22)
        Me.cmbBarcode.TabIndex = 22
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(17, 280)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox6.TabIndex = 114
        Me.PictureBox6.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(35, 278)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl7.TabIndex = 113
        Me.LabelControl7.Text = "바코드입력종류 :"
        '
        'cmbBaurate
        '
        Me.cmbBaurate.Location = New System.Drawing.Point(133, 141)
        Me.cmbBaurate.Name = "cmbBaurate"
        Me.cmbBaurate.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbBaurate.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbBaurate.Properties.Appearance.Options.UseBackColor = True
        Me.cmbBaurate.Properties.Appearance.Options.UseFont = True
        Me.cmbBaurate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBaurate.Size = New System.Drawing.Size(80, 22)
        Me.cmbBaurate.TabIndex = 17
        '
        'txtPOSSerial
        '
        Me.txtPOSSerial.Location = New System.Drawing.Point(133, 250)
        Me.txtPOSSerial.Name = "txtPOSSerial"
        Me.txtPOSSerial.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtPOSSerial.Properties.Appearance.Options.UseFont = True
        Me.txtPOSSerial.Size = New System.Drawing.Size(164, 22)
        Me.txtPOSSerial.TabIndex = 21
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(17, 253)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox5.TabIndex = 110
        Me.PictureBox5.TabStop = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(35, 251)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(78, 15)
        Me.LabelControl6.TabIndex = 109
        Me.LabelControl6.Text = "POS일련번호 :"
        '
        'txtSignGubun
        '
        Me.txtSignGubun.Location = New System.Drawing.Point(133, 223)
        Me.txtSignGubun.Name = "txtSignGubun"
        Me.txtSignGubun.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSignGubun.Properties.Appearance.Options.UseFont = True
        Me.txtSignGubun.Size = New System.Drawing.Size(164, 22)
        Me.txtSignGubun.TabIndex = 20
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(17, 226)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox7.TabIndex = 104
        Me.PictureBox7.TabStop = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(35, 224)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(55, 15)
        Me.LabelControl8.TabIndex = 103
        Me.LabelControl8.Text = "서명구분 :"
        '
        'txtTID
        '
        Me.txtTID.Location = New System.Drawing.Point(133, 168)
        Me.txtTID.Name = "txtTID"
        Me.txtTID.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTID.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtTID.Properties.Appearance.Options.UseBackColor = True
        Me.txtTID.Properties.Appearance.Options.UseFont = True
        Me.txtTID.Size = New System.Drawing.Size(164, 22)
        Me.txtTID.TabIndex = 18
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(17, 171)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox8.TabIndex = 101
        Me.PictureBox8.TabStop = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(35, 169)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(93, 15)
        Me.LabelControl9.TabIndex = 100
        Me.LabelControl9.Text = "TID(단말아이디) :"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(133, 87)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPort.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtPort.Properties.Appearance.Options.UseBackColor = True
        Me.txtPort.Properties.Appearance.Options.UseFont = True
        Me.txtPort.Size = New System.Drawing.Size(102, 22)
        Me.txtPort.TabIndex = 15
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(17, 90)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox3.TabIndex = 98
        Me.PictureBox3.TabStop = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(35, 88)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(36, 15)
        Me.LabelControl4.TabIndex = 97
        Me.LabelControl4.Text = "PORT :"
        '
        'txtIp1
        '
        Me.txtIp1.EditValue = ""
        Me.txtIp1.Location = New System.Drawing.Point(133, 59)
        Me.txtIp1.Name = "txtIp1"
        Me.txtIp1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIp1.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtIp1.Properties.Appearance.Options.UseBackColor = True
        Me.txtIp1.Properties.Appearance.Options.UseFont = True
        Me.txtIp1.Properties.MaxLength = 3
        Me.txtIp1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIp1.Size = New System.Drawing.Size(30, 22)
        Me.txtIp1.TabIndex = 11
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(17, 63)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox4.TabIndex = 95
        Me.PictureBox4.TabStop = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(35, 61)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(45, 15)
        Me.LabelControl5.TabIndex = 94
        Me.LabelControl5.Text = "IP 주소 :"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(17, 144)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox2.TabIndex = 92
        Me.PictureBox2.TabStop = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(35, 142)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(55, 15)
        Me.LabelControl3.TabIndex = 91
        Me.LabelControl3.Text = "전송속도 :"
        '
        'txtSerialPort
        '
        Me.txtSerialPort.Location = New System.Drawing.Point(133, 114)
        Me.txtSerialPort.Name = "txtSerialPort"
        Me.txtSerialPort.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerialPort.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSerialPort.Properties.Appearance.Options.UseBackColor = True
        Me.txtSerialPort.Properties.Appearance.Options.UseFont = True
        Me.txtSerialPort.Size = New System.Drawing.Size(102, 22)
        Me.txtSerialPort.TabIndex = 16
        '
        'cmbSaup
        '
        Me.cmbSaup.Location = New System.Drawing.Point(133, 32)
        Me.cmbSaup.Name = "cmbSaup"
        Me.cmbSaup.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSaup.Properties.Appearance.Options.UseBackColor = True
        Me.cmbSaup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSaup.Size = New System.Drawing.Size(54, 20)
        Me.cmbSaup.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 117)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(35, 115)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(67, 15)
        Me.LabelControl2.TabIndex = 87
        Me.LabelControl2.Text = "시리얼포트 :"
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(17, 35)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox24.TabIndex = 86
        Me.PictureBox24.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(35, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(67, 15)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "사업자설정 :"
        '
        'pnlRight
        '
        Me.pnlRight.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlRight.Controls.Add(Me.btnExit)
        Me.pnlRight.Controls.Add(Me.btnSave)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(423, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(120, 431)
        Me.pnlRight.TabIndex = 1
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(16, 90)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(89, 40)
        Me.btnExit.TabIndex = 26
        Me.btnExit.Text = "종료"
        '
        'btnSave
        '
        Me.btnSave.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(16, 37)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, 40)
        Me.btnSave.TabIndex = 25
        Me.btnSave.Text = "저장"
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(17, 389)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox13.TabIndex = 134
        Me.PictureBox13.TabStop = False
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(35, 387)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(95, 15)
        Me.LabelControl17.TabIndex = 133
        Me.LabelControl17.Text = "영수증 출력여부 :"
        '
        'chkPrintY
        '
        Me.chkPrintY.Location = New System.Drawing.Point(137, 385)
        Me.chkPrintY.Name = "chkPrintY"
        Me.chkPrintY.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintY.Properties.Appearance.Options.UseFont = True
        Me.chkPrintY.Properties.Caption = "출력"
        Me.chkPrintY.Properties.CheckBoxOptions.Style = CType(2, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        Me.chkPrintY.Properties.RadioGroupIndex = 1
        Me.chkPrintY.Size = New System.Drawing.Size(50, 20)
        Me.chkPrintY.TabIndex = 26
        '
        'chkPrintN
        '
        Me.chkPrintN.Location = New System.Drawing.Point(194, 385)
        Me.chkPrintN.Name = "chkPrintN"
        Me.chkPrintN.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintN.Properties.Appearance.Options.UseFont = True
        Me.chkPrintN.Properties.Caption = "미출력"
        Me.chkPrintN.Properties.CheckBoxOptions.Style = CType(2, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        Me.chkPrintN.Properties.RadioGroupIndex = 1
        Me.chkPrintN.Size = New System.Drawing.Size(69, 20)
        Me.chkPrintN.TabIndex = 27
        '
        'frmNicePaymentSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 431)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNicePaymentSetup"
        Me.Text = "NicePayment카드설정"
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.cmbConnectType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIp4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIp3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuga3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuga2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuga1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaurate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOSSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignGubun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIp1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSerialPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSaup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlRight As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbSaup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbBaurate As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtPOSSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSignGubun As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIp1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSerialPort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBuga3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBuga2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBuga1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbBarcode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIp4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIp3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIp2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbConnectType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkPrintN As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPrintY As DevExpress.XtraEditors.CheckEdit
End Class
