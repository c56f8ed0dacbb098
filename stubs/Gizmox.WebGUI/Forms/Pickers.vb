' Stand-in for Gizmox.WebGUI.Forms DateTimePicker and MonthCalendar: each hosts its native control
Imports System.Drawing
Imports System.Reflection
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class DateTimePicker
        Inherits Control
        Private ReadOnly d As New SWF.DateTimePicker
        Public Event ValueChanged As EventHandler

        Public Sub New()
            Hospedar(d)
            MonthCalendar.MostrarDias(CType(GetType(SWF.DateTimePicker).GetField("month_calendar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), SWF.MonthCalendar))
            AddHandler d.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        End Sub

        ' first weekday of the drop-down calendar; appearance only
        Public Property CalendarFirstDayOfWeek As Day

        Public Property CustomFormat As String
            Get
                Return d.CustomFormat
            End Get
            Set(value As String)
                d.CustomFormat = value
            End Set
        End Property

        Public Property Format As DateTimePickerFormat
            Get
                Return CType(d.Format, DateTimePickerFormat)
            End Get
            Set(value As DateTimePickerFormat)
                d.Format = CType(value, SWF.DateTimePickerFormat)
            End Set
        End Property

        Public Property Value As Date
            Get
                Return d.Value
            End Get
            Set(value As Date)
                d.Value = value
            End Set
        End Property
    End Class

    Public Class MonthCalendar
        Inherits Control
        Private ReadOnly m As New SWF.MonthCalendar With {.MaxSelectionCount = 1}
        Public Event DateChanged As EventHandler

        ' DateChanged is a person's pick of a day (Mono's DateSelected), not a date the program sets nor the month's
        ' arrows, which Mono reports as a DateChanged
        Public Sub New()
            Hospedar(m)
            MostrarDias(m)
            AddHandler m.SizeChanged, Sub(s, e) Size = m.Size
            AddHandler m.DateSelected, Sub(s, e) RaiseEvent DateChanged(Me, e)
        End Sub

        ' as in Windows Forms, the calendar is the size its font gives a month (Mono's native one keeps it), not the
        ' designer's: at 8.25 a week is wider than INSERIR DATA's 157 px, which hid its last day
        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As SWF.BoundsSpecified)
            If m IsNot Nothing Then width = m.Width : height = m.Height
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        ' the single selected date
        Public Property Value As Date
            Get
                Return m.SelectionStart
            End Get
            Set(value As Date)
                m.SetDate(value)
            End Set
        End Property

        Public Property SelectionStart As Date
            Get
                Return m.SelectionStart
            End Get
            Set(value As Date)
                m.SelectionStart = value
            End Set
        End Property

        Public Property SelectionEnd As Date
            Get
                Return m.SelectionEnd
            End Get
            Set(value As Date)
                m.SelectionEnd = value
            End Set
        End Property

        Public WriteOnly Property SelectionRange As SelectionRange
            Set(value As SelectionRange)
                m.SelectionRange = New SWF.SelectionRange(value.Start, value.End)
            End Set
        End Property

        ' Mono lays the days in cells one font height high and draws only whole lines there, so a font whose line is taller
        ' than its height (Tahoma or DejaVu Sans at 8.25) showed no weekdays or days: a day may reach past its cell, and a
        ' weekday's name wider than its cell ("segunda") breaks, its first line showing ("seg")
        Friend Shared Sub MostrarDias(c As SWF.MonthCalendar)
            Dim f = CType(GetType(SWF.MonthCalendar).GetField("centered_format", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c), StringFormat)
            f.FormatFlags = f.FormatFlags And Not (StringFormatFlags.LineLimit Or StringFormatFlags.NoWrap)
        End Sub
    End Class

End Namespace
