' Stands in for FreeControls (the PersianDateTimePicker control of the FreeControls library).
' A plain stand-in for this project's runs under Mono: three number boxes (year, month, day) in the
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

        Private ReadOnly _year As New NumericUpDown With {.Minimum = 1300, .Maximum = 1500, .Dock = DockStyle.Fill}
        Private ReadOnly _month As New NumericUpDown With {.Minimum = 1, .Maximum = 12, .Dock = DockStyle.Fill}
        Private ReadOnly _day As New NumericUpDown With {.Minimum = 1, .Maximum = 31, .Dock = DockStyle.Fill}
        Private _value As PersianDate = PersianDate.Now
        Private _updating As Boolean

        Public Event ValueChanged(ByVal sender As Object, ByVal e As PersianMonthCalendarEventArgs)

        Public Sub New()
            Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 1, .Margin = Padding.Empty}
            table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 40))
            table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 30))
            table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 30))
            For Each box As NumericUpDown In New NumericUpDown() {_year, _month, _day}
                box.Margin = Padding.Empty
                table.Controls.Add(box)
                AddHandler box.ValueChanged, AddressOf Box_ValueChanged
            Next
            Controls.Add(table)
            ShowBoxes()
        End Sub

        ' Nothing (as the designer passes when its resources hold no value) keeps the current date.
        Public Property Value As PersianDate
            Get
                Return _value
            End Get
            Set(ByVal v As PersianDate)
                If v Is Nothing Then Return
                _value = v
                ShowBoxes()
                RaiseEvent ValueChanged(Me, New PersianMonthCalendarEventArgs)
            End Set
        End Property

        Public Property ShowTime As Boolean

        Private Sub ShowBoxes()
            _updating = True
            _year.Value = Math.Max(_year.Minimum, Math.Min(_year.Maximum, _value.Year))
            _month.Value = _value.Month
            _day.Maximum = PersianDate.DaysInMonth(_value.Year, _value.Month)
            _day.Value = _value.Day
            _updating = False
        End Sub

        Private Sub Box_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _updating Then Return
            Dim y = CInt(_year.Value), m = CInt(_month.Value)
            Dim d = Math.Min(CInt(_day.Value), PersianDate.DaysInMonth(y, m))
            Value = New PersianDate(y, m, d)
        End Sub
    End Class

End Namespace
