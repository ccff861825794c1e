<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcctBigup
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcctBigup))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.shtTitle = New System.Windows.Forms.Label()
        Me.sprBigup = New FarPoint.Win.Spread.FpSpread()
        Me.sprBigup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel1.SuspendLayout()
        CType(Me.sprBigup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBigup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.shtTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 54)
        Me.Panel1.TabIndex = 1
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(672, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(98, 48)
        Me.btnExit.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "종료"
        '
        'shtTitle
        '
        Me.shtTitle.AutoSize = True
        Me.shtTitle.Font = New System.Drawing.Font("돋움", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.shtTitle.ForeColor = System.Drawing.Color.White
        Me.shtTitle.Location = New System.Drawing.Point(12, 13)
        Me.shtTitle.Name = "shtTitle"
        Me.shtTitle.Size = New System.Drawing.Size(172, 20)
        Me.shtTitle.TabIndex = 0
        Me.shtTitle.Text = "비급여 코드 조회"
        '
        'sprBigup
        '
        Me.sprBigup.AccessibleDescription = "sprBigup, Sheet1, Row 0, Column 0, "
        Me.sprBigup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBigup.Location = New System.Drawing.Point(0, 54)
        Me.sprBigup.Name = "sprBigup"
        Me.sprBigup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBigup_Sheet1})
        Me.sprBigup.Size = New System.Drawing.Size(777, 422)
        Me.sprBigup.TabIndex = 2
        '
        'sprBigup_Sheet1
        '
        Me.sprBigup_Sheet1.Reset()
        Me.sprBigup_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBigup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBigup_Sheet1.ColumnCount = 4
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "전산코드"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "항코드"
        Me.sprBigup_Sheet1.ColumnHeader.Rows.Get(0).Height = 24.0!
        Me.sprBigup_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprBigup_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprBigup_Sheet1.Columns.Get(0).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprBigup_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprBigup_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(1).Label = "전산코드"
        Me.sprBigup_Sheet1.Columns.Get(1).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprBigup_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprBigup_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprBigup_Sheet1.Columns.Get(2).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(2).Width = 500.0!
        Me.sprBigup_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprBigup_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(3).Label = "항코드"
        Me.sprBigup_Sheet1.Columns.Get(3).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.DataAutoSizeColumns = False
        Me.sprBigup_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprBigup_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBigup_Sheet1.Rows.Default.Height = 24.0!
        Me.sprBigup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.Location = New System.Drawing.Point(34, 56)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(90, 21)
        Me.txtCode.TabIndex = 3
        Me.txtCode.Visible = False
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(196, 57)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(500, 21)
        Me.txtMyung.TabIndex = 4
        Me.txtMyung.Visible = False
        '
        'frmAcctBigup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(777, 476)
        Me.Controls.Add(Me.txtMyung)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.sprBigup)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAcctBigup"
        Me.Text = "비급여 코드 조회"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.sprBigup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBigup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents shtTitle As Label
    Friend WithEvents sprBigup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBigup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
End Class
