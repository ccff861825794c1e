' Stand-in for the DevComponents DotNetBar control library, written for this project (not the
' vendor's code): the form, button, label, panel and input controls, built on WinForms.
Imports DotNetBarStandIn

Namespace DevComponents.DotNetBar
    Public Class OfficeForm
        Inherits Form

        ' The dialogs end themselves with Me.Dispose(). Disposed inside its own modal loop, a Mono
        ' dialog leaves the form that opened it disabled; so a shown modal form is closed instead,
        ' which ends the loop as the dispose does on Windows.
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Modal AndAlso Visible Then
                Close()
            Else
                MyBase.Dispose(disposing)
            End If
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property SymbolSize As Single
        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property
    End Class

    Public Class LabelX
        Inherits Label
        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single
        Public Property TextAlignment As StringAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleRight : Return StringAlignment.Far
                    Case ContentAlignment.MiddleCenter : Return StringAlignment.Center
                    Case Else : Return StringAlignment.Near
                End Select
            End Get
            Set(value As StringAlignment)
                Select Case value
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property
    End Class

    Public Class PanelEx
        Inherits Panel
        Public Sub New()
            Style = New PanelStyle(Me)
        End Sub
        Public ReadOnly Property Style As PanelStyle
        Public Property CanvasColor As Color
        Public Property DisabledBackColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        Public Property DropDownColumns As String = ""
        Public Property DropDownColumnsHeaders As String = ""

        ' The designer makes every combo OwnerDrawFixed and nobody handles DrawItem: paint here.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, e.ForeColor,
                    TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

        ' As on Windows, where unbinding leaves no item selected and so an empty box; Mono keeps the text.
        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            If DataSource Is Nothing Then Text = ""
        End Sub

        ' As on Windows, where emptying the box of a DropDown combo unselects its item; Mono keeps it.
        Public Shadows Property SelectedValue As Object
            Get
                Return If(DropDownStyle <> ComboBoxStyle.DropDownList AndAlso Text = "", Nothing, MyBase.SelectedValue)
            End Get
            Set(value As Object)
                MyBase.SelectedValue = value
            End Set
        End Property

        ' As on Windows: the highlighted part of the edit box, which is empty once focus has left.
        Public Shadows ReadOnly Property SelectedText As String
            Get
                If DropDownStyle = ComboBoxStyle.DropDownList OrElse Not Focused Then Return ""
                Return MyBase.SelectedText
            End Get
        End Property
    End Class

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public ReadOnly Property ButtonCustom As New ButtonSettings
        Public Property PreventEnterBeep As Boolean

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Event CheckValueChanged As EventHandler

        ' "Y" when checked, "N" when not; setting "Y" checks the box.
        Public Property CheckValue As Object
            Get
                Return If(Checked, "Y", "N")
            End Get
            Set(value As Object)
                Checked = (value IsNot Nothing AndAlso value.ToString() = "Y")
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckValueChanged(Me, e)
        End Sub
    End Class

    Public Class ProgressBarX
        Inherits ProgressBar
        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(v As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
    End Class
End Namespace
