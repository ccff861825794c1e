' Declares the designer-generated half of an office-style form: a spreadsheet grid with its sheet,
' two combo boxes, code and name text boxes, a date input, a label, a panel and an exit button.
' The constructor builds the controls, and Dispose releases the component container before handing
' off to the base form.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sprSaupKiho As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSaupKiho_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel10 As Panel
    Friend WithEvents cmbCode1 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbCode2 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpYmd_chunggu As DevComponents.Editors.DateTimeAdv.DateTimeInput

    Private FormLoad As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs first so the designer-declared controls exist before anything else
    ''' uses the form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base form dispose itself even if releasing the components
        ' throws.
        Try
            ' Owned components are released only on an explicit dispose, and only when a container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
