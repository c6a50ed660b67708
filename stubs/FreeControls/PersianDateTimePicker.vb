' Stands in for FreeControls (the PersianDateTimePicker control of the FreeControls library).
' A plain stand-in for this project's runs under Mono: one box with the date (year/month/day) in the
' Persian calendar, converted with System.Globalization.PersianCalendar.
Imports System.Globalization

Namespace FreeControls

    <Serializable>
    Public Class PersianDate
        Private Shared ReadOnly Calendar As New PersianCalendar

        Public ReadOnly Property Year As Integer
        Public ReadOnly Property Month As Integer
        Public ReadOnly Property Day As Integer

        Public Sub New(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer)
            ' Throws for a date that does not exist, e.g. 1402/07/31.
            Calendar.ToDateTime(year, month, day, 0, 0, 0, 0)
            Me.Year = year
            Me.Month = month
            Me.Day = day
        End Sub

        Public Sub New(ByVal dt As DateTime)
            Me.New(Calendar.GetYear(dt), Calendar.GetMonth(dt), Calendar.GetDayOfMonth(dt))
        End Sub

        Public Shared ReadOnly Property Now As PersianDate
            Get
                Return New PersianDate(DateTime.Now)
            End Get
        End Property

        Friend Shared Function DaysInMonth(ByVal year As Integer, ByVal month As Integer) As Integer
            Return Calendar.GetDaysInMonth(year, month)
        End Function

        Public Overrides Function ToString() As String
            Return Year.ToString("0000") & "/" & Month.ToString("00") & "/" & Day.ToString("00")
        End Function
    End Class

    Public Class PersianMonthCalendarEventArgs
        Inherits EventArgs
    End Class

    Public Class PersianDateTimePicker
        Inherits UserControl

        ' One box with the whole date (1405/09/24), readable at the forms' sizes; typing a whole valid date picks it.
        Private ReadOnly _box As New TextBox With {.Dock = DockStyle.Fill, .RightToLeft = RightToLeft.No, .TextAlign = HorizontalAlignment.Center}
        Private _value As PersianDate = PersianDate.Now
        Private _updating As Boolean
        Private _today As Boolean

        Public Event ValueChanged(ByVal sender As Object, ByVal e As PersianMonthCalendarEventArgs)

        Public Sub New()
            Controls.Add(_box)
            AddHandler _box.TextChanged, AddressOf Box_TextChanged
            AddHandler _box.Leave, Sub(o, e) ShowDate()
            ShowDate()
        End Sub

        ' Nothing (as the designer passes when its resources hold no value) starts the picker on today, which is
        ' picked, as a user would, when the form shows it (OnLoad): the form's other controls are set up by then.
        Public Property Value As PersianDate
            Get
                Return _value
            End Get
            Set(ByVal v As PersianDate)
                _today = v Is Nothing
                If _today Then Return
                _value = v
                ShowDate()
                RaiseEvent ValueChanged(Me, New PersianMonthCalendarEventArgs)
            End Set
        End Property

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If _today Then Value = PersianDate.Now
        End Sub

        Public Property ShowTime As Boolean

        Private Sub ShowDate()
            _updating = True
            _box.Text = _value.ToString()
            _updating = False
        End Sub

        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _updating Then Return
            Dim parts = _box.Text.Split("/"c)
            Dim y, m, d As Integer
            If parts.Length <> 3 OrElse Not Integer.TryParse(parts(0), y) OrElse Not Integer.TryParse(parts(1), m) OrElse Not Integer.TryParse(parts(2), d) Then Return
            If y < 1300 OrElse y > 1500 OrElse m < 1 OrElse m > 12 OrElse d < 1 OrElse d > PersianDate.DaysInMonth(y, m) Then Return
            ' Only a whole date, written as the box shows it: "1405/09/3" on the way to 1405/09/31 is no date yet.
            Dim typed As New PersianDate(y, m, d)
            If typed.ToString() <> _box.Text Then Return
            _value = typed
            RaiseEvent ValueChanged(Me, New PersianMonthCalendarEventArgs)
        End Sub
    End Class

End Namespace
