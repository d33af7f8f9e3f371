''' <summary>
''' Arguments of the calendar's month-wide events: the yyyyMM month and, for a drop, the file.
''' </summary>
Public Class OzCalendarEventArgs
    Inherits EventArgs

    Private _CalendarYM As Integer
    Private _CalendarFile As String

    Public Sub New(ByVal calendarYM As Integer, ByVal calendarFile As String)
        _CalendarYM = calendarYM
        _CalendarFile = calendarFile
    End Sub

    ' yyyyMM, e.g. 202108
    Public ReadOnly Property CalendarYM() As Integer
        Get
            Return _CalendarYM
        End Get
    End Property

    ' The dropped file, Nothing where none
    Public ReadOnly Property CalendarFile() As String
        Get
            Return _CalendarFile
        End Get
    End Property
End Class
