<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKOCES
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKOCES))
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtMember = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtDanmal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtSerial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtpath = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.cmbPort = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.SuspendLayout()
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.SteelBlue
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX7.ForeColor = System.Drawing.Color.White
        Me.LabelX7.Location = New System.Drawing.Point(26, 22)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(86, 25)
        Me.LabelX7.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 121
        Me.LabelX7.Text = " 사업자"
        '
        'txtMember
        '
        '
        '
        '
        Me.txtMember.Border.Class = "TextBoxBorder"
        Me.txtMember.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMember.DisabledBackColor = System.Drawing.Color.White
        Me.txtMember.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtMember.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtMember.Location = New System.Drawing.Point(114, 52)
        Me.txtMember.Name = "txtMember"
        Me.txtMember.PreventEnterBeep = True
        Me.txtMember.Size = New System.Drawing.Size(173, 23)
        Me.txtMember.TabIndex = 122
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.SteelBlue
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX1.ForeColor = System.Drawing.Color.White
        Me.LabelX1.Location = New System.Drawing.Point(26, 51)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(86, 25)
        Me.LabelX1.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 123
        Me.LabelX1.Text = " 가맹점명"
        '
        'txtDanmal
        '
        '
        '
        '
        Me.txtDanmal.Border.Class = "TextBoxBorder"
        Me.txtDanmal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDanmal.DisabledBackColor = System.Drawing.Color.White
        Me.txtDanmal.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtDanmal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtDanmal.Location = New System.Drawing.Point(114, 85)
        Me.txtDanmal.Name = "txtDanmal"
        Me.txtDanmal.PreventEnterBeep = True
        Me.txtDanmal.Size = New System.Drawing.Size(173, 23)
        Me.txtDanmal.TabIndex = 124
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.SteelBlue
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.Location = New System.Drawing.Point(26, 85)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(86, 25)
        Me.LabelX2.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 125
        Me.LabelX2.Text = " 단말기 ID"
        '
        'txtSerial
        '
        '
        '
        '
        Me.txtSerial.Border.Class = "TextBoxBorder"
        Me.txtSerial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSerial.DisabledBackColor = System.Drawing.Color.White
        Me.txtSerial.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtSerial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtSerial.Location = New System.Drawing.Point(114, 113)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.PreventEnterBeep = True
        Me.txtSerial.Size = New System.Drawing.Size(173, 23)
        Me.txtSerial.TabIndex = 126
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.SteelBlue
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.Location = New System.Drawing.Point(26, 113)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(86, 25)
        Me.LabelX3.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 127
        Me.LabelX3.Text = " 시리얼번호"
        '
        'txtpath
        '
        '
        '
        '
        Me.txtpath.Border.Class = "TextBoxBorder"
        Me.txtpath.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtpath.DisabledBackColor = System.Drawing.Color.White
        Me.txtpath.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtpath.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtpath.Location = New System.Drawing.Point(114, 176)
        Me.txtpath.Name = "txtpath"
        Me.txtpath.PreventEnterBeep = True
        Me.txtpath.Size = New System.Drawing.Size(173, 23)
        Me.txtpath.TabIndex = 130
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.SteelBlue
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX4.ForeColor = System.Drawing.Color.White
        Me.LabelX4.Location = New System.Drawing.Point(26, 175)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(86, 25)
        Me.LabelX4.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 131
        Me.LabelX4.Text = " 기본경로"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.SteelBlue
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX5.ForeColor = System.Drawing.Color.White
        Me.LabelX5.Location = New System.Drawing.Point(26, 147)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(86, 25)
        Me.LabelX5.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 129
        Me.LabelX5.Text = " 단말기포트"
        '
        'cmbSaup
        '
        Me.cmbSaup.DisplayMember = "Text"
        Me.cmbSaup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSaup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaup.FormattingEnabled = True
        Me.cmbSaup.ItemHeight = 16
        Me.cmbSaup.Location = New System.Drawing.Point(114, 23)
        Me.cmbSaup.Name = "cmbSaup"
        Me.cmbSaup.Size = New System.Drawing.Size(118, 22)
        Me.cmbSaup.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbSaup.TabIndex = 132
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSave.Location = New System.Drawing.Point(114, 212)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btnSave.Size = New System.Drawing.Size(80, 35)
        Me.btnSave.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnSave.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 133
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnExit.Location = New System.Drawing.Point(202, 212)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btnExit.Size = New System.Drawing.Size(80, 35)
        Me.btnExit.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnExit.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61457)
        Me.btnExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 134
        Me.btnExit.Text = "종료"
        '
        'cmbPort
        '
        Me.cmbPort.DisplayMember = "Text"
        Me.cmbPort.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.ItemHeight = 16
        Me.cmbPort.Location = New System.Drawing.Point(114, 148)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(118, 22)
        Me.cmbPort.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbPort.TabIndex = 135
        '
        'frmKOCES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(297, 257)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cmbSaup)
        Me.Controls.Add(Me.txtpath)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.txtSerial)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtDanmal)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtMember)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmKOCES"
        Me.Text = "KOCES  카드 체크기"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtMember As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtDanmal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtSerial As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtpath As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmbPort As DevComponents.DotNetBar.Controls.ComboBoxEx
End Class
