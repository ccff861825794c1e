Partial Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeChungguTab()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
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
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcctInterface))
        Me.sprGi.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.sprGi.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprGi.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        CType(Me.sprGi.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = FlatScrollBarRenderer1
        Me.sprGi.Location = New System.Drawing.Point(0, 36)
        Me.sprGi.Name = "sprGi"
        Me.sprGi.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGi_Sheet1})
        Me.sprGi.Size = New System.Drawing.Size(1102, 720)
        Me.sprGi.TabIndex = 7
        CType(Me.sprGi.VerticalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprGi.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        CType(Me.sprGi.VerticalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = FlatScrollBarRenderer2
        '
        'sprGi_Sheet1
        '
        Me.sprGi_Sheet1.Reset()
        Me.sprGi_Sheet1.SheetName = "Sheet1"
        Me.sprGi_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprGi_Sheet1.ColumnCount = 30
        Me.sprGi_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprGi_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "유형"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차수"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "외/입"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "차트번호"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "수진자명"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "수진자총액"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "요양비용총액"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "본인부담금"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "청구금액"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "장애인의료비"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "지원금"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "상한초과금"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "보훈청구액"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "입원일자"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = " 진료일자     시작일자"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "퇴원일자"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "일련번호"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "사업기호"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "tbl"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "week"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "section"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "saup"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "yuhyung"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "weibgu"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "ackgubun"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "inymd"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "dup"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "청구유형"
        Me.sprGi_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "공상"
        Me.sprGi_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprGi_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        CheckBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Me.sprGi_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprGi_Sheet1.Columns.Get(0).Label = "C"
        Me.sprGi_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprGi_Sheet1.Columns.Get(0).Width = 22.0!
        Me.sprGi_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprGi_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(1).Label = "유형"
        Me.sprGi_Sheet1.Columns.Get(1).Locked = True
        Me.sprGi_Sheet1.Columns.Get(1).Tag = "유형"
        Me.sprGi_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprGi_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(2).Label = "차수"
        Me.sprGi_Sheet1.Columns.Get(2).Locked = True
        Me.sprGi_Sheet1.Columns.Get(2).Tag = "차수"
        Me.sprGi_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(2).Width = 34.0!
        Me.sprGi_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprGi_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(3).Label = "외/입"
        Me.sprGi_Sheet1.Columns.Get(3).Locked = True
        Me.sprGi_Sheet1.Columns.Get(3).Tag = "외/입"
        Me.sprGi_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(3).Width = 47.0!
        Me.sprGi_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprGi_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(4).Label = "차트번호"
        Me.sprGi_Sheet1.Columns.Get(4).Locked = True
        Me.sprGi_Sheet1.Columns.Get(4).Tag = "차트번호"
        Me.sprGi_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(4).Width = 78.0!
        Me.sprGi_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprGi_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(5).Label = "수진자명"
        Me.sprGi_Sheet1.Columns.Get(5).Locked = True
        Me.sprGi_Sheet1.Columns.Get(5).Tag = "수진자명"
        Me.sprGi_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(5).Width = 76.0!
        Me.sprGi_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprGi_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(6).Label = "수진자총액"
        Me.sprGi_Sheet1.Columns.Get(6).Locked = True
        Me.sprGi_Sheet1.Columns.Get(6).Tag = "수진자총액"
        Me.sprGi_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(6).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprGi_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(7).Label = "요양비용총액"
        Me.sprGi_Sheet1.Columns.Get(7).Locked = True
        Me.sprGi_Sheet1.Columns.Get(7).Tag = "요양비용총액"
        Me.sprGi_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(7).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprGi_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(8).Label = "본인부담금"
        Me.sprGi_Sheet1.Columns.Get(8).Locked = True
        Me.sprGi_Sheet1.Columns.Get(8).Tag = "본인부담금"
        Me.sprGi_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(8).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprGi_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(9).Label = "청구금액"
        Me.sprGi_Sheet1.Columns.Get(9).Locked = True
        Me.sprGi_Sheet1.Columns.Get(9).Tag = "청구금액"
        Me.sprGi_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(9).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.sprGi_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(10).Label = "장애인의료비"
        Me.sprGi_Sheet1.Columns.Get(10).Locked = True
        Me.sprGi_Sheet1.Columns.Get(10).Tag = "장애인의료비"
        Me.sprGi_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(10).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.sprGi_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(11).Label = "지원금"
        Me.sprGi_Sheet1.Columns.Get(11).Locked = True
        Me.sprGi_Sheet1.Columns.Get(11).Tag = "지원금"
        Me.sprGi_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(11).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(12).CellType = TextCellType12
        Me.sprGi_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(12).Label = "상한초과금"
        Me.sprGi_Sheet1.Columns.Get(12).Locked = True
        Me.sprGi_Sheet1.Columns.Get(12).Tag = "상한초과금"
        Me.sprGi_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(12).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(13).CellType = TextCellType13
        Me.sprGi_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprGi_Sheet1.Columns.Get(13).Label = "보훈청구액"
        Me.sprGi_Sheet1.Columns.Get(13).Tag = "보훈청구액"
        Me.sprGi_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(13).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(14).CellType = TextCellType14
        Me.sprGi_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(14).Label = "입원일자"
        Me.sprGi_Sheet1.Columns.Get(14).Locked = True
        Me.sprGi_Sheet1.Columns.Get(14).Tag = "입원일자"
        Me.sprGi_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(14).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(15).CellType = TextCellType15
        Me.sprGi_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(15).Label = " 진료일자     시작일자"
        Me.sprGi_Sheet1.Columns.Get(15).Locked = True
        Me.sprGi_Sheet1.Columns.Get(15).Tag = "진료일자"
        Me.sprGi_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(15).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(16).CellType = TextCellType16
        Me.sprGi_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(16).Label = "퇴원일자"
        Me.sprGi_Sheet1.Columns.Get(16).Locked = True
        Me.sprGi_Sheet1.Columns.Get(16).Tag = "퇴원일자"
        Me.sprGi_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(16).Width = 80.0!
        Me.sprGi_Sheet1.Columns.Get(17).CellType = TextCellType17
        Me.sprGi_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(17).Label = "일련번호"
        Me.sprGi_Sheet1.Columns.Get(17).Locked = True
        Me.sprGi_Sheet1.Columns.Get(17).Tag = "일련번호"
        Me.sprGi_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(18).CellType = TextCellType18
        Me.sprGi_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(18).Label = "사업기호"
        Me.sprGi_Sheet1.Columns.Get(18).Locked = True
        Me.sprGi_Sheet1.Columns.Get(18).Tag = "사업기호"
        Me.sprGi_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(19).CellType = TextCellType19
        Me.sprGi_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(19).Label = "tbl"
        Me.sprGi_Sheet1.Columns.Get(19).Locked = True
        Me.sprGi_Sheet1.Columns.Get(19).Tag = "tbl"
        Me.sprGi_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(19).Visible = False
        Me.sprGi_Sheet1.Columns.Get(19).Width = 48.0!
        Me.sprGi_Sheet1.Columns.Get(20).CellType = TextCellType20
        Me.sprGi_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(20).Label = "week"
        Me.sprGi_Sheet1.Columns.Get(20).Locked = True
        Me.sprGi_Sheet1.Columns.Get(20).Tag = "week"
        Me.sprGi_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(21).CellType = TextCellType21
        Me.sprGi_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(21).Label = "section"
        Me.sprGi_Sheet1.Columns.Get(21).Locked = True
        Me.sprGi_Sheet1.Columns.Get(21).Tag = "section"
        Me.sprGi_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(22).CellType = TextCellType22
        Me.sprGi_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(22).Label = "saup"
        Me.sprGi_Sheet1.Columns.Get(22).Locked = True
        Me.sprGi_Sheet1.Columns.Get(22).Tag = "saup"
        Me.sprGi_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(23).CellType = TextCellType23
        Me.sprGi_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(23).Label = "yuhyung"
        Me.sprGi_Sheet1.Columns.Get(23).Locked = True
        Me.sprGi_Sheet1.Columns.Get(23).Tag = "yuhyung"
        Me.sprGi_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(24).CellType = TextCellType24
        Me.sprGi_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(24).Label = "weibgu"
        Me.sprGi_Sheet1.Columns.Get(24).Locked = True
        Me.sprGi_Sheet1.Columns.Get(24).Tag = "weibgu"
        Me.sprGi_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(25).CellType = TextCellType25
        Me.sprGi_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(25).Label = "ackgubun"
        Me.sprGi_Sheet1.Columns.Get(25).Locked = True
        Me.sprGi_Sheet1.Columns.Get(25).Tag = "ackgubun"
        Me.sprGi_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(25).Width = 65.0!
        Me.sprGi_Sheet1.Columns.Get(26).CellType = TextCellType26
        Me.sprGi_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(26).Label = "inymd"
        Me.sprGi_Sheet1.Columns.Get(26).Locked = True
        Me.sprGi_Sheet1.Columns.Get(26).Tag = "inymd"
        Me.sprGi_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(27).CellType = TextCellType27
        Me.sprGi_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(27).Label = "dup"
        Me.sprGi_Sheet1.Columns.Get(27).Locked = True
        Me.sprGi_Sheet1.Columns.Get(27).Tag = "dup"
        Me.sprGi_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(28).CellType = TextCellType28
        Me.sprGi_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(28).Label = "청구유형"
        Me.sprGi_Sheet1.Columns.Get(28).Locked = True
        Me.sprGi_Sheet1.Columns.Get(28).Tag = "청구유형"
        Me.sprGi_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.Columns.Get(29).CellType = TextCellType29
        Me.sprGi_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprGi_Sheet1.Columns.Get(29).Label = "공상"
        Me.sprGi_Sheet1.Columns.Get(29).Locked = True
        Me.sprGi_Sheet1.Columns.Get(29).Tag = "공상"
        Me.sprGi_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.DefaultStyle.Locked = False
        Me.sprGi_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprGi_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprGi_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprGi_Sheet1.Protect = True
        Me.sprGi_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprGi_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprGi_Sheet1.Rows.Default.Height = 23.0!
        Me.sprGi_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprGi_Sheet1.SheetCornerStyle.Locked = False
        Me.sprGi_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprGi_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.dtpYmd_chunggu)
        Me.Panel4.Controls.Add(Me.btnChasu)
        Me.Panel4.Controls.Add(Me.ItemPanel3)
        Me.Panel4.Controls.Add(Me.chkNotSend_chunggu)
        Me.Panel4.Controls.Add(Me.LabelX4)
        Me.Panel4.Controls.Add(Me.cmbsaup_chunggu)
        Me.Panel4.Controls.Add(Me.LabelX6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1102, 36)
        Me.Panel4.TabIndex = 2
        '
        'dtpYmd_chunggu
        '
        '
        '
        '
        Me.dtpYmd_chunggu.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd_chunggu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd_chunggu.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd_chunggu.ButtonDropDown.Visible = True
        Me.dtpYmd_chunggu.CustomFormat = "yyyy-MM"
        Me.dtpYmd_chunggu.Format = DevComponents.Editors.eDateTimePickerFormat.[Custom]
        Me.dtpYmd_chunggu.IsPopupCalendarOpen = False
        Me.dtpYmd_chunggu.Location = New System.Drawing.Point(282, 7)
        '
        '
        '
        Me.dtpYmd_chunggu.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd_chunggu.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpYmd_chunggu.MonthCalendar.ClearButtonVisible = True
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpYmd_chunggu.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd_chunggu.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        Me.dtpYmd_chunggu.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpYmd_chunggu.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd_chunggu.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpYmd_chunggu.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd_chunggu.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd_chunggu.Name = "dtpYmd_chunggu"
        Me.dtpYmd_chunggu.Size = New System.Drawing.Size(87, 21)
        Me.dtpYmd_chunggu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpYmd_chunggu.TabIndex = 126
        Me.dtpYmd_chunggu.Value = New Date(2018, 7, 27, 0, 0, 0, 0)
        '
        'btnChasu
        '
        Me.btnChasu.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChasu.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnChasu.Location = New System.Drawing.Point(390, 6)
        Me.btnChasu.Name = "btnChasu"
        Me.btnChasu.Size = New System.Drawing.Size(101, 25)
        Me.btnChasu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnChasu.TabIndex = 124
        Me.btnChasu.Text = "차수리스트"
        '
        'ItemPanel3
        '
        '
        '
        '
        Me.ItemPanel3.BackgroundStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel3.BackgroundStyle.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.ItemPanel3.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel3.ContainerControlProcessDialogKey = True
        Me.ItemPanel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.ItemPanel3.DragDropSupport = True
        Me.ItemPanel3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOk_chunggu, Me.btnSend_chunggu, Me.btnExcel_chunggu})
        Me.ItemPanel3.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel3.Location = New System.Drawing.Point(886, 0)
        Me.ItemPanel3.Name = "ItemPanel3"
        Me.ItemPanel3.Size = New System.Drawing.Size(216, 36)
        Me.ItemPanel3.TabIndex = 1
        Me.ItemPanel3.Text = "ItemPanel3"
        '
        'btnOk_chunggu
        '
        Me.btnOk_chunggu.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnOk_chunggu.Name = "btnOk_chunggu"
        Me.btnOk_chunggu.Symbol = ChrW(&HF144)
        Me.btnOk_chunggu.Tag = "2"
        Me.btnOk_chunggu.Text = "조회"
        '
        'btnSend_chunggu
        '
        Me.btnSend_chunggu.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSend_chunggu.Name = "btnSend_chunggu"
        Me.btnSend_chunggu.Symbol = ChrW(&HF0A9)
        Me.btnSend_chunggu.Text = "전송"
        '
        'btnExcel_chunggu
        '
        Me.btnExcel_chunggu.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExcel_chunggu.Name = "btnExcel_chunggu"
        Me.btnExcel_chunggu.Symbol = ChrW(&HF1C3)
        Me.btnExcel_chunggu.Tag = "2"
        Me.btnExcel_chunggu.Text = "엑셀"
        '
        'chkNotSend_chunggu
        '
        Me.chkNotSend_chunggu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotSend_chunggu.Checked = True
        Me.chkNotSend_chunggu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNotSend_chunggu.CheckValue = "Y"
        Me.chkNotSend_chunggu.Location = New System.Drawing.Point(497, 8)
        Me.chkNotSend_chunggu.Name = "chkNotSend_chunggu"
        Me.chkNotSend_chunggu.Size = New System.Drawing.Size(100, 18)
        Me.chkNotSend_chunggu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkNotSend_chunggu.TabIndex = 123
        Me.chkNotSend_chunggu.Text = "미전송리스트"
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(225, 6)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(203, 25)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 120
        Me.LabelX4.Text = "청구월"
        '
        'cmbsaup_chunggu
        '
        Me.cmbsaup_chunggu.DisplayMember = "saup"
        Me.cmbsaup_chunggu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbsaup_chunggu.DropDownColumns = "saup"
        Me.cmbsaup_chunggu.DropDownColumnsHeaders = "사업자"
        Me.cmbsaup_chunggu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsaup_chunggu.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbsaup_chunggu.FormattingEnabled = True
        Me.cmbsaup_chunggu.ItemHeight = 17
        Me.cmbsaup_chunggu.Location = New System.Drawing.Point(79, 5)
        Me.cmbsaup_chunggu.Name = "cmbsaup_chunggu"
        Me.cmbsaup_chunggu.Size = New System.Drawing.Size(124, 23)
        Me.cmbsaup_chunggu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbsaup_chunggu.TabIndex = 119
        Me.cmbsaup_chunggu.ValueMember = "doctor_saup"
        '
        'LabelX6
        '
        Me.LabelX6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(14, 6)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(193, 25)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 118
        Me.LabelX6.Text = "사업자"
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "청구 리스트"
        '
        'Bar
        '
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 841)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(1102, 21)
        Me.Bar.TabIndex = 3
        Me.Bar.Text = "ProgressBarX1"
        '
        'frmAcctInterface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1102, 862)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Bar)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAcctInterface"
        Me.Text = "de"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.tabsetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabsetting.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.sprSn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSn_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dtpEYmd_sunap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSYmd_sunap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.pnlSn.ResumeLayout(False)
        CType(Me.sprAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAcct_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.pnlBigup.ResumeLayout(False)
        CType(Me.sprBigupList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBigupList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.pnlSaupkiho.ResumeLayout(False)
        CType(Me.sprSaupKiho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSaupKiho_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sprBigup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBigup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlChart.ResumeLayout(False)
        CType(Me.dtpEYmd_bigup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSYmd_bigup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.pnlChasu.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.sprGi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprGi_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.dtpYmd_chunggu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
