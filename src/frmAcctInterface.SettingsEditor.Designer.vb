Partial Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeSettingsEditor()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()

        Me.sprAcct_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "외/입"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "유형"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "계정코드"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "차대구분"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "비급여코드"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "순번"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "거래처코드"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "거래처명"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "부서코드"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "부서명"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Minus"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "적요1"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "적요2"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "적요3"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "적요4"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "적요5"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "전표구분"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "적요코드1"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "적요코드2"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "적요코드3"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "적요코드4"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "자보산재"
        Me.sprAcct_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "yuh"
        Me.sprAcct_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprAcct_Sheet1.Columns.Get(0).CellType = TextCellType25
        Me.sprAcct_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprAcct_Sheet1.Columns.Get(0).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(0).Width = 146.0!
        Me.sprAcct_Sheet1.Columns.Get(1).CellType = TextCellType26
        Me.sprAcct_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(1).Label = "외/입"
        Me.sprAcct_Sheet1.Columns.Get(1).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(1).Width = 51.0!
        Me.sprAcct_Sheet1.Columns.Get(2).CellType = TextCellType27
        Me.sprAcct_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(2).Label = "유형"
        Me.sprAcct_Sheet1.Columns.Get(2).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(2).Width = 52.0!
        Me.sprAcct_Sheet1.Columns.Get(3).CellType = TextCellType28
        Me.sprAcct_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(3).Label = "계정코드"
        Me.sprAcct_Sheet1.Columns.Get(3).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(3).Width = 70.0!
        Me.sprAcct_Sheet1.Columns.Get(4).CellType = TextCellType29
        Me.sprAcct_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(4).Label = "차대구분"
        Me.sprAcct_Sheet1.Columns.Get(4).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(5).CellType = TextCellType30
        Me.sprAcct_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(5).Label = "비급여코드"
        Me.sprAcct_Sheet1.Columns.Get(5).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprAcct_Sheet1.Columns.Get(6).CellType = TextCellType31
        Me.sprAcct_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(6).Label = "순번"
        Me.sprAcct_Sheet1.Columns.Get(6).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(6).Width = 55.0!
        Me.sprAcct_Sheet1.Columns.Get(7).CellType = TextCellType32
        Me.sprAcct_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(7).Label = "거래처코드"
        Me.sprAcct_Sheet1.Columns.Get(7).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(7).Width = 90.0!
        Me.sprAcct_Sheet1.Columns.Get(8).CellType = TextCellType33
        Me.sprAcct_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(8).Label = "거래처명"
        Me.sprAcct_Sheet1.Columns.Get(8).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(8).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(9).CellType = TextCellType34
        Me.sprAcct_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(9).Label = "부서코드"
        Me.sprAcct_Sheet1.Columns.Get(9).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprAcct_Sheet1.Columns.Get(10).CellType = TextCellType35
        Me.sprAcct_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(10).Label = "부서명"
        Me.sprAcct_Sheet1.Columns.Get(10).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(10).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(11).CellType = TextCellType36
        Me.sprAcct_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(11).Label = "Minus"
        Me.sprAcct_Sheet1.Columns.Get(11).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(11).Width = 43.0!
        Me.sprAcct_Sheet1.Columns.Get(12).CellType = TextCellType37
        Me.sprAcct_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(12).Label = "적요1"
        Me.sprAcct_Sheet1.Columns.Get(12).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(12).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(13).CellType = TextCellType38
        Me.sprAcct_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(13).Label = "적요2"
        Me.sprAcct_Sheet1.Columns.Get(13).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(13).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(14).CellType = TextCellType39
        Me.sprAcct_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(14).Label = "적요3"
        Me.sprAcct_Sheet1.Columns.Get(14).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(14).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(15).CellType = TextCellType40
        Me.sprAcct_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(15).Label = "적요4"
        Me.sprAcct_Sheet1.Columns.Get(15).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(15).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(16).CellType = TextCellType41
        Me.sprAcct_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(16).Label = "적요5"
        Me.sprAcct_Sheet1.Columns.Get(16).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(16).Width = 150.0!
        Me.sprAcct_Sheet1.Columns.Get(17).CellType = TextCellType42
        Me.sprAcct_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(17).Label = "전표구분"
        Me.sprAcct_Sheet1.Columns.Get(17).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(18).CellType = TextCellType43
        Me.sprAcct_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(18).Label = "적요코드1"
        Me.sprAcct_Sheet1.Columns.Get(18).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(19).CellType = TextCellType44
        Me.sprAcct_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(19).Label = "적요코드2"
        Me.sprAcct_Sheet1.Columns.Get(19).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(20).CellType = TextCellType45
        Me.sprAcct_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(20).Label = "적요코드3"
        Me.sprAcct_Sheet1.Columns.Get(20).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(21).CellType = TextCellType46
        Me.sprAcct_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(21).Label = "적요코드4"
        Me.sprAcct_Sheet1.Columns.Get(21).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(22).CellType = TextCellType47
        Me.sprAcct_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(22).Label = "자보산재"
        Me.sprAcct_Sheet1.Columns.Get(22).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.Columns.Get(23).CellType = TextCellType48
        Me.sprAcct_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAcct_Sheet1.Columns.Get(23).Label = "yuh"
        Me.sprAcct_Sheet1.Columns.Get(23).Locked = True
        Me.sprAcct_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.DefaultStyle.Locked = False
        Me.sprAcct_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprAcct_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprAcct_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprAcct_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAcct_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprAcct_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAcct_Sheet1.SheetCornerStyle.Locked = False
        Me.sprAcct_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAcct_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.LabelX25)
        Me.Panel8.Controls.Add(Me.txtcomment5)
        Me.Panel8.Controls.Add(Me.LabelX24)
        Me.Panel8.Controls.Add(Me.cmbcomment4)
        Me.Panel8.Controls.Add(Me.LabelX20)
        Me.Panel8.Controls.Add(Me.cmbcomment3)
        Me.Panel8.Controls.Add(Me.LabelX21)
        Me.Panel8.Controls.Add(Me.cmbcomment2)
        Me.Panel8.Controls.Add(Me.LabelX22)
        Me.Panel8.Controls.Add(Me.cmbcomment1)
        Me.Panel8.Controls.Add(Me.LabelX23)
        Me.Panel8.Controls.Add(Me.txtnum)
        Me.Panel8.Controls.Add(Me.cmbBigup)
        Me.Panel8.Controls.Add(Me.lblBigup)
        Me.Panel8.Controls.Add(Me.txtminus)
        Me.Panel8.Controls.Add(Me.cmblogic)
        Me.Panel8.Controls.Add(Me.LabelX16)
        Me.Panel8.Controls.Add(Me.LabelX17)
        Me.Panel8.Controls.Add(Me.cmbdept0)
        Me.Panel8.Controls.Add(Me.LabelX18)
        Me.Panel8.Controls.Add(Me.cmbtrcode)
        Me.Panel8.Controls.Add(Me.LabelX19)
        Me.Panel8.Controls.Add(Me.LabelX15)
        Me.Panel8.Controls.Add(Me.cmbdrcr)
        Me.Panel8.Controls.Add(Me.LabelX14)
        Me.Panel8.Controls.Add(Me.cmbcode)
        Me.Panel8.Controls.Add(Me.LabelX13)
        Me.Panel8.Controls.Add(Me.cmbYuhyung)
        Me.Panel8.Controls.Add(Me.LabelX12)
        Me.Panel8.Controls.Add(Me.cmbweibgu)
        Me.Panel8.Controls.Add(Me.LabelX11)
        Me.Panel8.Controls.Add(Me.cmbfield)
        Me.Panel8.Controls.Add(Me.LabelX10)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(960, 160)
        Me.Panel8.TabIndex = 0
        '
        'LabelX25
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(694, 137)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(171, 18)
        Me.LabelX25.TabIndex = 156
        Me.LabelX25.Text = "( 적요의 맨 앞에 기입됨 )"
        '
        'txtcomment5
        '
        '
        '
        '
        Me.txtcomment5.Border.Class = "TextBoxBorder"
        Me.txtcomment5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtcomment5.Location = New System.Drawing.Point(694, 115)
        Me.txtcomment5.Name = "txtcomment5"
        Me.txtcomment5.PreventEnterBeep = True
        Me.txtcomment5.Size = New System.Drawing.Size(171, 21)
        Me.txtcomment5.TabIndex = 155
        '
        'LabelX24
        '
        Me.LabelX24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX24.ForeColor = System.Drawing.Color.Black
        Me.LabelX24.Location = New System.Drawing.Point(616, 116)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(85, 25)
        Me.LabelX24.Symbol = ""
        Me.LabelX24.SymbolSize = 10.0!
        Me.LabelX24.TabIndex = 154
        Me.LabelX24.Text = "적요5"
        '
        'cmbcomment4
        '
        Me.cmbcomment4.DisplayMember = "Text"
        Me.cmbcomment4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbcomment4.FormattingEnabled = True
        Me.cmbcomment4.ItemHeight = 15
        Me.cmbcomment4.Location = New System.Drawing.Point(694, 89)
        Me.cmbcomment4.Name = "cmbcomment4"
        Me.cmbcomment4.Size = New System.Drawing.Size(171, 21)
        Me.cmbcomment4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbcomment4.TabIndex = 153
        '
        'LabelX20
        '
        Me.LabelX20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX20.ForeColor = System.Drawing.Color.Black
        Me.LabelX20.Location = New System.Drawing.Point(616, 89)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(85, 25)
        Me.LabelX20.Symbol = ""
        Me.LabelX20.SymbolSize = 10.0!
        Me.LabelX20.TabIndex = 152
        Me.LabelX20.Text = "적요4"
        '
        'cmbcomment3
        '
        Me.cmbcomment3.DisplayMember = "Text"
        Me.cmbcomment3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbcomment3.FormattingEnabled = True
        Me.cmbcomment3.ItemHeight = 15
        Me.cmbcomment3.Location = New System.Drawing.Point(694, 63)
        Me.cmbcomment3.Name = "cmbcomment3"
        Me.cmbcomment3.Size = New System.Drawing.Size(171, 21)
        Me.cmbcomment3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbcomment3.TabIndex = 151
        '
        'LabelX21
        '
        Me.LabelX21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX21.ForeColor = System.Drawing.Color.Black
        Me.LabelX21.Location = New System.Drawing.Point(616, 63)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(85, 25)
        Me.LabelX21.Symbol = ""
        Me.LabelX21.SymbolSize = 10.0!
        Me.LabelX21.TabIndex = 150
        Me.LabelX21.Text = "적요3"
        '
        'cmbcomment2
        '
        Me.cmbcomment2.DisplayMember = "Text"
        Me.cmbcomment2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbcomment2.FormattingEnabled = True
        Me.cmbcomment2.ItemHeight = 15
        Me.cmbcomment2.Location = New System.Drawing.Point(694, 37)
        Me.cmbcomment2.Name = "cmbcomment2"
        Me.cmbcomment2.Size = New System.Drawing.Size(171, 21)
        Me.cmbcomment2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbcomment2.TabIndex = 149
        '
        'LabelX22
        '
        Me.LabelX22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX22.ForeColor = System.Drawing.Color.Black
        Me.LabelX22.Location = New System.Drawing.Point(616, 37)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(85, 25)
        Me.LabelX22.Symbol = ""
        Me.LabelX22.SymbolSize = 10.0!
        Me.LabelX22.TabIndex = 148
        Me.LabelX22.Text = "적요2"
        '
        'cmbcomment1
        '
        Me.cmbcomment1.DisplayMember = "Text"
        Me.cmbcomment1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbcomment1.FormattingEnabled = True
        Me.cmbcomment1.ItemHeight = 15
        Me.cmbcomment1.Location = New System.Drawing.Point(694, 12)
        Me.cmbcomment1.Name = "cmbcomment1"
        Me.cmbcomment1.Size = New System.Drawing.Size(171, 21)
        Me.cmbcomment1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbcomment1.TabIndex = 147
        '
        'LabelX23
        '
        Me.LabelX23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX23.ForeColor = System.Drawing.Color.Black
        Me.LabelX23.Location = New System.Drawing.Point(616, 12)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(85, 25)
        Me.LabelX23.Symbol = ""
        Me.LabelX23.SymbolSize = 10.0!
        Me.LabelX23.TabIndex = 146
        Me.LabelX23.Text = "적요1"
        '
        'txtnum
        '
        '
        '
        '
        Me.txtnum.Border.Class = "TextBoxBorder"
        Me.txtnum.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtnum.Location = New System.Drawing.Point(220, 115)
        Me.txtnum.Name = "txtnum"
        Me.txtnum.PreventEnterBeep = True
        Me.txtnum.Size = New System.Drawing.Size(50, 21)
        Me.txtnum.TabIndex = 145
        '
        'cmbBigup
        '
        Me.cmbBigup.DisplayMember = "Text"
        Me.cmbBigup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBigup.FormattingEnabled = True
        Me.cmbBigup.ItemHeight = 15
        Me.cmbBigup.Location = New System.Drawing.Point(378, 116)
        Me.cmbBigup.Name = "cmbBigup"
        Me.cmbBigup.Size = New System.Drawing.Size(212, 21)
        Me.cmbBigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbBigup.TabIndex = 144
        Me.cmbBigup.Visible = False
        '
        'lblBigup
        '
        Me.lblBigup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBigup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBigup.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBigup.ForeColor = System.Drawing.Color.Black
        Me.lblBigup.Location = New System.Drawing.Point(300, 116)
        Me.lblBigup.Name = "lblBigup"
        Me.lblBigup.Size = New System.Drawing.Size(85, 25)
        Me.lblBigup.Symbol = ""
        Me.lblBigup.SymbolSize = 10.0!
        Me.lblBigup.TabIndex = 143
        Me.lblBigup.Text = "비급여"
        Me.lblBigup.Visible = False
        '
        'txtminus
        '
        '
        '
        '
        Me.txtminus.Border.Class = "TextBoxBorder"
        Me.txtminus.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtminus.Location = New System.Drawing.Point(377, 64)
        Me.txtminus.Name = "txtminus"
        Me.txtminus.PreventEnterBeep = True
        Me.txtminus.Size = New System.Drawing.Size(47, 21)
        Me.txtminus.TabIndex = 142
        '
        'cmblogic
        '
        Me.cmblogic.DisplayMember = "Text"
        Me.cmblogic.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmblogic.FormattingEnabled = True
        Me.cmblogic.ItemHeight = 15
        Me.cmblogic.Location = New System.Drawing.Point(494, 65)
        Me.cmblogic.Name = "cmblogic"
        Me.cmblogic.Size = New System.Drawing.Size(96, 21)
        Me.cmblogic.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmblogic.TabIndex = 141
        '
        'LabelX16
        '
        Me.LabelX16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX16.ForeColor = System.Drawing.Color.Black
        Me.LabelX16.Location = New System.Drawing.Point(424, 64)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(70, 25)
        Me.LabelX16.Symbol = ""
        Me.LabelX16.SymbolSize = 10.0!
        Me.LabelX16.TabIndex = 140
        Me.LabelX16.Text = "전표구분"
        '
        'LabelX17
        '
        Me.LabelX17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX17.ForeColor = System.Drawing.Color.Black
        Me.LabelX17.Location = New System.Drawing.Point(300, 65)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(85, 25)
        Me.LabelX17.Symbol = ""
        Me.LabelX17.SymbolSize = 10.0!
        Me.LabelX17.TabIndex = 138
        Me.LabelX17.Text = "금액부호"
        '
        'cmbdept0
        '
        Me.cmbdept0.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbdept0.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdept0.DisplayMember = "Text"
        Me.cmbdept0.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbdept0.FormattingEnabled = True
        Me.cmbdept0.ItemHeight = 16
        Me.cmbdept0.Location = New System.Drawing.Point(378, 38)
        Me.cmbdept0.Name = "cmbdept0"
        Me.cmbdept0.Size = New System.Drawing.Size(212, 22)
        Me.cmbdept0.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbdept0.TabIndex = 137
        '
        'LabelX18
        '
        Me.LabelX18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX18.ForeColor = System.Drawing.Color.Black
        Me.LabelX18.Location = New System.Drawing.Point(300, 38)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(85, 25)
        Me.LabelX18.Symbol = ""
        Me.LabelX18.SymbolSize = 10.0!
        Me.LabelX18.TabIndex = 136
        Me.LabelX18.Text = "부서코드"
        '
        'cmbtrcode
        '
        Me.cmbtrcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbtrcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbtrcode.DisplayMember = "Text"
        Me.cmbtrcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbtrcode.FormattingEnabled = True
        Me.cmbtrcode.ItemHeight = 16
        Me.cmbtrcode.Location = New System.Drawing.Point(378, 12)
        Me.cmbtrcode.Name = "cmbtrcode"
        Me.cmbtrcode.Size = New System.Drawing.Size(212, 22)
        Me.cmbtrcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbtrcode.TabIndex = 135
        '
        'LabelX19
        '
        Me.LabelX19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX19.ForeColor = System.Drawing.Color.Black
        Me.LabelX19.Location = New System.Drawing.Point(300, 12)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(85, 25)
        Me.LabelX19.Symbol = ""
        Me.LabelX19.SymbolSize = 10.0!
        Me.LabelX19.TabIndex = 134
        Me.LabelX19.Text = "거래처코드"
        '
        'LabelX15
        '
        Me.LabelX15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX15.ForeColor = System.Drawing.Color.Black
        Me.LabelX15.Location = New System.Drawing.Point(169, 116)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(52, 25)
        Me.LabelX15.Symbol = ""
        Me.LabelX15.SymbolSize = 10.0!
        Me.LabelX15.TabIndex = 132
        Me.LabelX15.Text = "순번"
        '
        'cmbdrcr
        '
        Me.cmbdrcr.DisplayMember = "Text"
        Me.cmbdrcr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbdrcr.FormattingEnabled = True
        Me.cmbdrcr.ItemHeight = 15
        Me.cmbdrcr.Location = New System.Drawing.Point(101, 116)
        Me.cmbdrcr.Name = "cmbdrcr"
        Me.cmbdrcr.Size = New System.Drawing.Size(66, 21)
        Me.cmbdrcr.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbdrcr.TabIndex = 131
        '
        'LabelX14
        '
        Me.LabelX14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX14.ForeColor = System.Drawing.Color.Black
        Me.LabelX14.Location = New System.Drawing.Point(23, 116)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(85, 25)
        Me.LabelX14.Symbol = ""
        Me.LabelX14.SymbolSize = 10.0!
        Me.LabelX14.TabIndex = 130
        Me.LabelX14.Text = "차대구분"
        '
        'cmbcode
        '
        Me.cmbcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcode.DisplayMember = "Text"
        Me.cmbcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbcode.FormattingEnabled = True
        Me.cmbcode.ItemHeight = 16
        Me.cmbcode.Location = New System.Drawing.Point(101, 89)
        Me.cmbcode.Name = "cmbcode"
        Me.cmbcode.Size = New System.Drawing.Size(171, 22)
        Me.cmbcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbcode.TabIndex = 129
        '
        'LabelX13
        '
        Me.LabelX13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX13.ForeColor = System.Drawing.Color.Black
        Me.LabelX13.Location = New System.Drawing.Point(23, 89)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(85, 25)
        Me.LabelX13.Symbol = ""
        Me.LabelX13.SymbolSize = 10.0!
        Me.LabelX13.TabIndex = 128
        Me.LabelX13.Text = "계정코드"
        '
        'cmbYuhyung
        '
        Me.cmbYuhyung.DisplayMember = "Text"
        Me.cmbYuhyung.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYuhyung.FormattingEnabled = True
        Me.cmbYuhyung.ItemHeight = 15
        Me.cmbYuhyung.Location = New System.Drawing.Point(101, 63)
        Me.cmbYuhyung.Name = "cmbYuhyung"
        Me.cmbYuhyung.Size = New System.Drawing.Size(171, 21)
        Me.cmbYuhyung.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbYuhyung.TabIndex = 127
        '
        'LabelX12
        '
        Me.LabelX12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX12.ForeColor = System.Drawing.Color.Black
        Me.LabelX12.Location = New System.Drawing.Point(23, 63)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(85, 25)
        Me.LabelX12.Symbol = ""
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 126
        Me.LabelX12.Text = "유형"
        '
        'cmbweibgu
        '
        Me.cmbweibgu.DisplayMember = "Text"
        Me.cmbweibgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbweibgu.FormattingEnabled = True
        Me.cmbweibgu.ItemHeight = 15
        Me.cmbweibgu.Location = New System.Drawing.Point(101, 37)
        Me.cmbweibgu.Name = "cmbweibgu"
        Me.cmbweibgu.Size = New System.Drawing.Size(171, 21)
        Me.cmbweibgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbweibgu.TabIndex = 125
        '
        'LabelX11
        '
        Me.LabelX11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX11.ForeColor = System.Drawing.Color.Black
        Me.LabelX11.Location = New System.Drawing.Point(23, 37)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(85, 25)
        Me.LabelX11.Symbol = ""
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 124
        Me.LabelX11.Text = "외래/입원"
        '
        'cmbfield
        '
        Me.cmbfield.DisplayMember = "Text"
        Me.cmbfield.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbfield.FormattingEnabled = True
        Me.cmbfield.ItemHeight = 15
        Me.cmbfield.Location = New System.Drawing.Point(101, 12)
        Me.cmbfield.Name = "cmbfield"
        Me.cmbfield.Size = New System.Drawing.Size(171, 21)
        Me.cmbfield.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbfield.TabIndex = 123
        '
        'LabelX10
        '
        Me.LabelX10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(23, 12)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(85, 25)
        Me.LabelX10.Symbol = ""
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 122
        Me.LabelX10.Text = "항목선택"
        '
        'pnlBigup
        '
        Me.pnlBigup.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlBigup.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnlBigup.Controls.Add(Me.txtMyung)
        Me.pnlBigup.Controls.Add(Me.txtCode)
        Me.pnlBigup.Controls.Add(Me.sprBigupList)
        Me.pnlBigup.Controls.Add(Me.Panel9)
        Me.pnlBigup.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlBigup.Location = New System.Drawing.Point(16, 195)
        Me.pnlBigup.Name = "pnlBigup"
        Me.pnlBigup.Size = New System.Drawing.Size(969, 151)
        '
        '
        '
        Me.pnlBigup.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlBigup.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlBigup.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlBigup.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlBigup.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlBigup.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlBigup.Style.GradientAngle = 90
        Me.pnlBigup.TabIndex = 8
        Me.pnlBigup.Text = "PanelEx2"
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(196, 54)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(291, 21)
        Me.txtMyung.TabIndex = 4
        Me.txtMyung.Visible = False
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.Location = New System.Drawing.Point(49, 54)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(141, 21)
        Me.txtCode.TabIndex = 3
        Me.txtCode.Visible = False
        '
        'sprBigupList
        '
        Me.sprBigupList.AccessibleDescription = "sprBigupList, Sheet1, Row 0, Column 0, "
        Me.sprBigupList.Location = New System.Drawing.Point(11, 52)
        Me.sprBigupList.Name = "sprBigupList"
        Me.sprBigupList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBigupList_Sheet1})
        Me.sprBigupList.Size = New System.Drawing.Size(907, 63)
        Me.sprBigupList.TabIndex = 2
        '
        'sprBigupList_Sheet1
        '
        Me.sprBigupList_Sheet1.Reset()
        Me.sprBigupList_Sheet1.SheetName = "Sheet1"
        Me.sprBigupList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        '
        '
        Me.sprBigupList_Sheet1.ColumnCount = 5
        Me.sprBigupList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBigupList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBigupList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprBigupList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBigupList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprBigupList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprBigupList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "비급여코드"
        Me.sprBigupList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprBigupList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "부서코드"
        Me.sprBigupList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "부서명칭"

    End Sub


End Class
