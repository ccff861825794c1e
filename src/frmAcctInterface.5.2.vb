Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm
End Class
