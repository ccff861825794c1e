Partial Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeSettingsTab()


        Dim TextCellType111 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType112 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType113 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType114 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType115 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType116 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType117 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType118 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType119 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType120 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType121 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType122 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType123 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType124 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType125 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType126 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType127 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType128 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType129 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType130 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType131 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType132 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType133 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType134 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType135 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType136 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType137 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType138 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType139 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType140 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()

        Me.sprBigupList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "비고"
        Me.sprBigupList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBigupList_Sheet1.Columns.Get(0).CellType = TextCellType111
        Me.sprBigupList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigupList_Sheet1.Columns.Get(0).Label = "비급여코드"
        Me.sprBigupList_Sheet1.Columns.Get(0).Locked = True
        Me.sprBigupList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(0).Width = 146.0!
        Me.sprBigupList_Sheet1.Columns.Get(1).CellType = TextCellType112
        Me.sprBigupList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprBigupList_Sheet1.Columns.Get(1).Locked = True
        Me.sprBigupList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(1).Width = 300.0!
        Me.sprBigupList_Sheet1.Columns.Get(2).CellType = TextCellType113
        Me.sprBigupList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigupList_Sheet1.Columns.Get(2).Label = "부서코드"
        Me.sprBigupList_Sheet1.Columns.Get(2).Locked = True
        Me.sprBigupList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(2).Width = 99.0!
        Me.sprBigupList_Sheet1.Columns.Get(3).CellType = TextCellType114
        Me.sprBigupList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigupList_Sheet1.Columns.Get(3).Label = "부서명칭"
        Me.sprBigupList_Sheet1.Columns.Get(3).Locked = True
        Me.sprBigupList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(3).Width = 300.0!
        Me.sprBigupList_Sheet1.Columns.Get(4).CellType = TextCellType115
        Me.sprBigupList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(4).Label = "비고"
        Me.sprBigupList_Sheet1.Columns.Get(4).Locked = True
        Me.sprBigupList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigupList_Sheet1.Columns.Get(4).Width = 175.0!
        Me.sprBigupList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.DefaultStyle.Locked = False
        Me.sprBigupList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBigupList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBigupList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBigupList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprBigupList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBigupList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        DirectCast(Me.sprBigupList_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprBigupList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBigupList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBigupList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigupList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        Me.Panel9.Controls.Add(Me.lblys)
        Me.Panel9.Controls.Add(Me.btnExcel)
        Me.Panel9.Controls.Add(Me.btnBigup)
        Me.Panel9.Controls.Add(Me.cmbdept1)
        Me.Panel9.Controls.Add(Me.LabelX26)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(969, 46)
        Me.Panel9.TabIndex = 0

        '
        'lblys
        '
        Me.lblys.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblys.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblys.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblys.ForeColor = System.Drawing.Color.Black
        Me.lblys.Location = New System.Drawing.Point(7, 13)
        Me.lblys.Name = "lblys"
        Me.lblys.Size = New System.Drawing.Size(439, 19)
        Me.lblys.SymbolSize = 10.0!
        Me.lblys.TabIndex = 128
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExcel.Location = New System.Drawing.Point(808, 6)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(82, 26)
        Me.btnExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExcel.TabIndex = 127
        Me.btnExcel.Tag = "3"
        Me.btnExcel.Text = "엑셀"
        '
        'btnBigup
        '
        Me.btnBigup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBigup.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBigup.Location = New System.Drawing.Point(710, 7)
        Me.btnBigup.Name = "btnBigup"
        Me.btnBigup.Size = New System.Drawing.Size(95, 26)
        Me.btnBigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBigup.TabIndex = 126
        Me.btnBigup.Text = "비급여코드 조회"
        '
        'cmbdept1
        '
        Me.cmbdept1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbdept1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdept1.DisplayMember = "Text"
        Me.cmbdept1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbdept1.FormattingEnabled = True
        Me.cmbdept1.ItemHeight = 16
        Me.cmbdept1.Location = New System.Drawing.Point(533, 9)
        Me.cmbdept1.Name = "cmbdept1"
        Me.cmbdept1.Size = New System.Drawing.Size(171, 22)
        Me.cmbdept1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbdept1.TabIndex = 125
        '
        'LabelX26
        '
        Me.LabelX26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX26.ForeColor = System.Drawing.Color.Black
        Me.LabelX26.Location = New System.Drawing.Point(455, 9)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(85, 25)
        Me.LabelX26.Symbol = ChrW(&HF0DA)
        Me.LabelX26.SymbolSize = 10.0!
        Me.LabelX26.TabIndex = 124
        Me.LabelX26.Text = "부서코드"

        Me.pnlSaupkiho.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlSaupkiho.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlSaupkiho.Controls.Add(Me.sprSaupKiho)
        Me.pnlSaupkiho.Controls.Add(Me.Panel10)
        Me.pnlSaupkiho.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlSaupkiho.Location = New System.Drawing.Point(14, 57)
        Me.pnlSaupkiho.Name = "pnlSaupkiho"
        Me.pnlSaupkiho.Size = New System.Drawing.Size(969, 151)
        Me.pnlSaupkiho.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlSaupkiho.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlSaupkiho.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlSaupkiho.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlSaupkiho.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlSaupkiho.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlSaupkiho.Style.GradientAngle = 90
        Me.pnlSaupkiho.TabIndex = 15
        Me.pnlSaupkiho.Text = "PanelEx3"

        '
        'sprSaupKiho
        '
        Me.sprSaupKiho.AccessibleDescription = "sprBigupList, Sheet1, Row 0, Column 0, "
        Me.sprSaupKiho.Location = New System.Drawing.Point(27, 52)
        Me.sprSaupKiho.Name = "sprSaupKiho"
        Me.sprSaupKiho.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSaupKiho_Sheet1})
        Me.sprSaupKiho.Size = New System.Drawing.Size(907, 63)
        Me.sprSaupKiho.TabIndex = 2
        Me.sprSaupKiho_Sheet1.Reset()
        Me.sprSaupKiho_Sheet1.SheetName = "Sheet1"
        Me.sprSaupKiho_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSaupKiho_Sheet1.ColumnCount = 5
        Me.sprSaupKiho_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSaupKiho_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSaupKiho_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSaupKiho_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprSaupKiho_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSaupKiho_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "비급여코드"
        Me.sprSaupKiho_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSaupKiho_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "부서코드"
        Me.sprSaupKiho_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "부서명칭"
        Me.sprSaupKiho_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "비고"
        Me.sprSaupKiho_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSaupKiho_Sheet1.Columns.Get(0).CellType = TextCellType116
        Me.sprSaupKiho_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSaupKiho_Sheet1.Columns.Get(0).Label = "비급여코드"
        Me.sprSaupKiho_Sheet1.Columns.Get(0).Locked = True
        Me.sprSaupKiho_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(0).Width = 146.0!
        Me.sprSaupKiho_Sheet1.Columns.Get(1).CellType = TextCellType117
        Me.sprSaupKiho_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSaupKiho_Sheet1.Columns.Get(1).Locked = True
        Me.sprSaupKiho_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(1).Width = 300.0!
        Me.sprSaupKiho_Sheet1.Columns.Get(2).CellType = TextCellType118
        Me.sprSaupKiho_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSaupKiho_Sheet1.Columns.Get(2).Label = "부서코드"
        Me.sprSaupKiho_Sheet1.Columns.Get(2).Locked = True
        Me.sprSaupKiho_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(2).Width = 99.0!
        Me.sprSaupKiho_Sheet1.Columns.Get(3).CellType = TextCellType119
        Me.sprSaupKiho_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSaupKiho_Sheet1.Columns.Get(3).Label = "부서명칭"
        Me.sprSaupKiho_Sheet1.Columns.Get(3).Locked = True
        Me.sprSaupKiho_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(3).Width = 300.0!
        Me.sprSaupKiho_Sheet1.Columns.Get(4).CellType = TextCellType120
        Me.sprSaupKiho_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(4).Label = "비고"
        Me.sprSaupKiho_Sheet1.Columns.Get(4).Locked = True
        Me.sprSaupKiho_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSaupKiho_Sheet1.Columns.Get(4).Width = 175.0!
        Me.sprSaupKiho_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.DefaultStyle.Locked = False
        Me.sprSaupKiho_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSaupKiho_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSaupKiho_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSaupKiho_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprSaupKiho_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSaupKiho_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        DirectCast(Me.sprSaupKiho_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprSaupKiho_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSaupKiho_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSaupKiho_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSaupKiho_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSaupKiho_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        Me.Panel10.Controls.Add(Me.cmbCode1)
        Me.Panel10.Controls.Add(Me.LabelX27)
        Me.Panel10.Controls.Add(Me.cmbCode2)
        Me.Panel10.Controls.Add(Me.LabelX28)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(969, 46)
        Me.Panel10.TabIndex = 0

        '
        'cmbCode1
        '
        Me.cmbCode1.DisplayMember = "Text"
        Me.cmbCode1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCode1.FormattingEnabled = True
        Me.cmbCode1.ItemHeight = 15
        Me.cmbCode1.Location = New System.Drawing.Point(129, 9)
        Me.cmbCode1.Name = "cmbCode1"
        Me.cmbCode1.Size = New System.Drawing.Size(171, 21)
        Me.cmbCode1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbCode1.TabIndex = 129
        '
        'LabelX27
        '
        Me.LabelX27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX27.ForeColor = System.Drawing.Color.Black
        Me.LabelX27.Location = New System.Drawing.Point(64, 9)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(85, 25)
        Me.LabelX27.Symbol = ChrW(&HF0DA)
        Me.LabelX27.SymbolSize = 10.0!
        Me.LabelX27.TabIndex = 128
        Me.LabelX27.Text = "사업장"
        '
        'cmbCode2
        '
        Me.cmbCode2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCode2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCode2.DisplayMember = "Text"
        Me.cmbCode2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCode2.FormattingEnabled = True
        Me.cmbCode2.ItemHeight = 16
        Me.cmbCode2.Location = New System.Drawing.Point(418, 7)
        Me.cmbCode2.Name = "cmbCode2"
        Me.cmbCode2.Size = New System.Drawing.Size(171, 22)
        Me.cmbCode2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbCode2.TabIndex = 125
        '
        'LabelX28
        '
        Me.LabelX28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX28.ForeColor = System.Drawing.Color.Black
        Me.LabelX28.Location = New System.Drawing.Point(329, 7)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(85, 25)
        Me.LabelX28.Symbol = ChrW(&HF0DA)
        Me.LabelX28.SymbolSize = 10.0!
        Me.LabelX28.TabIndex = 124
        Me.LabelX28.Text = "거래처코드"

        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Controls.Add(Me.cmbgubun)
        Me.Panel7.Controls.Add(Me.ItemPanel4)
        Me.Panel7.Controls.Add(Me.LabelX8)
        Me.Panel7.Controls.Add(Me.cmbSaup_setup)
        Me.Panel7.Controls.Add(Me.LabelX9)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1102, 36)
        Me.Panel7.TabIndex = 3
        '
        'cmbgubun
        '
        Me.cmbgubun.DisplayMember = "Text"
        Me.cmbgubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbgubun.FormattingEnabled = True
        Me.cmbgubun.ItemHeight = 15
        Me.cmbgubun.Location = New System.Drawing.Point(303, 6)
        Me.cmbgubun.Name = "cmbgubun"
        Me.cmbgubun.Size = New System.Drawing.Size(171, 21)
        Me.cmbgubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbgubun.TabIndex = 121
        '
        'ItemPanel4
        '
        '
        '
        '
        Me.ItemPanel4.BackgroundStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel4.BackgroundStyle.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel4.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel4.ContainerControlProcessDialogKey = True
        Me.ItemPanel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.ItemPanel4.DragDropSupport = True
        Me.ItemPanel4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBase, Me.btnSave_setup, Me.btnDel_setup})
        Me.ItemPanel4.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel4.Location = New System.Drawing.Point(833, 0)
        Me.ItemPanel4.Name = "ItemPanel4"
        Me.ItemPanel4.Size = New System.Drawing.Size(269, 36)
        Me.ItemPanel4.TabIndex = 1
        Me.ItemPanel4.Text = "ItemPanel4"
        '
        'btnBase
        '
        Me.btnBase.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBase.Name = "btnBase"
        Me.btnBase.Symbol = ChrW(&HF005)
        Me.btnBase.Text = "기초등록"
        '
        'btnSave_setup
        '
        Me.btnSave_setup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSave_setup.Name = "btnSave_setup"
        Me.btnSave_setup.Symbol = ChrW(&HF0C7)
        Me.btnSave_setup.Text = "저장"
        '
        'btnDel_setup
        '
        Me.btnDel_setup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnDel_setup.Name = "btnDel_setup"
        Me.btnDel_setup.Symbol = ChrW(&HF014)
        Me.btnDel_setup.Text = "삭제"
        '
        'LabelX8
        '
        Me.LabelX8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(225, 6)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(203, 25)
        Me.LabelX8.Symbol = ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 120
        Me.LabelX8.Text = "업무구분"
        '
        'cmbSaup_setup
        '
        Me.cmbSaup_setup.DisplayMember = "saup"
        Me.cmbSaup_setup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSaup_setup.DropDownColumns = "saup"
        Me.cmbSaup_setup.DropDownColumnsHeaders = "사업자"
        Me.cmbSaup_setup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaup_setup.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbSaup_setup.FormattingEnabled = True
        Me.cmbSaup_setup.ItemHeight = 17
        Me.cmbSaup_setup.Location = New System.Drawing.Point(79, 5)
        Me.cmbSaup_setup.Name = "cmbSaup_setup"
        Me.cmbSaup_setup.Size = New System.Drawing.Size(124, 23)
        Me.cmbSaup_setup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSaup_setup.TabIndex = 119
        Me.cmbSaup_setup.ValueMember = "doctor_saup"
        '
        'LabelX9
        '
        Me.LabelX9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX9.ForeColor = System.Drawing.Color.Black
        Me.LabelX9.Location = New System.Drawing.Point(14, 6)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(193, 25)
        Me.LabelX9.Symbol = ChrW(&HF0DA)
        Me.LabelX9.SymbolSize = 10.0!
        Me.LabelX9.TabIndex = 118
        Me.LabelX9.Text = "사업자"
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "연동 관련 설정"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprBigup)
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1102, 756)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sprBigup
        '
        Me.sprBigup.AccessibleDescription = "sprBigup, Sheet1, Row 0, Column 0, "
        Me.sprBigup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBigup.Location = New System.Drawing.Point(0, 36)
        Me.sprBigup.Name = "sprBigup"
        Me.sprBigup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBigup_Sheet1})
        Me.sprBigup.Size = New System.Drawing.Size(1102, 720)
        Me.sprBigup.TabIndex = 2
        Me.sprBigup_Sheet1.Reset()
        Me.sprBigup_Sheet1.SheetName = "Sheet1"
        Me.sprBigup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBigup_Sheet1.ColumnCount = 21
        Me.sprBigup_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBigup_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBigup_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBigup_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprBigup_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "일자"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성명"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "진료실"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외/입"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "유형"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "코드"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "명칭"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "금액"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "부서코드"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "부서명"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "auto"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "saup"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "ymd"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "chart"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "suname"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "weibgu"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "yuhyung"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "jinchal"
        Me.sprBigup_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "gaesan"
        Me.sprBigup_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBigup_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        CheckBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprBigup_Sheet1.Columns.Get(0).Label = "C"
        Me.sprBigup_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprBigup_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprBigup_Sheet1.Columns.Get(1).CellType = TextCellType121
        Me.sprBigup_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(1).Label = "일자"
        Me.sprBigup_Sheet1.Columns.Get(1).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(1).Tag = "일자"
        Me.sprBigup_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprBigup_Sheet1.Columns.Get(2).CellType = TextCellType122
        Me.sprBigup_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(2).Label = "차트번호"
        Me.sprBigup_Sheet1.Columns.Get(2).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(2).Tag = "차트번호"
        Me.sprBigup_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(2).Width = 70.0!
        Me.sprBigup_Sheet1.Columns.Get(3).CellType = TextCellType123
        Me.sprBigup_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(3).Label = "성명"
        Me.sprBigup_Sheet1.Columns.Get(3).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(3).Tag = "성명"
        Me.sprBigup_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(3).Width = 80.0!
        Me.sprBigup_Sheet1.Columns.Get(4).CellType = TextCellType124
        Me.sprBigup_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(4).Label = "진료실"
        Me.sprBigup_Sheet1.Columns.Get(4).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(4).Tag = "진료실"
        Me.sprBigup_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(4).Width = 58.0!
        Me.sprBigup_Sheet1.Columns.Get(5).CellType = TextCellType125
        Me.sprBigup_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(5).Label = "외/입"
        Me.sprBigup_Sheet1.Columns.Get(5).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(5).Tag = "외/입"
        Me.sprBigup_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(5).Width = 43.0!
        TextCellType126.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(6).CellType = TextCellType126
        Me.sprBigup_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(6).Label = "유형"
        Me.sprBigup_Sheet1.Columns.Get(6).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(6).Tag = "유형"
        Me.sprBigup_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType127.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(7).CellType = TextCellType127
        Me.sprBigup_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(7).Label = "코드"
        Me.sprBigup_Sheet1.Columns.Get(7).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(7).Tag = "코드"
        Me.sprBigup_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(7).Width = 80.0!
        TextCellType128.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(8).CellType = TextCellType128
        Me.sprBigup_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(8).Label = "명칭"
        Me.sprBigup_Sheet1.Columns.Get(8).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(8).Tag = "명칭"
        Me.sprBigup_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(8).Width = 350.0!
        TextCellType129.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(9).CellType = TextCellType129
        Me.sprBigup_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBigup_Sheet1.Columns.Get(9).Label = "금액"
        Me.sprBigup_Sheet1.Columns.Get(9).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(9).Tag = "금액"
        Me.sprBigup_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(9).Width = 80.0!
        TextCellType130.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(10).CellType = TextCellType130
        Me.sprBigup_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(10).Label = "부서코드"
        Me.sprBigup_Sheet1.Columns.Get(10).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(10).Tag = "부서코드"
        Me.sprBigup_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(10).Width = 80.0!
        TextCellType131.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(11).CellType = TextCellType131
        Me.sprBigup_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(11).Label = "부서명"
        Me.sprBigup_Sheet1.Columns.Get(11).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(11).Tag = "부서명"
        Me.sprBigup_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(11).Width = 80.0!
        TextCellType132.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(12).CellType = TextCellType132
        Me.sprBigup_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(12).Label = "auto"
        Me.sprBigup_Sheet1.Columns.Get(12).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(12).Tag = "auto"
        Me.sprBigup_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType133.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(13).CellType = TextCellType133
        Me.sprBigup_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(13).Label = "saup"
        Me.sprBigup_Sheet1.Columns.Get(13).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(13).Tag = "saup"
        Me.sprBigup_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType134.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(14).CellType = TextCellType134
        Me.sprBigup_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(14).Label = "ymd"
        Me.sprBigup_Sheet1.Columns.Get(14).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(14).Tag = "ymd"
        Me.sprBigup_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType135.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(15).CellType = TextCellType135
        Me.sprBigup_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(15).Label = "chart"
        Me.sprBigup_Sheet1.Columns.Get(15).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(15).Tag = "chart"
        Me.sprBigup_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType136.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(16).CellType = TextCellType136
        Me.sprBigup_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(16).Label = "suname"
        Me.sprBigup_Sheet1.Columns.Get(16).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(16).Tag = "suname"
        Me.sprBigup_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType137.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprBigup_Sheet1.Columns.Get(17).CellType = TextCellType137
        Me.sprBigup_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(17).Label = "weibgu"
        Me.sprBigup_Sheet1.Columns.Get(17).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(17).Tag = "weibgu"
        Me.sprBigup_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(18).CellType = TextCellType138
        Me.sprBigup_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(18).Label = "yuhyung"
        Me.sprBigup_Sheet1.Columns.Get(18).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(18).Tag = "yuhyung"
        Me.sprBigup_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(19).CellType = TextCellType139
        Me.sprBigup_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(19).Label = "jinchal"
        Me.sprBigup_Sheet1.Columns.Get(19).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(19).Tag = "jinchal"
        Me.sprBigup_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.Columns.Get(20).CellType = TextCellType140
        Me.sprBigup_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBigup_Sheet1.Columns.Get(20).Label = "gaesan"
        Me.sprBigup_Sheet1.Columns.Get(20).Locked = True
        Me.sprBigup_Sheet1.Columns.Get(20).Tag = "gaesan"
        Me.sprBigup_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.DefaultStyle.Locked = False
        Me.sprBigup_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBigup_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty

    End Sub
    
End Class
