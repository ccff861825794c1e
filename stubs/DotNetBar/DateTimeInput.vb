' Stand-in for the DevComponents DotNetBar control library, written for this project (not the
' vendor's code): the date editor. Shows and returns its date as yyyy-MM-dd, or as CustomFormat
' when Format is Custom, also before its window exists.
Imports System.ComponentModel
Imports System.Globalization
Imports DevComponents.DotNetBar
Imports DotNetBarStandIn

Namespace DevComponents.Editors.DateTimeAdv
    ''' <summary>
    ''' BeginInit and EndInit do nothing here, and IsPopupCalendarOpen is only a stored flag. Unlike
    ''' DotNetBar, where setting it shows or hides the popup calendar, setting it here opens and
    ''' closes nothing.
    ''' </summary>
    Public Class DateTimeInput
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private _format As eDateTimePickerFormat
        Private _customFormat As String = ""

        Public Sub New()
            MyBase.Format = DateTimePickerFormat.Custom
            MyBase.CustomFormat = "yyyy-MM-dd"
            Value = Date.Today
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonDropDown As New ButtonSettings
        Public ReadOnly Property MonthCalendar As New CalendarSettings
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As eDotNetBarStyle

        Public Shadows Property Format As eDateTimePickerFormat
            Get
                Return _format
            End Get
            Set(value As eDateTimePickerFormat)
                _format = value
                MyBase.CustomFormat = Pattern()
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return _customFormat
            End Get
            Set(value As String)
                _customFormat = If(value, "")
                MyBase.CustomFormat = Pattern()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Value.ToString(Pattern(), CultureInfo.InvariantCulture)
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Private Function Pattern() As String
            If _format = eDateTimePickerFormat.Custom AndAlso _customFormat <> "" Then Return _customFormat
            Return "yyyy-MM-dd"
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
