<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcctKicho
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcctKicho))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnDel = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.shtTitle = New System.Windows.Forms.Label()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkDC = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmbdept = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cmbtrcode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmbweibgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cmbYuhyung = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.sprAcctbase = New FarPoint.Win.Spread.FpSpread()
        Me.sprAcctbase_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprAcctbase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAcctbase_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.btnDel)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.shtTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(756, 54)
        Me.Panel1.TabIndex = 2
        '
        'btnDel
        '
        Me.btnDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDel.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDel.Location = New System.Drawing.Point(590, 10)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(80, 37)
        Me.btnDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDel.Symbol = ChrW(&HF014)
        Me.btnDel.TabIndex = 4
        Me.btnDel.Text = "삭제"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSave.Location = New System.Drawing.Point(509, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 37)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(671, 10)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 37)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "종료"
        '
        'shtTitle
        '
        Me.shtTitle.AutoSize = True
        Me.shtTitle.Font = New System.Drawing.Font("돋움", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.shtTitle.ForeColor = System.Drawing.Color.White
        Me.shtTitle.Location = New System.Drawing.Point(12, 13)
        Me.shtTitle.Name = "shtTitle"
        Me.shtTitle.Size = New System.Drawing.Size(101, 20)
        Me.shtTitle.TabIndex = 0
        Me.shtTitle.Text = "기초 등록"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.cmbSaup)
        Me.PanelEx1.Controls.Add(Me.chkDC)
        Me.PanelEx1.Controls.Add(Me.cmbdept)
        Me.PanelEx1.Controls.Add(Me.LabelX4)
        Me.PanelEx1.Controls.Add(Me.cmbtrcode)
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.cmbweibgu)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.cmbYuhyung)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.LabelX10)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 54)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(756, 88)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 3
        '
        'cmbSaup
        '
        Me.cmbSaup.DisplayMember = "saup"
        Me.cmbSaup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSaup.DropDownColumns = "saup"
        Me.cmbSaup.DropDownColumnsHeaders = "사업자"
        Me.cmbSaup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaup.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbSaup.FormattingEnabled = True
        Me.cmbSaup.ItemHeight = 17
        Me.cmbSaup.Location = New System.Drawing.Point(94, 4)
        Me.cmbSaup.Name = "cmbSaup"
        Me.cmbSaup.Size = New System.Drawing.Size(171, 23)
        Me.cmbSaup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSaup.TabIndex = 135
        Me.cmbSaup.ValueMember = "doctor_saup"
        '
        'chkDC
        '
        '
        '
        '
        Me.chkDC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkDC.Location = New System.Drawing.Point(323, 62)
        Me.chkDC.Name = "chkDC"
        Me.chkDC.Size = New System.Drawing.Size(100, 19)
        Me.chkDC.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkDC.TabIndex = 134
        Me.chkDC.Text = "할인금액"
        '
        'cmbdept
        '
        Me.cmbdept.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbdept.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdept.DisplayMember = "Text"
        Me.cmbdept.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbdept.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbdept.FormattingEnabled = True
        Me.cmbdept.ItemHeight = 16
        Me.cmbdept.Location = New System.Drawing.Point(411, 33)
        Me.cmbdept.Name = "cmbdept"
        Me.cmbdept.Size = New System.Drawing.Size(239, 22)
        Me.cmbdept.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbdept.TabIndex = 133
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(324, 33)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(82, 25)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 132
        Me.LabelX4.Text = "부서코드"
        '
        'cmbtrcode
        '
        Me.cmbtrcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbtrcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbtrcode.DisplayMember = "Text"
        Me.cmbtrcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbtrcode.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbtrcode.FormattingEnabled = True
        Me.cmbtrcode.ItemHeight = 16
        Me.cmbtrcode.Location = New System.Drawing.Point(411, 6)
        Me.cmbtrcode.Name = "cmbtrcode"
        Me.cmbtrcode.Size = New System.Drawing.Size(239, 22)
        Me.cmbtrcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbtrcode.TabIndex = 131
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(324, 6)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(81, 25)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 130
        Me.LabelX3.Text = "거래처코드"
        '
        'cmbweibgu
        '
        Me.cmbweibgu.DisplayMember = "Text"
        Me.cmbweibgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbweibgu.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbweibgu.FormattingEnabled = True
        Me.cmbweibgu.ItemHeight = 16
        Me.cmbweibgu.Location = New System.Drawing.Point(94, 60)
        Me.cmbweibgu.Name = "cmbweibgu"
        Me.cmbweibgu.Size = New System.Drawing.Size(171, 22)
        Me.cmbweibgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbweibgu.TabIndex = 129
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(16, 60)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 25)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 128
        Me.LabelX2.Text = "외래/입원"
        '
        'cmbYuhyung
        '
        Me.cmbYuhyung.DisplayMember = "Text"
        Me.cmbYuhyung.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYuhyung.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbYuhyung.FormattingEnabled = True
        Me.cmbYuhyung.ItemHeight = 16
        Me.cmbYuhyung.Location = New System.Drawing.Point(94, 33)
        Me.cmbYuhyung.Name = "cmbYuhyung"
        Me.cmbYuhyung.Size = New System.Drawing.Size(171, 22)
        Me.cmbYuhyung.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbYuhyung.TabIndex = 127
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(16, 33)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(67, 25)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 126
        Me.LabelX1.Text = "유형"
        '
        'LabelX10
        '
        Me.LabelX10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(16, 6)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(67, 25)
        Me.LabelX10.Symbol = ChrW(&HF0DA)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 124
        Me.LabelX10.Text = "사업자"
        '
        'sprAcctbase
        '
        Me.sprAcctbase.AccessibleDescription = "sprAcctbase, Sheet1, Row 0, Column 0, "
        Me.sprAcctbase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAcctbase.Location = New System.Drawing.Point(0, 142)
        Me.sprAcctbase.Name = "sprAcctbase"
        Me.sprAcctbase.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAcctbase_Sheet1})
        Me.sprAcctbase.Size = New System.Drawing.Size(756, 339)
        Me.sprAcctbase.TabIndex = 7
        '
        'sprAcctbase_Sheet1
        '
        Me.sprAcctbase_Sheet1.Reset()
        Me.sprAcctbase_Sheet1.SheetName = "Sheet1"
        Me.sprAcctbase_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAcctbase_Sheet1.ColumnCount = 10
        Me.sprAcctbase_Sheet1.RowCount = 6
        Me.sprAcctbase_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprAcctbase_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "유형"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "외/입"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "거래처코드"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "거래처명칭"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "부서코드"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "부서명칭"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "saup"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "yuhyung"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "weib"
        Me.sprAcctbase_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "dc"
        Me.sprAcctbase_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprAcctbase_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprAcctbase_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprAcctbase_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcctbase_Sheet1.Columns.Get(0).Label = "유형"
        Me.sprAcctbase_Sheet1.Columns.Get(0).Locked = True
        Me.sprAcctbase_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprAcctbase_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprAcctbase_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcctbase_Sheet1.Columns.Get(1).Label = "외/입"
        Me.sprAcctbase_Sheet1.Columns.Get(1).Locked = True
        Me.sprAcctbase_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprAcctbase_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcctbase_Sheet1.Columns.Get(2).Label = "거래처코드"
        Me.sprAcctbase_Sheet1.Columns.Get(2).Locked = True
        Me.sprAcctbase_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.Columns.Get(2).Width = 80.0!
        Me.sprAcctbase_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprAcctbase_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcctbase_Sheet1.Columns.Get(3).Label = "거래처명칭"
        Me.sprAcctbase_Sheet1.Columns.Get(3).Locked = True
        Me.sprAcctbase_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.Columns.Get(3).Width = 200.0!
        Me.sprAcctbase_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprAcctbase_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcctbase_Sheet1.Columns.Get(4).Label = "부서코드"
        Me.sprAcctbase_Sheet1.Columns.Get(4).Locked = True
        Me.sprAcctbase_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.Columns.Get(4).Width = 80.0!
        Me.sprAcctbase_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprAcctbase_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcctbase_Sheet1.Columns.Get(5).Label = "부서명칭"
        Me.sprAcctbase_Sheet1.Columns.Get(5).Locked = True
        Me.sprAcctbase_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.Columns.Get(5).Width = 200.0!
        Me.sprAcctbase_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprAcctbase_Sheet1.Columns.Get(6).Label = "saup"
        Me.sprAcctbase_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprAcctbase_Sheet1.Columns.Get(7).Label = "yuhyung"
        Me.sprAcctbase_Sheet1.Columns.Get(8).CellType = TextCellType9
        Me.sprAcctbase_Sheet1.Columns.Get(8).Label = "weib"
        Me.sprAcctbase_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprAcctbase_Sheet1.Columns.Get(9).Label = "dc"
        Me.sprAcctbase_Sheet1.DataAutoSizeColumns = False
        Me.sprAcctbase_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.DefaultStyle.Locked = False
        Me.sprAcctbase_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprAcctbase_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprAcctbase_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprAcctbase_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAcctbase_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprAcctbase_Sheet1.Rows.Default.Height = 23.0!
        Me.sprAcctbase_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcctbase_Sheet1.SheetCornerStyle.Locked = False
        Me.sprAcctbase_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprAcctbase_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmAcctKicho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(756, 481)
        Me.Controls.Add(Me.sprAcctbase)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAcctKicho"
        Me.Text = "pelnodex"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprAcctbase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAcctbase_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents shtTitle As System.Windows.Forms.Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprAcctbase As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAcctbase_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkDC As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmbdept As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbtrcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbweibgu As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbYuhyung As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Public WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
End Class
