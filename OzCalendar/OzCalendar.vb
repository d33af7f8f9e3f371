''' <summary>
''' A calendar control: a grid of consecutive month panels, each with a title bar, a weekday row and
''' six weeks of date cells, with per-date text, marks, colours and images.
''' </summary>
Public Class OzCalendar
    Inherits UserControl

    ''' <summary>
    ''' Raised only by the ActiveDate setter when the date part really changes; the argument carries
    ''' the new date's yyyyMM and Nothing, not the date itself.
    ''' </summary>
    Public Event ActiveDateChanged(ByVal sender As Object, ByVal e As OzCalendarEventArgs)
    ''' <summary>
    ''' Raised only by the StartYM setter, with the new yyyyMM, so both the month buttons and code
    ''' that sets StartYM raise it.
    ''' </summary>
    Public Event MonthChanged(ByVal sender As Object, ByVal e As OzCalendarEventArgs)
    ''' <summary>
    ''' Raised after a file dropped outside any date cell has become a panel's back image; the
    ''' argument carries that panel's yyyyMM and the file path.
    ''' </summary>
    Public Event DropBackImageFile(ByVal sender As Object, ByVal e As OzCalendarEventArgs)
    ''' <summary>
    ''' Raised after a dropped file has become a date's image, with the date and the file path.
    ''' </summary>
    Public Event CellDropFile(ByVal sender As Object, ByVal e As OzCellEventArgs)
    Public Event CellClick(ByVal sender As Object, ByVal e As OzCellEventArgs)
    ''' <summary>
    ''' Raised after a click in MultiSelect mode toggles a date; the third argument is a sorted copy
    ''' of the whole selected set.
    ''' </summary>
    Public Event CellMultiClick(ByVal sender As Object, ByVal e As OzCellEventArgs)
    Public Event CellRightClick(ByVal sender As Object, ByVal e As OzCellEventArgs)
    Public Event CellEnter(ByVal sender As Object, ByVal e As OzCellEventArgs)
    Public Event CellLeave(ByVal sender As Object, ByVal e As OzCellEventArgs)

    ''' <summary>
    ''' Both tables are ordered Sunday first, matching the numeric DayOfWeek values, so DrawPanel
    ''' can rotate them by the first weekday.
    ''' </summary>
    Private Shared ReadOnly _JHeads() As String = {"日", "月", "火", "水", "木", "金", "土"}
    Private Shared ReadOnly _EHeads() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}

    ' What one date holds; Color.Empty and "" mean unset
    Private Class CellData
        Public Text As String = ""
        Public TextColor As Color = Color.Empty
        Public LeftMark As String = ""
        Public RightMark As String = ""
        Public LeftMarkBackColor As Color = Color.Empty
        Public LeftMarkForeColor As Color = Color.Empty
        Public RightMarkBackColor As Color = Color.Empty
        Public RightMarkForeColor As Color = Color.Empty
        Public DateColor As Color = Color.Empty
        Public DateBackColor As Color = Color.Empty
        Public BackColor As Color = Color.Empty
        ''' <summary>
        ''' Nothing means no image; SetForeImage stores a Bitmap copy made by LoadImage.
        ''' </summary>
        Public Image As Image
    End Class

    ''' <summary>
    ''' Keyed by date part only, since Cell and FindCell both strip the time; entries are added on
    ''' demand and the clear methods only blank their fields.
    ''' </summary>
    Private _Cells As New Dictionary(Of Date, CellData)
    ''' <summary>
    ''' Keyed by panel slot, not by month, so a back image stays with its slot when StartYM moves
    ''' the shown months.
    ''' </summary>
    Private _BackImages As New Dictionary(Of Integer, Image)
    ''' <summary>
    ''' Holiday names per year, filled lazily by HolidayName so each year is computed once.
    ''' </summary>
    Private _Holidays As New Dictionary(Of Integer, IDictionary(Of Date, String()))
    ''' <summary>
    ''' Dates toggled by clicks while MultiSelect is on; kept sorted after each change and emptied
    ''' when MultiSelect is turned off.
    ''' </summary>
    Private _Selected As New List(Of Date)
    ''' <summary>
    ''' Only meaningful while _Hovering is True; together they let OnMouseMove raise CellLeave for
    ''' the old date before CellEnter for the new one.
    ''' </summary>
    Private _HoverDate As Date
    Private _Hovering As Boolean
    Private _Tip As New ToolTip

    ''' <summary>
    ''' Year times 100 plus month, the same form ToYM produces; MonthStart splits it back with \ 100
    ''' and Mod 100.
    ''' </summary>
    Private _StartYM As Integer = ToYM(Today)
    ''' <summary>
    ''' Rows and columns of the panel grid; MaxCals limits how many of its slots are actually drawn.
    ''' </summary>
    Private _MaxRows As Integer = 1
    Private _MaxColumns As Integer = 1
    Private _MaxCals As Integer = 1
    Private _MonthOrientation As Orientation = Orientation.Horizontal
    ''' <summary>
    ''' Gap between panels in pixels; PanelRect subtracts it from each slot and DrawPanel paints it
    ''' in SeparatorColor.
    ''' </summary>
    Private _SeparatorWidth As Integer = 1
    Private _SeparatorColor As Color = Color.LightGray
    ''' <summary>
    ''' Starts as today's date part and is compared by equality against cell dates when drawing, so
    ''' it must never carry a time.
    ''' </summary>
    Private _ActiveDate As Date = Today
    Private _ActiveDateColor As Color = Color.Orange
    Private _ActiveDateBackColor As Color = Color.Empty
    Private _EnableActiveDateBackColor As Boolean
    Private _TodayBackColor As Color = Color.Empty
    Private _EnableTodayBackColor As Boolean
    Private _TitleFont As Font = Control.DefaultFont
    Private _TitleBackColor As Color = Color.Blue
    Private _TitleForeColor As Color = Color.White
    Private _HeaderFont As Font = Control.DefaultFont
    Private _HeaderBackColor As Color = Color.LightGray
    Private _HeaderForeColor As Color = Color.Black
    Private _DateFont As Font = Control.DefaultFont
    Private _TextFont As Font = Control.DefaultFont
    Private _MarkFont As Font = Control.DefaultFont
    Private _TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
    Private _DateForeColor As Color = Color.Black
    Private _SaturdayForeColor As Color = Color.Blue
    Private _SundayForeColor As Color = Color.Red
    Private _InvalidDateForeColor As Color = Color.LightGray
    Private _InvalidSaturdayForeColor As Color = Color.MidnightBlue
    Private _InvalidSundayForeColor As Color = Color.DarkRed
    Private _ValidDateBackColor As Color = Color.White
    Private _InvalidDateBackColor As Color = Color.Gray
    Private _DateShadowColor As Color = Color.White
    Private _DateShadowEnabled As Boolean
    Private _JapaneseCalendar As Boolean
    Private _JapaneseHeader As Boolean
    Private _SundayStart As Boolean
    Private _ButtonVisible As Boolean = True
    Private _GridEnabled As Boolean
    Private _VerticalLineOnly As Boolean
    Private _HorizontalLineOnly As Boolean
    Private _HolidayText As Boolean
    ''' <summary>
    ''' Percent, turned into a 0–255 alpha by OpacityAlpha.
    ''' </summary>
    Private _Opacity As Integer = 100
    ''' <summary>
    ''' Records only panel 0's file; other panels' files are not remembered.
    ''' </summary>
    Private _BackImageFile As String
    Private _BackImageOuterFit As Boolean
    Private _CellImageOuterFit As Boolean
    Private _CellImageOverColor As Boolean = True
    Private _AllowImageDrop As Boolean = True
    Private _MultiSelect As Boolean
    Private _ShowToolTip As Boolean
    Private _PrintKeyEnabled As Boolean

    Public Sub New()
        ' Without ResizeRedraw a resize would repaint only the newly exposed area, although every
        ' panel rectangle depends on the client size.
        MyBase.New()
        ' Drawn whole in OnPaint, again on every resize
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

#Region "Months and layout"
    ' The first month shown, yyyyMM
    Public Property StartYM() As Integer
        Get
            Return _StartYM
        End Get
        Set(ByVal value As Integer)
            ' Only the month part is checked: a value ending in 00 or 13 throws, while the year
            ' part goes unchecked here.
            If value Mod 100 < 1 OrElse value Mod 100 > 12 Then
                Throw New ArgumentOutOfRangeException("StartYM", value, "月は1～12")
            End If
            ' Setting the same month does nothing, so MonthChanged fires only on a real change.
            If value = _StartYM Then Exit Property
            _StartYM = value
            Invalidate()
            RaiseEvent MonthChanged(Me, New OzCalendarEventArgs(value, Nothing))
        End Set
    End Property

    Public Property MaxRows() As Integer
        Get
            Return _MaxRows
        End Get
        Set(ByVal value As Integer)
            ' Rows and columns are each limited to 1–7.
            If value < 1 OrElse value > 7 Then Throw New ArgumentOutOfRangeException("MaxRows", value, "1～7")
            _MaxRows = value
            Invalidate()
        End Set
    End Property

    Public Property MaxColumns() As Integer
        Get
            Return _MaxColumns
        End Get
        Set(ByVal value As Integer)
            If value < 1 OrElse value > 7 Then Throw New ArgumentOutOfRangeException("MaxColumns", value, "1～7")
            _MaxColumns = value
            Invalidate()
        End Set
    End Property

    ' How many consecutive months are shown
    Public Property MaxCals() As Integer
        Get
            Return _MaxCals
        End Get
        Set(ByVal value As Integer)
            ' Checked against the grid size at the time of setting; if rows or columns shrink
            ' later, CalCount clamps the count instead.
            If value < 1 OrElse value > _MaxRows * _MaxColumns Then
                Throw New ArgumentOutOfRangeException("MaxCals", value, "1～縦×横")
            End If
            _MaxCals = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Horizontal fills the grid row by row, vertical column by column; see PanelRect.
    ''' </summary>
    Public Property MonthOrientation() As Orientation
        Get
            Return _MonthOrientation
        End Get
        Set(ByVal value As Orientation)
            _MonthOrientation = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Not range checked here; PanelRect and DrawPanel use it as given.
    ''' </summary>
    Public Property SeparatorWidth() As Integer
        Get
            Return _SeparatorWidth
        End Get
        Set(ByVal value As Integer)
            _SeparatorWidth = value
            Invalidate()
        End Set
    End Property

    Public Property SeparatorColor() As Color
        Get
            Return _SeparatorColor
        End Get
        Set(ByVal value As Color)
            _SeparatorColor = value
            Invalidate()
        End Set
    End Property

    ' The first day of the first month shown
    Public ReadOnly Property MinDate() As Date
        Get
            ' Panel 0 always shows the month of StartYM, so its first day bounds the range.
            Return MonthStart(0)
        End Get
    End Property

    ' The last day of the last month shown
    Public ReadOnly Property MaxDate() As Date
        Get
            ' MonthStart(CalCount()) is the first day of the month after the last panel; one day
            ' back is the last shown month's final day, e.g. with 3 panels it is the end of the
            ' third month.
            Return MonthStart(CalCount()).AddDays(-1)
        End Get
    End Property

    ' Never more panels than the grid holds
    Private Function CalCount() As Integer
        ' E.g. MaxCals 6 on a 2×2 grid gives 4 panels, after the grid shrank below the value once
        ' checked.
        Return Math.Min(_MaxCals, _MaxRows * _MaxColumns)
    End Function

    ' yyyyMM of a date's month
    Private Shared Function ToYM(ByVal d As Date) As Integer
        Return d.Year * 100 + d.Month
    End Function

    Private Function MonthStart(ByVal index As Integer) As Date
        ' AddMonths carries over year ends, so panel index 3 after month 11 shows month 2 of the
        ' next year.
        Return New Date(_StartYM \ 100, _StartYM Mod 100, 1).AddMonths(index)
    End Function

    ' The first date of a panel's six weeks
    Private Function FirstCellDate(ByVal index As Integer) As Date
        ' Each panel always shows 42 days starting on the first weekday on or before the 1st, so
        ' days of the adjacent months fill both ends.
        Dim Ym As Date = MonthStart(index)
        Dim FirstDay As Integer = If(_SundayStart, 0, 1)
        ' The offset is the days back to the first weekday: with a Monday start and a month
        ' starting on Sunday, (0 − 1 + 7) Mod 7 = 6, so the grid opens six days earlier; with a
        ' Sunday start it is 0 and the 1st is the first cell.
        Return Ym.AddDays(-((CInt(Ym.DayOfWeek) - FirstDay + 7) Mod 7))
    End Function

    ' Panel slots share the client area, parted by SeparatorWidth
    Private Function PanelRect(ByVal index As Integer) As Rectangle
        Dim Row, Col As Integer
        ' E.g. horizontal with 3 columns, index 5 gives row 1, column 2; vertical with 2 rows
        ' gives column 2, row 1.
        If _MonthOrientation = Orientation.Horizontal Then
            Row = index \ _MaxColumns
            Col = index Mod _MaxColumns
        Else
            Col = index \ _MaxRows
            Row = index Mod _MaxRows
        End If
        ' Adding one separator to the total and taking it from each right and bottom edge leaves
        ' gaps only between panels: width 300, 3 columns, separator 1 gives panels at x 0–98,
        ' 100–198 and 200–299, with the last reaching the client edge.
        Dim W As Integer = ClientSize.Width + _SeparatorWidth
        Dim H As Integer = ClientSize.Height + _SeparatorWidth
        Return Rectangle.FromLTRB(W * Col \ _MaxColumns, H * Row \ _MaxRows, _
                                  W * (Col + 1) \ _MaxColumns - _SeparatorWidth, H * (Row + 1) \ _MaxRows - _SeparatorWidth)
    End Function

    Private Function TitleRect(ByVal pnl As Rectangle) As Rectangle
        ' Title bar height is the title font height plus 6 pixels of padding.
        Return New Rectangle(pnl.X, pnl.Y, pnl.Width, _TitleFont.Height + 6)
    End Function

    Private Function HeaderRect(ByVal pnl As Rectangle, ByVal col As Integer) As Rectangle
        Dim Top As Integer = TitleRect(pnl).Bottom
        ' Column edges come from integer division of the full width, so the seven columns cover it
        ' without gaps: width 100 gives edges 0, 14, 28, 42, 57, 71, 85, 100.
        Return Rectangle.FromLTRB(pnl.X + pnl.Width * col \ 7, Top, pnl.X + pnl.Width * (col + 1) \ 7, Top + _HeaderFont.Height + 4)
    End Function

    Private Function CellRect(ByVal pnl As Rectangle, ByVal row As Integer, ByVal col As Integer) As Rectangle
        ' Cells share whatever height is left below the header between six rows, using the same
        ' integer split as the columns.
        Dim Top As Integer = HeaderRect(pnl, 0).Bottom
        Dim H As Integer = pnl.Bottom - Top
        Return Rectangle.FromLTRB(pnl.X + pnl.Width * col \ 7, Top + H * row \ 6, _
                                  pnl.X + pnl.Width * (col + 1) \ 7, Top + H * (row + 1) \ 6)
    End Function

    ' The `<` and `>` squares at the ends of a title bar
    Private Function ButtonRect(ByVal pnl As Rectangle, ByVal forward As Boolean) As Rectangle
        Dim Ttl As Rectangle = TitleRect(pnl)
        ' Square buttons as tall as the title bar, at its left end for back and its right end for
        ' forward.
        Return New Rectangle(If(forward, Ttl.Right - Ttl.Height, Ttl.X), Ttl.Y, Ttl.Height, Ttl.Height)
    End Function

    ' The panel under a point, -1 where none
    Private Function PanelAt(ByVal pt As Point) As Integer
        Dim i As Integer
        ' Points in separator gaps or in undrawn slots match no panel and give -1.
        For i = 0 To CalCount() - 1
            If PanelRect(i).Contains(pt) Then Return i
        Next
        Return -1
    End Function

    ' The date of the cell under a point
    Private Function CellAt(ByVal pt As Point, ByRef cellDate As Date) As Boolean
        ' Returns False for points outside every panel, and for points on a title bar or weekday
        ' header, leaving cellDate untouched.
        Dim Index As Integer = PanelAt(pt)
        If Index < 0 Then Return False
        Dim Pnl As Rectangle = PanelRect(Index)
        Dim i As Integer
        For i = 0 To 41
            If CellRect(Pnl, i \ 7, i Mod 7).Contains(pt) Then
                ' Cell i counts days from the panel's first cell, so cell 0 can belong to the
                ' previous month.
                cellDate = FirstCellDate(Index).AddDays(i)
                Return True
            End If
        Next
        Return False
    End Function
#End Region

#Region "Dates and colours"
    ' The selected date; date part only
    Public Property ActiveDate() As Date
        Get
            Return _ActiveDate
        End Get
        Set(ByVal value As Date)
            ' Only the date part is kept and compared, so setting a time on the same day changes
            ' nothing.
            If value.Date = _ActiveDate Then Exit Property
            _ActiveDate = value.Date
            Invalidate()
            ' The event carries only the yyyyMM of the new date; handlers read ActiveDate for the
            ' day.
            RaiseEvent ActiveDateChanged(Me, New OzCalendarEventArgs(ToYM(_ActiveDate), Nothing))
        End Set
    End Property

    Public Property ActiveDateColor() As Color
        Get
            Return _ActiveDateColor
        End Get
        Set(ByVal value As Color)
            _ActiveDateColor = value
            Invalidate()
        End Set
    End Property

    Public Property ActiveDateBackColor() As Color
        Get
            Return _ActiveDateBackColor
        End Get
        Set(ByVal value As Color)
            _ActiveDateBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property EnableActiveDateBackColor() As Boolean
        Get
            Return _EnableActiveDateBackColor
        End Get
        Set(ByVal value As Boolean)
            _EnableActiveDateBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property TodayBackColor() As Color
        Get
            Return _TodayBackColor
        End Get
        Set(ByVal value As Color)
            _TodayBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property EnableTodayBackColor() As Boolean
        Get
            Return _EnableTodayBackColor
        End Get
        Set(ByVal value As Boolean)
            _EnableTodayBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property TitleFont() As Font
        Get
            Return _TitleFont
        End Get
        Set(ByVal value As Font)
            _TitleFont = value
            Invalidate()
        End Set
    End Property

    Public Property TitleBackColor() As Color
        Get
            Return _TitleBackColor
        End Get
        Set(ByVal value As Color)
            _TitleBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property TitleForeColor() As Color
        Get
            Return _TitleForeColor
        End Get
        Set(ByVal value As Color)
            _TitleForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property HeaderFont() As Font
        Get
            Return _HeaderFont
        End Get
        Set(ByVal value As Font)
            _HeaderFont = value
            Invalidate()
        End Set
    End Property

    Public Property HeaderBackColor() As Color
        Get
            Return _HeaderBackColor
        End Get
        Set(ByVal value As Color)
            _HeaderBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property HeaderForeColor() As Color
        Get
            Return _HeaderForeColor
        End Get
        Set(ByVal value As Color)
            _HeaderForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property DateFont() As Font
        Get
            Return _DateFont
        End Get
        Set(ByVal value As Font)
            _DateFont = value
            Invalidate()
        End Set
    End Property

    Public Property TextFont() As Font
        Get
            Return _TextFont
        End Get
        Set(ByVal value As Font)
            _TextFont = value
            Invalidate()
        End Set
    End Property

    Public Property MarkFont() As Font
        Get
            Return _MarkFont
        End Get
        Set(ByVal value As Font)
            _MarkFont = value
            Invalidate()
        End Set
    End Property

    ' Where a date's text sits in the cell below its first line
    Public Property TextAlign() As ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            _TextAlign = value
            Invalidate()
        End Set
    End Property

    Public Property DateForeColor() As Color
        Get
            Return _DateForeColor
        End Get
        Set(ByVal value As Color)
            _DateForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property SaturdayForeColor() As Color
        Get
            Return _SaturdayForeColor
        End Get
        Set(ByVal value As Color)
            _SaturdayForeColor = value
            Invalidate()
        End Set
    End Property

    ' Sundays and public holidays
    Public Property SundayForeColor() As Color
        Get
            Return _SundayForeColor
        End Get
        Set(ByVal value As Color)
            _SundayForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property InvalidDateForeColor() As Color
        Get
            Return _InvalidDateForeColor
        End Get
        Set(ByVal value As Color)
            _InvalidDateForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property InvalidSaturdayForeColor() As Color
        Get
            Return _InvalidSaturdayForeColor
        End Get
        Set(ByVal value As Color)
            _InvalidSaturdayForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property InvalidSundayForeColor() As Color
        Get
            Return _InvalidSundayForeColor
        End Get
        Set(ByVal value As Color)
            _InvalidSundayForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property ValidDateBackColor() As Color
        Get
            Return _ValidDateBackColor
        End Get
        Set(ByVal value As Color)
            _ValidDateBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property InvalidDateBackColor() As Color
        Get
            Return _InvalidDateBackColor
        End Get
        Set(ByVal value As Color)
            _InvalidDateBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property DateShadowColor() As Color
        Get
            Return _DateShadowColor
        End Get
        Set(ByVal value As Color)
            _DateShadowColor = value
            Invalidate()
        End Set
    End Property

    Public Property DateShadowEnabled() As Boolean
        Get
            Return _DateShadowEnabled
        End Get
        Set(ByVal value As Boolean)
            _DateShadowEnabled = value
            Invalidate()
        End Set
    End Property

    ' Titles in the Japanese era year
    Public Property JapaneseCalendar() As Boolean
        Get
            Return _JapaneseCalendar
        End Get
        Set(ByVal value As Boolean)
            _JapaneseCalendar = value
            Invalidate()
        End Set
    End Property

    ' Weekday names in kanji
    Public Property JapaneseHeader() As Boolean
        Get
            Return _JapaneseHeader
        End Get
        Set(ByVal value As Boolean)
            _JapaneseHeader = value
            Invalidate()
        End Set
    End Property

    ' Weeks start on Sunday, else on Monday
    Public Property SundayStart() As Boolean
        Get
            Return _SundayStart
        End Get
        Set(ByVal value As Boolean)
            _SundayStart = value
            Invalidate()
        End Set
    End Property

    ' The month buttons of the title bars
    Public Property ButtonVisible() As Boolean
        Get
            Return _ButtonVisible
        End Get
        Set(ByVal value As Boolean)
            _ButtonVisible = value
            Invalidate()
        End Set
    End Property

    Public Property GridEnabled() As Boolean
        Get
            Return _GridEnabled
        End Get
        Set(ByVal value As Boolean)
            _GridEnabled = value
            Invalidate()
        End Set
    End Property

    Public Property VerticalLineOnly() As Boolean
        Get
            Return _VerticalLineOnly
        End Get
        Set(ByVal value As Boolean)
            _VerticalLineOnly = value
            Invalidate()
        End Set
    End Property

    Public Property HorizontalLineOnly() As Boolean
        Get
            Return _HorizontalLineOnly
        End Get
        Set(ByVal value As Boolean)
            _HorizontalLineOnly = value
            Invalidate()
        End Set
    End Property

    ' A holiday's name stands as the text of a date without one
    Public Property HolidayText() As Boolean
        Get
            Return _HolidayText
        End Get
        Set(ByVal value As Boolean)
            _HolidayText = value
            Invalidate()
        End Set
    End Property
#End Region

#Region "Per-date content"
    Private Function Cell(ByVal cellDate As Date) As CellData
        Dim Data As CellData = Nothing
        ' Creates an entry on first write, so every Set method works on any date; the getters use
        ' FindCell to avoid adding empty entries.
        If Not _Cells.TryGetValue(cellDate.Date, Data) Then
            Data = New CellData
            _Cells(cellDate.Date) = Data
        End If
        ' Queues a repaint before the caller changes the field; the paint runs later, so it still
        ' sees the new value.
        Invalidate()
        Return Data
    End Function

    Private Function FindCell(ByVal cellDate As Date) As CellData
        Dim Data As CellData = Nothing
        ' Returns Nothing for dates never written; callers turn that into empty values.
        _Cells.TryGetValue(cellDate.Date, Data)
        Return Data
    End Function

    Public Sub SetText(ByVal cellDate As Date, ByVal text As String)
        Cell(cellDate).Text = text
    End Sub

    Public Function GetText(ByVal cellDate As Date) As String
        Dim Data As CellData = FindCell(cellDate)
        Return If(Data Is Nothing, "", Data.Text)
    End Function

    ' Adds to the end of a date's text, on a new line where asked and there is text already
    Public Sub AppendText(ByVal cellDate As Date, ByVal text As String, ByVal newLine As Boolean)
        Dim Data As CellData = Cell(cellDate)
        ' E.g. existing text "A" with "B" and newLine gives "A", a line break and "B"; with no
        ' text yet "B" is set without a leading break.
        If newLine AndAlso Data.Text <> "" Then
            Data.Text = Data.Text & vbCrLf & text
        Else
            Data.Text = Data.Text & text
        End If
    End Sub

    Public Sub SetForeColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).TextColor = color
    End Sub

    Public Sub SetLeftMark(ByVal cellDate As Date, ByVal mark As String)
        Cell(cellDate).LeftMark = mark
    End Sub

    Public Sub SetRightMark(ByVal cellDate As Date, ByVal mark As String)
        Cell(cellDate).RightMark = mark
    End Sub

    Public Function GetLeftMarked(ByVal cellDate As Date) As String
        Dim Data As CellData = FindCell(cellDate)
        Return If(Data Is Nothing, "", Data.LeftMark)
    End Function

    Public Function GetRightMarked(ByVal cellDate As Date) As String
        Dim Data As CellData = FindCell(cellDate)
        Return If(Data Is Nothing, "", Data.RightMark)
    End Function

    Public Sub SetLeftMarkBackColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).LeftMarkBackColor = color
    End Sub

    Public Sub SetLeftMarkForeColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).LeftMarkForeColor = color
    End Sub

    Public Sub SetRightMarkBackColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).RightMarkBackColor = color
    End Sub

    Public Sub SetRightMarkForeColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).RightMarkForeColor = color
    End Sub

    ' The colour of the date's number, over the weekday and holiday colours
    Public Sub SetDateColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).DateColor = color
    End Sub

    ' A fill behind the number only
    Public Sub SetDateBackColor(ByVal cellDate As Date, ByVal color As Color)
        Cell(cellDate).DateBackColor = color
    End Sub

    ' The fill of the whole cell; without force a fill already there stays
    Public Sub SetBackColor(ByVal cellDate As Date, ByVal color As Color, ByVal force As Boolean)
        Dim Data As CellData = Cell(cellDate)
        ' Color.Empty counts as no fill, so without force only unfilled dates take the colour;
        ' with force, passing Color.Empty removes a fill.
        If force OrElse Data.BackColor.IsEmpty Then Data.BackColor = color
    End Sub

    ' Removes the cell fills of the month shown in panel index
    Public Sub ClearBackColor(ByVal index As Integer)
        ' Only dates of the panel's own month are touched; adjacent-month days shown in that panel
        ' keep their fills.
        Dim Ym As Date = MonthStart(index)
        For Each Kv As KeyValuePair(Of Date, CellData) In _Cells
            If Kv.Key.Year = Ym.Year AndAlso Kv.Key.Month = Ym.Month Then Kv.Value.BackColor = Color.Empty
        Next
        Invalidate()
    End Sub

    ' Removes the texts of the month shown in panel index
    Public Sub ClearText(ByVal index As Integer)
        Dim Ym As Date = MonthStart(index)
        For Each Kv As KeyValuePair(Of Date, CellData) In _Cells
            If Kv.Key.Year = Ym.Year AndAlso Kv.Key.Month = Ym.Month Then Kv.Value.Text = ""
        Next
        Invalidate()
    End Sub

    ' A public holiday's name, "" where none
    Private Function HolidayName(ByVal cellDate As Date) As String
        Dim Names As IDictionary(Of Date, String()) = Nothing
        ' The whole year's names are fetched once from JapanPublicHoliday and cached; later calls
        ' for that year use the cache.
        If Not _Holidays.TryGetValue(cellDate.Year, Names) Then
            Names = New JapanPublicHoliday().PublicHolidayNames(cellDate.Year)
            _Holidays(cellDate.Year) = Names
        End If
        Dim Found() As String = Nothing
        ' Several names for one date are joined with spaces.
        If Names.TryGetValue(cellDate.Date, Found) Then Return String.Join(" ", Found)
        Return ""
    End Function
#End Region

#Region "Images"
    ' A file's image, read once; a file that is not an image throws
    Private Shared Function LoadImage(ByVal file As String) As Image
        ' Copying into a new Bitmap and disposing the loaded image releases the file, which
        ' Image.FromFile keeps open while the image lives.
        Using Img As Image = Image.FromFile(file)
            Return New Bitmap(Img)
        End Using
    End Function

    ' "" removes the date's image
    Public Sub SetForeImage(ByVal cellDate As Date, ByVal file As String)
        Dim Img As Image = Nothing
        ' In Visual Basic a Nothing string equals "", so Nothing also removes the image; a file
        ' that is not an image throws before the cell is touched.
        If file <> "" Then Img = LoadImage(file)
        Cell(cellDate).Image = Img
    End Sub

    ' "" removes the back image of panel index
    Public Sub SetBackImage(ByVal index As Integer, ByVal file As String)
        If file = "" Then
            ' Removing a slot that has no image is not an error.
            _BackImages.Remove(index)
        Else
            _BackImages(index) = LoadImage(file)
        End If
        ' Only panel 0's file is mirrored into BackImageFile, even when the value is "".
        If index = 0 Then _BackImageFile = file
        Invalidate()
    End Sub

    ' Panel 0's back image
    Public Property BackImageFile() As String
        Get
            Return _BackImageFile
        End Get
        Set(ByVal value As String)
            ' Goes through SetBackImage, so setting it loads the file at once and can throw.
            SetBackImage(0, value)
        End Set
    End Property

    ' Cover the panel (cropped), else fit inside it
    Public Property BackImageOuterFit() As Boolean
        Get
            Return _BackImageOuterFit
        End Get
        Set(ByVal value As Boolean)
            _BackImageOuterFit = value
            Invalidate()
        End Set
    End Property

    Public Property CellImageOuterFit() As Boolean
        Get
            Return _CellImageOuterFit
        End Get
        Set(ByVal value As Boolean)
            _CellImageOuterFit = value
            Invalidate()
        End Set
    End Property

    ' A cell image over the cell's fill, else under it at Opacity
    Public Property CellImageOverColor() As Boolean
        Get
            Return _CellImageOverColor
        End Get
        Set(ByVal value As Boolean)
            _CellImageOverColor = value
            Invalidate()
        End Set
    End Property

    ' 0-100: how opaque the fills over an image are
    Public Property Opacity() As Integer
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Integer)
            ' Outside 0–100 throws, leaving the old value.
            If value < 0 OrElse value > 100 Then Throw New ArgumentOutOfRangeException("Opacity", value, "0～100")
            _Opacity = value
            Invalidate()
        End Set
    End Property
#End Region

#Region "Drawing"
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim G As Graphics = e.Graphics
        ' The control's BackColor shows only where no panel is drawn, such as slots beyond
        ' CalCount.
        Using Br As New SolidBrush(BackColor)
            G.FillRectangle(Br, ClientRectangle)
        End Using
        Dim i As Integer
        For i = 0 To CalCount() - 1
            DrawPanel(G, i)
        Next
    End Sub

    Private Sub DrawPanel(ByVal g As Graphics, ByVal index As Integer)
        Dim Pnl As Rectangle = PanelRect(index)
        Dim Ym As Date = MonthStart(index)
        Dim Sep As Rectangle = Pnl
        ' Inflating by the separator width reaches just into the surrounding gaps, which is how
        ' the separators get their colour.
        Sep.Inflate(_SeparatorWidth, _SeparatorWidth)
        Fill(g, _SeparatorColor, Sep)

        ' Over a back image the fills are drawn at Opacity
        Dim Alpha As Integer = 255
        Dim BackImg As Image = Nothing
        If _BackImages.TryGetValue(index, BackImg) Then
            DrawImage(g, BackImg, Pnl, _BackImageOuterFit)
            Alpha = OpacityAlpha()
        End If

        Dim Ttl As Rectangle = TitleRect(Pnl)
        ' Fade scales the colour's own alpha, so a colour that is already partly transparent gets
        ' fainter still.
        Fill(g, Fade(_TitleBackColor, Alpha), Ttl)
        Using Br As New SolidBrush(_TitleForeColor)
            g.DrawString(TitleText(Ym), _TitleFont, Br, Ttl, AlignFormat(ContentAlignment.MiddleCenter))
            If _ButtonVisible Then
                ' The buttons are drawn over the same bar as the title, in the title font and
                ' colour; OnMouseDown tests the same ButtonRect squares.
                g.DrawString("<", _TitleFont, Br, ButtonRect(Pnl, False), AlignFormat(ContentAlignment.MiddleCenter))
                g.DrawString(">", _TitleFont, Br, ButtonRect(Pnl, True), AlignFormat(ContentAlignment.MiddleCenter))
            End If
        End Using

        Dim FirstDay As Integer = If(_SundayStart, 0, 1)
        Dim Heads() As String = If(_JapaneseHeader, _JHeads, _EHeads)
        Dim Col As Integer
        Using Br As New SolidBrush(_HeaderForeColor)
            For Col = 0 To 6
                Dim Hdr As Rectangle = HeaderRect(Pnl, Col)
                Fill(g, Fade(_HeaderBackColor, Alpha), Hdr)
                ' The rotation puts the chosen first weekday in column 0: with a Monday start,
                ' column 6 takes (1 + 6) Mod 7 = 0, Sunday.
                g.DrawString(Heads((FirstDay + Col) Mod 7), _HeaderFont, Br, Hdr, AlignFormat(ContentAlignment.MiddleCenter))
            Next
        End Using

        Dim First As Date = FirstCellDate(index)
        Dim i As Integer
        For i = 0 To 41
            Dim D As Date = First.AddDays(i)
            ' Days outside the panel's month are drawn with the invalid colours.
            DrawCell(g, CellRect(Pnl, i \ 7, i Mod 7), D, D.Month = Ym.Month, Alpha)
        Next
        ' Lines are drawn last so cell fills and images cannot cover them.
        DrawLines(g, Pnl)
    End Sub

    Private Function TitleText(ByVal ym As Date) As String
        If _JapaneseCalendar Then
            ' A new culture with the Japanese calendar each call makes "gg" give the era name and
            ' "y" the year within the era.
            Dim Ci As New CultureInfo("ja-JP")
            Ci.DateTimeFormat.Calendar = New JapaneseCalendar
            Return ym.ToString("ggy年M月", Ci)
        End If
        ' Otherwise the Gregorian year and month numbers, with the same suffix characters as the
        ' era format.
        Return ym.Year.ToString & "年" & ym.Month.ToString & "月"
    End Function

    ' The colour of a date's number by weekday, holiday and month
    Private Function NumberColor(ByVal d As Date, ByVal valid As Boolean) As Color
        ' A holiday is coloured like a Sunday, and this test comes first, so a Saturday holiday
        ' takes the Sunday colour.
        Dim Sunday As Boolean = d.DayOfWeek = DayOfWeek.Sunday OrElse HolidayName(d) <> ""
        If Sunday Then Return If(valid, _SundayForeColor, _InvalidSundayForeColor)
        If d.DayOfWeek = DayOfWeek.Saturday Then Return If(valid, _SaturdayForeColor, _InvalidSaturdayForeColor)
        Return If(valid, _DateForeColor, _InvalidDateForeColor)
    End Function

    Private Sub DrawCell(ByVal g As Graphics, ByVal rct As Rectangle, ByVal d As Date, ByVal valid As Boolean, ByVal alpha As Integer)
        Dim Data As CellData = FindCell(d)
        ' Dates with no stored data use a blank CellData so drawing follows one path; it is not
        ' added to _Cells.
        If Data Is Nothing Then Data = New CellData

        ' Later lines override earlier ones: month validity, then the date's own fill, then today,
        ' then the active date.
        Dim Back As Color = If(valid, _ValidDateBackColor, _InvalidDateBackColor)
        If Not Data.BackColor.IsEmpty Then Back = Data.BackColor
        If _EnableTodayBackColor AndAlso d = Today Then Back = _TodayBackColor
        If _EnableActiveDateBackColor AndAlso d = _ActiveDate Then Back = _ActiveDateBackColor

        ' Without an image only the fill is drawn; with one, CellImageOverColor puts the image
        ' over the fill, else the fill goes over it at Opacity.
        If Data.Image Is Nothing Then
            Fill(g, Fade(Back, alpha), rct)
        ElseIf _CellImageOverColor Then
            Fill(g, Fade(Back, alpha), rct)
            DrawImage(g, Data.Image, rct, _CellImageOuterFit)
        Else
            DrawImage(g, Data.Image, rct, _CellImageOuterFit)
            ' In this order the fill uses Opacity even where the panel has no back image.
            Fill(g, Fade(Back, OpacityAlpha()), rct)
        End If

        ' First line: left mark, number, right mark
        Dim LineH As Integer = Math.Max(_DateFont.Height, _MarkFont.Height)
        Dim Line As New Rectangle(rct.X + 2, rct.Y + 2, rct.Width - 4, LineH)
        Dim Num As Color = If(Data.DateColor.IsEmpty, NumberColor(d, valid), Data.DateColor)
        Dim NumText As String = d.Day.ToString
        Dim NumSize As SizeF = g.MeasureString(NumText, _DateFont)
        Dim NumRect As New RectangleF(Line.X + (Line.Width - NumSize.Width) / 2, Line.Y + (LineH - NumSize.Height) / 2, NumSize.Width, NumSize.Height)
        ' The number's own fill is not faded by Opacity.
        If Not Data.DateBackColor.IsEmpty Then Fill(g, Data.DateBackColor, Rectangle.Round(NumRect))
        If _DateShadowEnabled Then
            Using Br As New SolidBrush(_DateShadowColor)
                ' The shadow goes one pixel right and down before the number, so the number is
                ' drawn over it.
                g.DrawString(NumText, _DateFont, Br, NumRect.X + 1, NumRect.Y + 1)
            End Using
        End If
        Using Br As New SolidBrush(Num)
            g.DrawString(NumText, _DateFont, Br, NumRect.X, NumRect.Y)
        End Using
        ' Marks come after the number, so a wide mark can cover it.
        DrawMark(g, Data.LeftMark, Line, False, Data.LeftMarkBackColor, Data.LeftMarkForeColor)
        DrawMark(g, Data.RightMark, Line, True, Data.RightMarkBackColor, Data.RightMarkForeColor)

        ' Below it the date's text, or its holiday's name
        Dim Text As String = Data.Text
        ' A date's own text wins; the holiday name is used only when there is none and HolidayText
        ' is on.
        If Text = "" AndAlso _HolidayText Then Text = HolidayName(d)
        If Text <> "" Then
            Dim TextRect As Rectangle = Rectangle.FromLTRB(rct.X, Line.Bottom, rct.Right, rct.Bottom)
            ' Without its own text colour the text follows the number's colour, including weekday
            ' and holiday colours.
            Using Br As New SolidBrush(If(Data.TextColor.IsEmpty, Num, Data.TextColor))
                g.DrawString(Text, _TextFont, Br, TextRect, AlignFormat(_TextAlign))
            End Using
        End If

        ' The active and the multi-selected dates get a frame
        If d = _ActiveDate OrElse _Selected.Contains(d) Then
            Using Pn As New Pen(_ActiveDateColor, 2)
                g.DrawRectangle(Pn, rct.X + 1, rct.Y + 1, rct.Width - 2, rct.Height - 2)
            End Using
        End If
    End Sub

    Private Sub DrawMark(ByVal g As Graphics, ByVal mark As String, ByVal line As Rectangle, ByVal right As Boolean, ByVal back As Color, ByVal fore As Color)
        If mark = "" Then Exit Sub
        Dim Size As SizeF = g.MeasureString(mark, _MarkFont)
        ' A left mark starts at the line's left edge; a right mark ends flush with its right edge.
        Dim X As Single = If(right, line.Right - Size.Width, line.X)
        Dim Rct As New RectangleF(X, line.Y, Size.Width, line.Height)
        If Not back.IsEmpty Then Fill(g, back, Rectangle.Round(Rct))
        ' Without its own colour a mark uses DateForeColor, not the weekday colour.
        Using Br As New SolidBrush(If(fore.IsEmpty, _DateForeColor, fore))
            g.DrawString(mark, _MarkFont, Br, Rct, AlignFormat(ContentAlignment.MiddleLeft))
        End Using
    End Sub

    ' Cell borders in SeparatorColor: all, vertical only or horizontal only
    Private Sub DrawLines(ByVal g As Graphics, ByVal pnl As Rectangle)
        ' GridEnabled turns on both directions; each "only" flag adds one.
        Dim Vertical As Boolean = _GridEnabled OrElse _VerticalLineOnly
        Dim Horizontal As Boolean = _GridEnabled OrElse _HorizontalLineOnly
        If Not (Vertical OrElse Horizontal) Then Exit Sub
        ' Vertical lines start at the top of the cell rows, so the weekday header stays unlined.
        Dim Top As Rectangle = CellRect(pnl, 0, 0)
        Dim i As Integer
        Using Pn As New Pen(_SeparatorColor)
            For i = 1 To 6
                Dim X As Integer = CellRect(pnl, 0, i).X
                If Vertical Then g.DrawLine(Pn, X, Top.Y, X, pnl.Bottom - 1)
            Next
            ' Row 0's top edge is drawn too, separating the cells from the header; no line is
            ' drawn under the last row.
            For i = 0 To 5
                Dim Y As Integer = CellRect(pnl, i, 0).Y
                If Horizontal Then g.DrawLine(Pn, pnl.X, Y, pnl.Right - 1, Y)
            Next
        End Using
    End Sub

    ' Fits an image inside a rectangle, or covers it cropped, keeping its proportions
    Private Sub DrawImage(ByVal g As Graphics, ByVal img As Image, ByVal rct As Rectangle, ByVal outerFit As Boolean)
        Dim Scale As Double
        If outerFit Then
            ' Outer fit takes the larger scale so the image covers the rectangle; inner fit the
            ' smaller so it fits inside. A 200×200 image in 100×50 covers at 0.5 as 100×100
            ' cropped 25 top and bottom, or fits at 0.25 as 50×50 with 25 spare each side.
            Scale = Math.Max(rct.Width / img.Width, rct.Height / img.Height)
        Else
            Scale = Math.Min(rct.Width / img.Width, rct.Height / img.Height)
        End If
        Dim W As Integer = CInt(img.Width * Scale)
        Dim H As Integer = CInt(img.Height * Scale)
        ' The clip is saved and restored so cropping to this rectangle does not limit later
        ' drawing.
        Dim State As Drawing2D.GraphicsState = g.Save()
        g.IntersectClip(rct)
        g.DrawImage(img, rct.X + (rct.Width - W) \ 2, rct.Y + (rct.Height - H) \ 2, W, H)
        g.Restore(State)
    End Sub

    Private Shared Sub Fill(ByVal g As Graphics, ByVal col As Color, ByVal rct As Rectangle)
        Using Br As New SolidBrush(col)
            g.FillRectangle(Br, rct)
        End Using
    End Sub

    ' Opacity as an alpha value
    Private Function OpacityAlpha() As Integer
        ' E.g. 50 percent gives 50 × 255 \ 100 = 127.
        Return _Opacity * 255 \ 100
    End Function

    Private Shared Function Fade(ByVal col As Color, ByVal alpha As Integer) As Color
        ' Keeps the colour's RGB and scales its alpha; Color.Empty has alpha 0, so an unset colour
        ' fills nothing.
        Return Color.FromArgb(col.A * alpha \ 255, col)
    End Function

    Private Shared Function AlignFormat(ByVal align As ContentAlignment) As StringFormat
        Dim Sf As New StringFormat
        Select Case align
            ' The column of the alignment (left, centre, right) sets the horizontal placement.
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                Sf.Alignment = StringAlignment.Near
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                Sf.Alignment = StringAlignment.Far
            Case Else
                Sf.Alignment = StringAlignment.Center
        End Select
        Select Case align
            ' Its row (top, middle, bottom) sets the vertical placement; MiddleCenter gives centre
            ' both ways.
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                Sf.LineAlignment = StringAlignment.Near
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                Sf.LineAlignment = StringAlignment.Far
            Case Else
                Sf.LineAlignment = StringAlignment.Center
        End Select
        Return Sf
    End Function
#End Region

#Region "Mouse, keyboard and drops"
    ' A quick second click is a double click, else one more click
    Public Property DoubleClickEnabled() As Boolean
        Get
            ' Stored as the control's StandardDoubleClick style rather than a field.
            Return GetStyle(ControlStyles.StandardDoubleClick)
        End Get
        Set(ByVal value As Boolean)
            SetStyle(ControlStyles.StandardDoubleClick, value)
        End Set
    End Property

    ' Each click adds a date to the selected set or takes it out
    Public Property MultiSelect() As Boolean
        Get
            Return _MultiSelect
        End Get
        Set(ByVal value As Boolean)
            _MultiSelect = value
            ' Turning it off empties the selection, so frames from earlier toggles disappear.
            If Not value Then _Selected.Clear()
            Invalidate()
        End Set
    End Property

    Public Property AllowImageDrop() As Boolean
        Get
            Return _AllowImageDrop
        End Get
        Set(ByVal value As Boolean)
            _AllowImageDrop = value
        End Set
    End Property

    Public Property ShowToolTip() As Boolean
        Get
            Return _ShowToolTip
        End Get
        Set(ByVal value As Boolean)
            _ShowToolTip = value
            ' An empty tip removes the one already set.
            If Not value Then _Tip.SetToolTip(Me, "")
        End Set
    End Property

    ' Ctrl+P prints the calendar
    Public Property PrintKeyEnabled() As Boolean
        Get
            Return _PrintKeyEnabled
        End Get
        Set(ByVal value As Boolean)
            _PrintKeyEnabled = value
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Taking focus on every click lets OnKeyDown receive Ctrl+P.
        Me.Select()
        Dim D As Date
        If e.Button = MouseButtons.Left Then
            Dim Index As Integer = PanelAt(e.Location)
            If _ButtonVisible AndAlso Index >= 0 Then
                Dim Move As Integer = 0
                ' Either button shifts the whole view by one month, whichever panel it sits in,
                ' since MonthStart(±1) is relative to the first month.
                If ButtonRect(PanelRect(Index), False).Contains(e.Location) Then Move = -1
                If ButtonRect(PanelRect(Index), True).Contains(e.Location) Then Move = 1
                If Move <> 0 Then
                    ' Going through the StartYM setter repaints and raises MonthChanged; leaving
                    ' here keeps a button click from also selecting a date.
                    StartYM = ToYM(MonthStart(Move))
                    Exit Sub
                End If
            End If
            If Not CellAt(e.Location, D) Then Exit Sub
            ' With double clicks enabled the second click of a pair is skipped, so it does not
            ' toggle a multi-selected date back.
            If e.Clicks > 1 AndAlso DoubleClickEnabled Then Exit Sub
            ' The active date changes before CellClick, so its handlers already see the clicked
            ' date; ActiveDateChanged fires only if the date differs.
            ActiveDate = D
            RaiseEvent CellClick(Me, New OzCellEventArgs(D, Nothing, Nothing))
            If _MultiSelect Then
                ' Remove returns False when the date was not selected, so one click selects and
                ' the next deselects.
                If Not _Selected.Remove(D) Then _Selected.Add(D)
                _Selected.Sort()
                Invalidate()
                RaiseEvent CellMultiClick(Me, New OzCellEventArgs(D, Nothing, _Selected.ToArray))
            End If
        ElseIf e.Button = MouseButtons.Right AndAlso CellAt(e.Location, D) Then
            RaiseEvent CellRightClick(Me, New OzCellEventArgs(D, Nothing, Nothing))
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim D As Date
        Dim OnCell As Boolean = CellAt(e.Location, D)
        ' Nothing changed when the pointer stays off cells or stays on the same date; mouse moves
        ' within a cell return here.
        If OnCell = _Hovering AndAlso (Not OnCell OrElse D = _HoverDate) Then Exit Sub
        ' CellLeave for the old date always comes before CellEnter for the new one.
        If _Hovering Then RaiseEvent CellLeave(Me, New OzCellEventArgs(_HoverDate, Nothing, Nothing))
        _Hovering = OnCell
        _HoverDate = D
        If OnCell Then RaiseEvent CellEnter(Me, New OzCellEventArgs(D, Nothing, Nothing))
        ' The tip is only updated when the hovered date changes.
        If _ShowToolTip Then _Tip.SetToolTip(Me, If(OnCell, TipText(D), ""))
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        ' Leaving the control ends any hover so the next entry raises CellEnter again.
        If _Hovering Then RaiseEvent CellLeave(Me, New OzCellEventArgs(_HoverDate, Nothing, Nothing))
        _Hovering = False
    End Sub

    ' The date and its text, or its holiday's name
    Private Function TipText(ByVal d As Date) As String
        Dim Text As String = GetText(d)
        If Text = "" Then Text = HolidayName(d)
        ' In a custom .NET format "/" is the culture's date separator, so the separator follows
        ' the current culture.
        Return d.ToString("yyyy/MM/dd") & If(Text = "", "", vbCrLf & Text)
    End Function

    Protected Overrides Sub OnDragEnter(ByVal e As DragEventArgs)
        MyBase.OnDragEnter(e)
        ' Only the presence of files is checked here; whether a file is an image is found out on
        ' drop by LoadImage.
        If _AllowImageDrop AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ' A file on a date cell becomes its image, elsewhere on a panel that panel's back image
    Protected Overrides Sub OnDragDrop(ByVal e As DragEventArgs)
        MyBase.OnDragDrop(e)
        Try
            If Not _AllowImageDrop OrElse Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub
            ' Only the first of several dropped files is used.
            Dim File As String = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
            ' Drop coordinates are screen based, so they are converted before hit testing.
            Dim Pt As Point = PointToClient(New Point(e.X, e.Y))
            Dim D As Date
            Dim Index As Integer = PanelAt(Pt)
            ' A cell takes the file first; a title or header area of a panel gives it to the
            ' panel's back image.
            If CellAt(Pt, D) Then
                SetForeImage(D, File)
                RaiseEvent CellDropFile(Me, New OzCellEventArgs(D, File, Nothing))
            ElseIf Index >= 0 Then
                SetBackImage(Index, File)
                RaiseEvent DropBackImageFile(Me, New OzCalendarEventArgs(ToYM(MonthStart(Index)), File))
            End If
        Catch ex As Exception
            ' A failing load, such as a file that is not an image, is only written to debug
            ' output; the event is not raised because the exception comes before it.
            Debug.WriteLine(ex.ToString)
        End Try
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' Only Ctrl+P while PrintKeyEnabled prints; other keys just pass through.
        If Not (_PrintKeyEnabled AndAlso e.Control AndAlso e.KeyCode = Keys.P) Then Exit Sub
        Try
            Using Doc As New PrintDocument
                AddHandler Doc.PrintPage, AddressOf PrintPage
                ' Prints with the document's default settings, so no printer dialog is shown.
                Doc.Print()
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
        End Try
    End Sub

    ' One page: the calendar as on screen, scaled into the margins
    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' The control is rendered at its screen size through DrawToBitmap, then fitted inside the
        ' page margins keeping its proportions.
        Using Bmp As New Bitmap(Width, Height)
            DrawToBitmap(Bmp, New Rectangle(0, 0, Width, Height))
            DrawImage(e.Graphics, Bmp, e.MarginBounds, False)
        End Using
    End Sub
#End Region

End Class
