Partial Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType15 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.shtTitle = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tabsetting = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprSn = New FarPoint.Win.Spread.FpSpread()
        Me.sprSn_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnOk_sunap = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSend_sunap = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExcel_sunap = New DevComponents.DotNetBar.ButtonItem()
        Me.chkNotSend_sunap = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpEYmd_sunap = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpSYmd_sunap = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSaup_sunap = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlSn = New DevComponents.DotNetBar.PanelEx()
        Me.sprAcct = New FarPoint.Win.Spread.FpSpread()
        Me.sprAcct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.txtcomment5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.cmbcomment4 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.cmbcomment3 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.cmbcomment2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.cmbcomment1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.txtnum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbBigup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblBigup = New DevComponents.DotNetBar.LabelX()
        Me.txtminus = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmblogic = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.cmbdept0 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.cmbtrcode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.cmbdrcr = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.cmbcode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.cmbYuhyung = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.cmbweibgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.cmbfield = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.pnlBigup = New DevComponents.DotNetBar.PanelEx()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprBigupList = New FarPoint.Win.Spread.FpSpread()
        Me.sprBigupList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lblys = New DevComponents.DotNetBar.LabelX()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btnBigup = New DevComponents.DotNetBar.ButtonX()
        Me.cmbdept1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.pnlSaupkiho = New DevComponents.DotNetBar.PanelEx()
        Me.sprSaupKiho = New FarPoint.Win.Spread.FpSpread()
        Me.sprSaupKiho_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.cmbCode1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCode2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmbgubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ItemPanel4 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnBase = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSave_setup = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDel_setup = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSaup_setup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprBigup = New FarPoint.Win.Spread.FpSpread()
        Me.sprBigup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlChart = New DevComponents.DotNetBar.PanelEx()
        Me.lblSuname = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.ItemPanel2 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnOk_bigup = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSend_bigup = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExcel_bigup = New DevComponents.DotNetBar.ButtonItem()
        Me.chkNotSend_bigup = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpEYmd_bigup = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpSYmd_bigup = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cmbsaup_bigup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlChasu = New DevComponents.DotNetBar.PanelEx()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblcym = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnEnd = New DevComponents.DotNetBar.ButtonX()
        Me.btnSelect = New DevComponents.DotNetBar.ButtonX()
        Me.sprGi = New FarPoint.Win.Spread.FpSpread()
        Me.sprGi_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dtpYmd_chunggu = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnChasu = New DevComponents.DotNetBar.ButtonX()
        Me.ItemPanel3 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnOk_chunggu = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSend_chunggu = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExcel_chunggu = New DevComponents.DotNetBar.ButtonItem()
        Me.chkNotSend_chunggu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cmbsaup_chunggu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.tabsetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabsetting.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.sprSn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSn_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dtpEYmd_sunap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSYmd_sunap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.pnlSn.SuspendLayout()
        CType(Me.sprAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAcct_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.pnlBigup.SuspendLayout()
        CType(Me.sprBigupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBigupList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.pnlSaupkiho.SuspendLayout()
        CType(Me.sprSaupKiho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSaupKiho_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprBigup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBigup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.pnlChart.SuspendLayout()
        CType(Me.dtpEYmd_bigup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSYmd_bigup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.pnlChasu.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.sprGi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprGi_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.dtpYmd_chunggu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.shtTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1102, 54)
        Me.Panel1.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1004, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(98, 54)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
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
        Me.shtTitle.Size = New System.Drawing.Size(151, 20)
        Me.shtTitle.TabIndex = 0
        Me.shtTitle.Text = "회계 연동 관리"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tabsetting)
        Me.SplitContainer1.Size = New System.Drawing.Size(1102, 841)
        Me.SplitContainer1.SplitterDistance = 54
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 2
        '
        'tabsetting
        '
        '
        '
        '
        Me.tabsetting.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabsetting.ControlBox.MenuBox.Name = ""
        Me.tabsetting.ControlBox.Name = ""
        Me.tabsetting.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabsetting.ControlBox.MenuBox, Me.tabsetting.ControlBox.CloseBox})
        Me.tabsetting.Controls.Add(Me.SuperTabControlPanel1)
        Me.tabsetting.Controls.Add(Me.SuperTabControlPanel4)
        Me.tabsetting.Controls.Add(Me.SuperTabControlPanel3)
        Me.tabsetting.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabsetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsetting.Location = New System.Drawing.Point(0, 0)
        Me.tabsetting.Name = "tabsetting"
        Me.tabsetting.ReorderTabsEnabled = True
        Me.tabsetting.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabsetting.SelectedTabIndex = 0
        Me.tabsetting.Size = New System.Drawing.Size(1102, 784)
        Me.tabsetting.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tabsetting.TabIndex = 0
        Me.tabsetting.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.SuperTabItem3, Me.SuperTabItem4})
        Me.tabsetting.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.sprSn)
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1102, 759)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'sprSn
        '
        Me.sprSn.AccessibleDescription = "sprSn, Sheet1, Row 0, Column 0, "
        Me.sprSn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSn.Location = New System.Drawing.Point(0, 36)
        Me.sprSn.Name = "sprSn"
        Me.sprSn.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSn_Sheet1})
        Me.sprSn.Size = New System.Drawing.Size(1102, 723)
        Me.sprSn.TabIndex = 1
        '
        'sprSn_Sheet1
        '
        Me.sprSn_Sheet1.Reset()
        Me.sprSn_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSn_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSn_Sheet1.ColumnCount = 20
        Me.sprSn_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSn_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수납일자"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "영수번호"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "차트번호"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "유형"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "성명"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "수납구분"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "마감구분"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "현금"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "현금영수증"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "카드"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "할인"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "미수금"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "통장입금"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "생활유지비"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "시작일자"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "종료일자"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "사업"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "외/입"
        Me.sprSn_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "snAuto"
        Me.sprSn_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSn_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        CheckBoxCellType15.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(0).CellType = CheckBoxCellType15
        Me.sprSn_Sheet1.Columns.Get(0).Label = "C"
        Me.sprSn_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprSn_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprSn_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSn_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(1).Label = "수납일자"
        Me.sprSn_Sheet1.Columns.Get(1).Locked = True
        Me.sprSn_Sheet1.Columns.Get(1).Tag = "수납일자"
        Me.sprSn_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprSn_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprSn_Sheet1.Columns.Get(2).Label = "영수번호"
        Me.sprSn_Sheet1.Columns.Get(2).Locked = True
        Me.sprSn_Sheet1.Columns.Get(2).Width = 2.0!
        Me.sprSn_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprSn_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(3).Label = "차트번호"
        Me.sprSn_Sheet1.Columns.Get(3).Locked = True
        Me.sprSn_Sheet1.Columns.Get(3).Tag = "차트번호"
        Me.sprSn_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(3).Width = 70.0!
        Me.sprSn_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprSn_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSn_Sheet1.Columns.Get(4).Label = "유형"
        Me.sprSn_Sheet1.Columns.Get(4).Locked = True
        Me.sprSn_Sheet1.Columns.Get(4).Tag = "유형"
        Me.sprSn_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(4).Width = 42.0!
        Me.sprSn_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprSn_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSn_Sheet1.Columns.Get(5).Label = "성명"
        Me.sprSn_Sheet1.Columns.Get(5).Locked = True
        Me.sprSn_Sheet1.Columns.Get(5).Tag = "성명"
        Me.sprSn_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(5).Width = 80.0!
        Me.sprSn_Sheet1.Columns.Get(6).CellType = TextCellType18
        Me.sprSn_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(6).Label = "수납구분"
        Me.sprSn_Sheet1.Columns.Get(6).Locked = True
        Me.sprSn_Sheet1.Columns.Get(6).Tag = "수납구분"
        Me.sprSn_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(6).Width = 33.0!
        Me.sprSn_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprSn_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(7).Label = "마감구분"
        Me.sprSn_Sheet1.Columns.Get(7).Locked = True
        Me.sprSn_Sheet1.Columns.Get(7).Tag = "마감구분"
        Me.sprSn_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(7).Width = 33.0!
        TextCellType8.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprSn_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(8).Label = "현금"
        Me.sprSn_Sheet1.Columns.Get(8).Locked = True
        Me.sprSn_Sheet1.Columns.Get(8).Tag = "현금"
        Me.sprSn_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(8).Width = 80.0!
        TextCellType9.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprSn_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(9).Label = "현금영수증"
        Me.sprSn_Sheet1.Columns.Get(9).Locked = True
        Me.sprSn_Sheet1.Columns.Get(9).Tag = "현금영수증"
        Me.sprSn_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(9).Width = 80.0!
        TextCellType10.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.sprSn_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(10).Label = "카드"
        Me.sprSn_Sheet1.Columns.Get(10).Locked = True
        Me.sprSn_Sheet1.Columns.Get(10).Tag = "카드"
        Me.sprSn_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(10).Width = 80.0!
        TextCellType11.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.sprSn_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(11).Label = "할인"
        Me.sprSn_Sheet1.Columns.Get(11).Locked = True
        Me.sprSn_Sheet1.Columns.Get(11).Tag = "할인"
        Me.sprSn_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(11).Width = 80.0!
        TextCellType19.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(12).CellType = TextCellType19
        Me.sprSn_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(12).Label = "미수금"
        Me.sprSn_Sheet1.Columns.Get(12).Locked = True
        Me.sprSn_Sheet1.Columns.Get(12).Tag = "미수금"
        Me.sprSn_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(12).Width = 80.0!
        TextCellType12.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(13).CellType = TextCellType12
        Me.sprSn_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(13).Label = "통장입금"
        Me.sprSn_Sheet1.Columns.Get(13).Locked = True
        Me.sprSn_Sheet1.Columns.Get(13).Tag = "통장입금"
        Me.sprSn_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(13).Width = 80.0!
        TextCellType13.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(14).CellType = TextCellType13
        Me.sprSn_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSn_Sheet1.Columns.Get(14).Label = "생활유지비"
        Me.sprSn_Sheet1.Columns.Get(14).Locked = True
        Me.sprSn_Sheet1.Columns.Get(14).Tag = "생활유지비"
        Me.sprSn_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(14).Width = 80.0!
        TextCellType14.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(15).CellType = TextCellType14
        Me.sprSn_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(15).Label = "시작일자"
        Me.sprSn_Sheet1.Columns.Get(15).Locked = True
        Me.sprSn_Sheet1.Columns.Get(15).Tag = "시작일자"
        Me.sprSn_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(15).Width = 80.0!
        TextCellType15.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(16).CellType = TextCellType15
        Me.sprSn_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(16).Label = "종료일자"
        Me.sprSn_Sheet1.Columns.Get(16).Locked = True
        Me.sprSn_Sheet1.Columns.Get(16).Tag = "종료일자"
        Me.sprSn_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.Columns.Get(16).Width = 80.0!
        TextCellType16.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(17).CellType = TextCellType16
        Me.sprSn_Sheet1.Columns.Get(17).Label = "사업"
        Me.sprSn_Sheet1.Columns.Get(17).Locked = True
        Me.sprSn_Sheet1.Columns.Get(17).Tag = "사업"
        TextCellType17.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(18).CellType = TextCellType17
        Me.sprSn_Sheet1.Columns.Get(18).Label = "외/입"
        Me.sprSn_Sheet1.Columns.Get(18).Locked = True
        Me.sprSn_Sheet1.Columns.Get(18).Tag = "외/입"
        Me.sprSn_Sheet1.Columns.Get(18).Width = 42.0!
        TextCellType20.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Top)
        Me.sprSn_Sheet1.Columns.Get(19).CellType = TextCellType20
        Me.sprSn_Sheet1.Columns.Get(19).Label = "snAuto"
        Me.sprSn_Sheet1.Columns.Get(19).Locked = True
        Me.sprSn_Sheet1.Columns.Get(19).Tag = "snAuto"
        Me.sprSn_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.DefaultStyle.Locked = False
        Me.sprSn_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSn_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSn_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprSn_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSn_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSn_Sheet1.Rows.Default.Height = 23.0!
        Me.sprSn_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSn_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSn_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSn_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.ItemPanel1)
        Me.Panel2.Controls.Add(Me.chkNotSend_sunap)
        Me.Panel2.Controls.Add(Me.dtpEYmd_sunap)
        Me.Panel2.Controls.Add(Me.dtpSYmd_sunap)
        Me.Panel2.Controls.Add(Me.LabelX1)
        Me.Panel2.Controls.Add(Me.cmbSaup_sunap)
        Me.Panel2.Controls.Add(Me.LabelX5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1102, 36)
        Me.Panel2.TabIndex = 0
        '
        'ItemPanel1
        '
        '
        '
        '
        Me.ItemPanel1.BackgroundStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel1.BackgroundStyle.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel1.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel1.ContainerControlProcessDialogKey = True
        Me.ItemPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ItemPanel1.DragDropSupport = True
        Me.ItemPanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOk_sunap, Me.btnSend_sunap, Me.btnExcel_sunap})
        Me.ItemPanel1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel1.Location = New System.Drawing.Point(886, 0)
        Me.ItemPanel1.Name = "ItemPanel1"
        Me.ItemPanel1.Size = New System.Drawing.Size(216, 36)
        Me.ItemPanel1.TabIndex = 1
        Me.ItemPanel1.Text = "ItemPanel1"
        '
        'btnOk_sunap
        '
        Me.btnOk_sunap.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnOk_sunap.Name = "btnOk_sunap"
        Me.btnOk_sunap.Symbol = ChrW(&HF144)
        Me.btnOk_sunap.Tag = "0"
        Me.btnOk_sunap.Text = "조회"
        '
        'btnSend_sunap
        '
        Me.btnSend_sunap.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSend_sunap.Name = "btnSend_sunap"
        Me.btnSend_sunap.Symbol = ChrW(&HF0A9)
        Me.btnSend_sunap.Text = "전송"
        '
        'btnExcel_sunap
        '
        Me.btnExcel_sunap.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExcel_sunap.Name = "btnExcel_sunap"
        Me.btnExcel_sunap.Symbol = ChrW(&HF1C3)
        Me.btnExcel_sunap.Tag = "0"
        Me.btnExcel_sunap.Text = "엑셀"
        '
        'chkNotSend_sunap
        '
        '
        '
        '
        Me.chkNotSend_sunap.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotSend_sunap.Checked = True
        Me.chkNotSend_sunap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNotSend_sunap.CheckValue = "Y"
        Me.chkNotSend_sunap.Location = New System.Drawing.Point(553, 9)
        Me.chkNotSend_sunap.Name = "chkNotSend_sunap"
        Me.chkNotSend_sunap.Size = New System.Drawing.Size(100, 18)
        Me.chkNotSend_sunap.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.chkNotSend_sunap.TabIndex = 123
        Me.chkNotSend_sunap.Text = "미전송리스트"
        '
        'dtpEYmd_sunap
        '
        '
        '
        '
        Me.dtpEYmd_sunap.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEYmd_sunap.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_sunap.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEYmd_sunap.ButtonDropDown.Visible = True
        Me.dtpEYmd_sunap.IsPopupCalendarOpen = False
        Me.dtpEYmd_sunap.Location = New System.Drawing.Point(427, 7)
        '
        '
        '
        Me.dtpEYmd_sunap.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_sunap.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEYmd_sunap.MonthCalendar.ClearButtonVisible = True
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEYmd_sunap.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_sunap.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        Me.dtpEYmd_sunap.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEYmd_sunap.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEYmd_sunap.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEYmd_sunap.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd_sunap.MonthCalendar.TodayButtonVisible = True
        Me.dtpEYmd_sunap.Name = "dtpEYmd_sunap"
        Me.dtpEYmd_sunap.Size = New System.Drawing.Size(118, 21)
        Me.dtpEYmd_sunap.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.dtpEYmd_sunap.TabIndex = 122
        '
        'dtpSYmd_sunap
        '
        '
        '
        '
        Me.dtpSYmd_sunap.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSYmd_sunap.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_sunap.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSYmd_sunap.ButtonDropDown.Visible = True
        Me.dtpSYmd_sunap.IsPopupCalendarOpen = False
        Me.dtpSYmd_sunap.Location = New System.Drawing.Point(306, 7)
        '
        '
        '
        Me.dtpSYmd_sunap.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_sunap.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSYmd_sunap.MonthCalendar.ClearButtonVisible = True
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSYmd_sunap.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_sunap.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        Me.dtpSYmd_sunap.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSYmd_sunap.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSYmd_sunap.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSYmd_sunap.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd_sunap.MonthCalendar.TodayButtonVisible = True
        Me.dtpSYmd_sunap.Name = "dtpSYmd_sunap"
        Me.dtpSYmd_sunap.Size = New System.Drawing.Size(118, 21)
        Me.dtpSYmd_sunap.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.dtpSYmd_sunap.TabIndex = 121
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
        Me.LabelX1.Location = New System.Drawing.Point(225, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(203, 25)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 120
        Me.LabelX1.Text = "수납기간"
        '
        'cmbSaup_sunap
        '
        Me.cmbSaup_sunap.DisplayMember = "saup"
        Me.cmbSaup_sunap.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSaup_sunap.DropDownColumns = "saup"
        Me.cmbSaup_sunap.DropDownColumnsHeaders = "사업자"
        Me.cmbSaup_sunap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaup_sunap.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbSaup_sunap.FormattingEnabled = True
        Me.cmbSaup_sunap.ItemHeight = 17
        Me.cmbSaup_sunap.Location = New System.Drawing.Point(79, 5)
        Me.cmbSaup_sunap.Name = "cmbSaup_sunap"
        Me.cmbSaup_sunap.Size = New System.Drawing.Size(124, 23)
        Me.cmbSaup_sunap.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbSaup_sunap.TabIndex = 119
        Me.cmbSaup_sunap.ValueMember = "doctor_saup"
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(14, 6)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(193, 25)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 118
        Me.LabelX5.Text = "사업자"
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "수납리스트"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.pnlSn)
        Me.SuperTabControlPanel4.Controls.Add(Me.pnlBigup)
        Me.SuperTabControlPanel4.Controls.Add(Me.pnlSaupkiho)
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel7)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1102, 756)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'pnlSn
        '
        Me.pnlSn.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlSn.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.pnlSn.Controls.Add(Me.sprAcct)
        Me.pnlSn.Controls.Add(Me.Panel8)
        Me.pnlSn.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlSn.Location = New System.Drawing.Point(41, 383)
        Me.pnlSn.Name = "pnlSn"
        Me.pnlSn.Size = New System.Drawing.Size(960, 285)
        Me.pnlSn.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlSn.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlSn.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlSn.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlSn.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlSn.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlSn.Style.GradientAngle = 90
        Me.pnlSn.TabIndex = 4
        Me.pnlSn.Text = "PanelEx2"
        '
        'sprAcct
        '
        Me.sprAcct.AccessibleDescription = "sprAcct, Sheet1, Row 0, Column 0, "
        Me.sprAcct.Location = New System.Drawing.Point(23, 178)
        Me.sprAcct.Name = "sprAcct"
        Me.sprAcct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAcct_Sheet1})
        Me.sprAcct.Size = New System.Drawing.Size(907, 63)
        Me.sprAcct.TabIndex = 1
        '
        'sprAcct_Sheet1
        '
        Me.sprAcct_Sheet1.Reset()
        Me.sprAcct_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAcct_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAcct_Sheet1.ColumnCount = 24
        Me.sprAcct_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprAcct_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        InitializeSettingsEditor()
        InitializeSettingsTab()
        InitializeBigupTab()
        InitializeChungguTab()
    End Sub

End Class
