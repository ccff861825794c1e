<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcctSetup
    Inherits DevComponents.DotNetBar.OfficeForm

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

    '필수 구성 요소입니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcctSetup))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtIP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPort = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtDbName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.txtID = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btnTest = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 44)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 19)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "회계서버 IP"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtIP
        '
        '
        '
        '
        Me.txtIP.Border.Class = "TextBoxBorder"
        Me.txtIP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIP.Location = New System.Drawing.Point(106, 44)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.PreventEnterBeep = True
        Me.txtIP.Size = New System.Drawing.Size(127, 21)
        Me.txtIP.TabIndex = 1
        Me.txtIP.Text = "203.0.113.10"
        '
        'txtPort
        '
        '
        '
        '
        Me.txtPort.Border.Class = "TextBoxBorder"
        Me.txtPort.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPort.Location = New System.Drawing.Point(106, 70)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.PreventEnterBeep = True
        Me.txtPort.Size = New System.Drawing.Size(51, 21)
        Me.txtPort.TabIndex = 3
        Me.txtPort.Text = "1433"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 70)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(88, 19)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "회계서버 Port"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDbName
        '
        '
        '
        '
        Me.txtDbName.Border.Class = "TextBoxBorder"
        Me.txtDbName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDbName.Location = New System.Drawing.Point(106, 97)
        Me.txtDbName.Name = "txtDbName"
        Me.txtDbName.PreventEnterBeep = True
        Me.txtDbName.Size = New System.Drawing.Size(127, 21)
        Me.txtDbName.TabIndex = 5
        Me.txtDbName.Text = "DZICUBE"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(12, 97)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(88, 19)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "DB 이름"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSave.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSave.Location = New System.Drawing.Point(170, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(53, 24)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btnSave.SymbolSize = 12.0!
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(224, 7)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(53, 24)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = Global.Microsoft.VisualBasic.ChrW(61457)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 12.0!
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "종료"
        '
        'txtID
        '
        '
        '
        '
        Me.txtID.Border.Class = "TextBoxBorder"
        Me.txtID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtID.Location = New System.Drawing.Point(106, 124)
        Me.txtID.Name = "txtID"
        Me.txtID.PreventEnterBeep = True
        Me.txtID.Size = New System.Drawing.Size(127, 21)
        Me.txtID.TabIndex = 9
        Me.txtID.Text = ""
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 124)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(88, 19)
        Me.LabelX4.TabIndex = 8
        Me.LabelX4.Text = "아이디"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtPassword
        '
        '
        '
        '
        Me.txtPassword.Border.Class = "TextBoxBorder"
        Me.txtPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassword.Location = New System.Drawing.Point(106, 151)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.PreventEnterBeep = True
        Me.txtPassword.Size = New System.Drawing.Size(127, 21)
        Me.txtPassword.TabIndex = 11
        Me.txtPassword.Text = ""
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 151)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(88, 19)
        Me.LabelX5.TabIndex = 10
        Me.LabelX5.Text = "패스워드"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnTest
        '
        Me.btnTest.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTest.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnTest.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnTest.Location = New System.Drawing.Point(47, 7)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(96, 24)
        Me.btnTest.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnTest.Symbol = Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btnTest.SymbolSize = 12.0!
        Me.btnTest.TabIndex = 12
        Me.btnTest.Text = "연결테스트"
        '
        'frmAcctSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 182)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtDbName)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAcctSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "회계연동설정"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtIP As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPort As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDbName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtID As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPassword As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnTest As DevComponents.DotNetBar.ButtonX
End Class
