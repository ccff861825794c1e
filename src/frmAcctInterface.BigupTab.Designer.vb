Partial Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeBigupTab()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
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
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprBigup_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBigup_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBigup_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprBigup_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBigup_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprBigup_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBigup_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBigup_Sheet1.Rows.Default.Height = 23.0!
        Me.sprBigup_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigup_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBigup_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBigup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.chkAll)
        Me.Panel3.Controls.Add(Me.pnlChart)
        Me.Panel3.Controls.Add(Me.ItemPanel2)
        Me.Panel3.Controls.Add(Me.chkNotSend_bigup)
        Me.Panel3.Controls.Add(Me.dtpEYmd_bigup)
        Me.Panel3.Controls.Add(Me.dtpSYmd_bigup)
        Me.Panel3.Controls.Add(Me.LabelX2)
        Me.Panel3.Controls.Add(Me.cmbsaup_bigup)
        Me.Panel3.Controls.Add(Me.LabelX3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1102, 36)
        Me.Panel3.TabIndex = 1
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        '
        '
        '
        Me.chkAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.CheckValue = "Y"
        Me.chkAll.Location = New System.Drawing.Point(634, -2)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(51, 18)
        Me.chkAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAll.TabIndex = 128
        Me.chkAll.Text = "전체"
        '
        'pnlChart
        '
        Me.pnlChart.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlChart.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlChart.Controls.Add(Me.lblSuname)
        Me.pnlChart.Controls.Add(Me.txtChart)
        Me.pnlChart.Controls.Add(Me.LabelX7)
        Me.pnlChart.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlChart.Location = New System.Drawing.Point(651, 4)
        Me.pnlChart.Name = "pnlChart"
        Me.pnlChart.Size = New System.Drawing.Size(229, 30)
        '
        '
        '
        Me.pnlChart.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlChart.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlChart.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlChart.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlChart.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlChart.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlChart.Style.GradientAngle = 90
        Me.pnlChart.TabIndex = 124
        '
        'lblSuname
        '
        '
        '
        '
        Me.lblSuname.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSuname.Location = New System.Drawing.Point(159, 6)
        Me.lblSuname.Name = "lblSuname"
        Me.lblSuname.Size = New System.Drawing.Size(60, 23)
        Me.lblSuname.TabIndex = 121
        Me.lblSuname.Text = "LabelX8"
        '
        'txtChart
        '
        '
        '
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.ButtonCustom.Visible = True
        Me.txtChart.Location = New System.Drawing.Point(70, 6)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(81, 21)
        Me.txtChart.TabIndex = 120
        '
        'LabelX7
        '
        Me.LabelX7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(3, 8)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(106, 25)
        Me.LabelX7.Symbol = ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 119
        Me.LabelX7.Text = "차트번호"
        '
        'ItemPanel2
        '
        '
        '
        '
        Me.ItemPanel2.BackgroundStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel2.BackgroundStyle.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel2.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel2.ContainerControlProcessDialogKey = True
        Me.ItemPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.ItemPanel2.DragDropSupport = True
        Me.ItemPanel2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOk_bigup, Me.btnSend_bigup, Me.btnExcel_bigup})
        Me.ItemPanel2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel2.Location = New System.Drawing.Point(886, 0)
        Me.ItemPanel2.Name = "ItemPanel2"
        Me.ItemPanel2.Size = New System.Drawing.Size(216, 36)
        Me.ItemPanel2.TabIndex = 1
        Me.ItemPanel2.Text = "ItemPanel2"
        '
        'btnOk_bigup
        '
        Me.btnOk_bigup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnOk_bigup.Name = "btnOk_bigup"
        Me.btnOk_bigup.Symbol = ChrW(&HF144)
        Me.btnOk_bigup.Tag = "1"
        Me.btnOk_bigup.Text = "조회"
        '
        'btnSend_bigup
        '
        Me.btnSend_bigup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSend_bigup.Name = "btnSend_bigup"
        Me.btnSend_bigup.Symbol = ChrW(&HF0A9)
        Me.btnSend_bigup.Text = "전송"
        '
        'btnExcel_bigup
        '
        Me.btnExcel_bigup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExcel_bigup.Name = "btnExcel_bigup"
        Me.btnExcel_bigup.Symbol = ChrW(&HF1C3)
        Me.btnExcel_bigup.Tag = "1"
        Me.btnExcel_bigup.Text = "엑셀"
        '
        'chkNotSend_bigup
        '
        '
        '
        '
        Me.chkNotSend_bigup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotSend_bigup.Checked = True
        Me.chkNotSend_bigup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNotSend_bigup.CheckValue = "Y"
        Me.chkNotSend_bigup.Location = New System.Drawing.Point(516, 4)
        Me.chkNotSend_bigup.Name = "chkNotSend_bigup"
        Me.chkNotSend_bigup.Size = New System.Drawing.Size(101, 29)
        Me.chkNotSend_bigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkNotSend_bigup.TabIndex = 123
        Me.chkNotSend_bigup.Text = "미전송리스트"
        '
        'dtpEYmd_bigup
        '
        '
        '
        '
        Me.dtpEYmd_bigup.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEYmd_bigup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpEYmd_bigup.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEYmd_bigup.ButtonDropDown.Visible = True
        Me.dtpEYmd_bigup.IsPopupCalendarOpen = False
        Me.dtpEYmd_bigup.Location = New System.Drawing.Point(392, 7)
        '
        '
        '
        Me.dtpEYmd_bigup.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_bigup.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEYmd_bigup.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEYmd_bigup.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_bigup.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpEYmd_bigup.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEYmd_bigup.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEYmd_bigup.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEYmd_bigup.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_bigup.MonthCalendar.TodayButtonVisible = True
        Me.dtpEYmd_bigup.Name = "dtpEYmd_bigup"
        Me.dtpEYmd_bigup.Size = New System.Drawing.Size(118, 21)
        Me.dtpEYmd_bigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEYmd_bigup.TabIndex = 122
        '
        'dtpSYmd_bigup
        '
        '
        '
        '
        Me.dtpSYmd_bigup.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSYmd_bigup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpSYmd_bigup.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSYmd_bigup.ButtonDropDown.Visible = True
        Me.dtpSYmd_bigup.IsPopupCalendarOpen = False
        Me.dtpSYmd_bigup.Location = New System.Drawing.Point(273, 7)
        '
        '
        '
        Me.dtpSYmd_bigup.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_bigup.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSYmd_bigup.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSYmd_bigup.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_bigup.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpSYmd_bigup.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSYmd_bigup.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSYmd_bigup.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSYmd_bigup.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_bigup.MonthCalendar.TodayButtonVisible = True
        Me.dtpSYmd_bigup.Name = "dtpSYmd_bigup"
        Me.dtpSYmd_bigup.Size = New System.Drawing.Size(118, 21)
        Me.dtpSYmd_bigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSYmd_bigup.TabIndex = 121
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
        Me.LabelX2.Location = New System.Drawing.Point(192, 6)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(203, 25)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 120
        Me.LabelX2.Text = "진료기간"
        '
        'cmbsaup_bigup
        '
        Me.cmbsaup_bigup.DisplayMember = "saup"
        Me.cmbsaup_bigup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbsaup_bigup.DropDownColumns = "saup"
        Me.cmbsaup_bigup.DropDownColumnsHeaders = "사업자"
        Me.cmbsaup_bigup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsaup_bigup.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbsaup_bigup.FormattingEnabled = True
        Me.cmbsaup_bigup.ItemHeight = 17
        Me.cmbsaup_bigup.Location = New System.Drawing.Point(79, 5)
        Me.cmbsaup_bigup.Name = "cmbsaup_bigup"
        Me.cmbsaup_bigup.Size = New System.Drawing.Size(97, 23)
        Me.cmbsaup_bigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbsaup_bigup.TabIndex = 119
        Me.cmbsaup_bigup.ValueMember = "doctor_saup"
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
        Me.LabelX3.Location = New System.Drawing.Point(14, 6)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(193, 25)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 118
        Me.LabelX3.Text = "사업자"
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "비급여리스트"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.pnlChasu)
        Me.SuperTabControlPanel3.Controls.Add(Me.sprGi)
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1102, 756)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'pnlChasu
        '
        Me.pnlChasu.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlChasu.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlChasu.Controls.Add(Me.Panel6)
        Me.pnlChasu.Controls.Add(Me.Panel5)
        Me.pnlChasu.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlChasu.Location = New System.Drawing.Point(366, 36)
        Me.pnlChasu.Name = "pnlChasu"
        Me.pnlChasu.Size = New System.Drawing.Size(733, 284)
        '
        '
        '
        Me.pnlChasu.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlChasu.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlChasu.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlChasu.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlChasu.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlChasu.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlChasu.Style.GradientAngle = 90
        Me.pnlChasu.TabIndex = 3
        Me.pnlChasu.Text = "PanelEx1"
        Me.pnlChasu.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.sprList)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 39)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(733, 245)
        Me.Panel6.TabIndex = 1
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0, "
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.Location = New System.Drawing.Point(0, 0)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(733, 245)
        Me.sprList.TabIndex = 0
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        '  Formula Extensions are not supported inside of MultiSheetExtenders.
        '  Please manually re-enable formula extensions if needed.
        '  Create Formula Extension...
        '  Parsing Formulas...
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 28
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "완료"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차수"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "유형"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "청구단위"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "청구구분"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "외/입"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "장기요양"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "    수진자      총   액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "  요양비용    총     액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "본인부담금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "청구금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "     장애인       의료비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "지원금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "상한초과금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "시작일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "종료일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "청구번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "접수번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "접수일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "사용자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "최초검색일시"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "Auto"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "cl_yh"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "cl_saup"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "cl_ym"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "cl_sde"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "cl_gubun"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        CheckBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprList_Sheet1.Columns.Get(0).Label = "C"
        Me.sprList_Sheet1.Columns.Get(0).Width = 21.0!
        TextCellType1.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Label = "완료"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 30.0!
        TextCellType2.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "차수"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 30.0!
        TextCellType3.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(3).Label = "유형"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 107.0!
        TextCellType4.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(4).Label = "청구단위"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 80.0!
        TextCellType5.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(5).Label = "청구구분"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 80.0!
        TextCellType6.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Label = "외/입"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Width = 40.0!
        TextCellType7.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Label = "장기요양"
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Width = 30.0!
        TextCellType8.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(8).Label = "    수진자      총   액"
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Width = 80.0!
        TextCellType9.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(9).Label = "  요양비용    총     액"
        Me.sprList_Sheet1.Columns.Get(9).Locked = True
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Width = 80.0!
        TextCellType10.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.sprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(10).Label = "본인부담금"
        Me.sprList_Sheet1.Columns.Get(10).Locked = True
        Me.sprList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(10).Width = 80.0!
        TextCellType11.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.sprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(11).Label = "청구금액"
        Me.sprList_Sheet1.Columns.Get(11).Locked = True
        Me.sprList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).Width = 80.0!
        TextCellType12.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(12).CellType = TextCellType12
        Me.sprList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(12).Label = "     장애인       의료비"
        Me.sprList_Sheet1.Columns.Get(12).Locked = True
        Me.sprList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(12).Width = 80.0!
        TextCellType13.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(13).CellType = TextCellType13
        Me.sprList_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(13).Label = "지원금"
        Me.sprList_Sheet1.Columns.Get(13).Locked = True
        Me.sprList_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(13).Width = 80.0!
        TextCellType14.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(14).CellType = TextCellType14
        Me.sprList_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(14).Label = "상한초과금"
        Me.sprList_Sheet1.Columns.Get(14).Locked = True
        Me.sprList_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(14).Width = 80.0!
        TextCellType15.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(15).CellType = TextCellType15
        Me.sprList_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(15).Label = "시작일자"
        Me.sprList_Sheet1.Columns.Get(15).Locked = True
        Me.sprList_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(15).Width = 80.0!
        TextCellType16.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(16).CellType = TextCellType16
        Me.sprList_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(16).Label = "종료일자"
        Me.sprList_Sheet1.Columns.Get(16).Locked = True
        Me.sprList_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(16).Width = 80.0!
        TextCellType17.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(17).CellType = TextCellType17
        Me.sprList_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(17).Label = "청구번호"
        Me.sprList_Sheet1.Columns.Get(17).Locked = True
        Me.sprList_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(17).Width = 80.0!
        TextCellType18.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(18).CellType = TextCellType18
        Me.sprList_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(18).Label = "접수번호"
        Me.sprList_Sheet1.Columns.Get(18).Locked = True
        Me.sprList_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(18).Width = 80.0!
        TextCellType19.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(19).CellType = TextCellType19
        Me.sprList_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(19).Label = "접수일자"
        Me.sprList_Sheet1.Columns.Get(19).Locked = True
        Me.sprList_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(19).Width = 120.0!
        TextCellType20.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(20).CellType = TextCellType20
        Me.sprList_Sheet1.Columns.Get(20).Label = "사용자"
        Me.sprList_Sheet1.Columns.Get(20).Locked = True
        TextCellType21.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(21).CellType = TextCellType21
        Me.sprList_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(21).Label = "최초검색일시"
        Me.sprList_Sheet1.Columns.Get(21).Locked = True
        Me.sprList_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(21).Width = 120.0!
        TextCellType22.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(22).CellType = TextCellType22
        Me.sprList_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(22).Label = "Auto"
        Me.sprList_Sheet1.Columns.Get(22).Locked = True
        Me.sprList_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType23.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(23).CellType = TextCellType23
        Me.sprList_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(23).Label = "cl_yh"
        Me.sprList_Sheet1.Columns.Get(23).Locked = True
        Me.sprList_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType24.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(24).CellType = TextCellType24
        Me.sprList_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(24).Label = "cl_saup"
        Me.sprList_Sheet1.Columns.Get(24).Locked = True
        Me.sprList_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType25.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(25).CellType = TextCellType25
        Me.sprList_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(25).Label = "cl_ym"
        Me.sprList_Sheet1.Columns.Get(25).Locked = True
        Me.sprList_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType26.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(26).CellType = TextCellType26
        Me.sprList_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(26).Label = "cl_sde"
        Me.sprList_Sheet1.Columns.Get(26).Locked = True
        Me.sprList_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType27.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.sprList_Sheet1.Columns.Get(27).CellType = TextCellType27
        Me.sprList_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(27).Label = "cl_gubun"
        Me.sprList_Sheet1.Columns.Get(27).Locked = True
        Me.sprList_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.Rows.Default.Height = 23.0!
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblcym)
        Me.Panel5.Controls.Add(Me.lblTitle)
        Me.Panel5.Controls.Add(Me.btnEnd)
        Me.Panel5.Controls.Add(Me.btnSelect)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(733, 39)
        Me.Panel5.TabIndex = 0
        '
        'lblcym
        '
        Me.lblcym.AutoSize = True
        Me.lblcym.Location = New System.Drawing.Point(338, 13)
        Me.lblcym.Name = "lblcym"
        Me.lblcym.Size = New System.Drawing.Size(42, 12)
        Me.lblcym.TabIndex = 3
        Me.lblcym.Text = "Label3"
        Me.lblcym.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(18, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(60, 16)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Label2"
        '
        'btnEnd
        '
        Me.btnEnd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEnd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnEnd.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(674, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(53, 32)
        Me.btnEnd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnEnd.TabIndex = 1
        Me.btnEnd.Text = "종료"
        Me.btnEnd.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'btnSelect
        '
        Me.btnSelect.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSelect.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSelect.Location = New System.Drawing.Point(618, 4)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(53, 32)
        Me.btnSelect.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "확인"
        '
        'sprGi
        '
        Me.sprGi.AccessibleDescription = "sprGi, Sheet1, Row 0, Column 0"

    End Sub


End Class
