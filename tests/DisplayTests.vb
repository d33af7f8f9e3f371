''' <summary>
''' The month display: start, month change, panel layout and the 全般 tab's display switches.
''' </summary>
<TestFixture>
Public Class DisplayTests
    Inherits FormFixture

    <Test>
    Public Sub Start_ShowsThisMonthWithTodayAndYesterdayFilled()
        ' The expected text is the year and month packed as one number, formatted with a literal
        ' slash; for example, 202108 with "0000/00" gives "2021/08".
        Assert.AreEqual((Today.Year * 100 + Today.Month).ToString("0000/00"), _F._TB_YM.Text)
        Assert.AreEqual(Today.AddDays(-1).ToString("yyyy/MM/dd"), _F._TB_SelDt.Text)
        ' At start the view opens on the first day of the current month.
        Assert.AreEqual(New Date(Today.Year, Today.Month, 1), _Cal.MinDate)
        Dim Bmp As Bitmap = Shot()
        ' Corner samples a pixel 5 px in from the cell's left edge and 5 px up from its bottom,
        ' away from the day number and any text.
        Assert.AreEqual(Color.Pink.ToArgb, Corner(Bmp, CellOf(Today)))
        ' On the 1st yesterday may be off the view
        If Today.Day > 1 Then Assert.AreEqual(Color.Orange.ToArgb, Corner(Bmp, CellOf(Today.AddDays(-1))))
    End Sub

    <Test>
    Public Sub MonthBoxAndTitleButtons_MoveTheMonth_AndTheBoxFollows()
        ShowMonth("2021/08")
        Assert.AreEqual(202108, _Cal.StartYM)
        ' A mouse-down near the title bar's right end moves the view one month forward, and the
        ' month box is rewritten to match.
        Click(New Point(_Cal.Width - 4, 4))
        Assert.AreEqual(202109, _Cal.StartYM)
        Assert.AreEqual("2021/09", _F._TB_YM.Text)
        Click(New Point(4, 4))
        ' Two presses at the left end from 2021/09 step back to 2021/07.
        Click(New Point(4, 4))
        Assert.AreEqual("2021/07", _F._TB_YM.Text)
    End Sub

    <Test>
    Public Sub RowsColumnsMonthsAndOrientation_LayOutThePanels()
        ' Index 1 in both boxes gives the 2×2 grid, so the month-count box fills itself with 4.
        _F._CbBx_VMax.SelectedIndex = 1
        _F._CbBx_HMax.SelectedIndex = 1
        Assert.AreEqual("4", _F._TB_MaxNum.Text)
        _F._TB_MaxNum.Text = "2"
        Raise(_F._TB_MaxNum, "OnLeave", EventArgs.Empty)
        ' With MinDate on the 1st, two months on less a day is the last day of the second month
        ' shown.
        Assert.AreEqual(_Cal.MinDate.AddMonths(2).AddDays(-1), _Cal.MaxDate)
        ' 左→右: the second month right of the first
        Assert.IsTrue(TitleIn(1, 0))
        Assert.IsFalse(TitleIn(0, 1))
        ' Index 1 switches the layout so that the second month sits below the first.
        _F._CbBx_Loc.SelectedIndex = 1
        Assert.IsTrue(TitleIn(0, 1))
        Assert.IsFalse(TitleIn(1, 0))
        ' More months than the 2×2 grid holds: refused, the old count kept
        _F._TB_MaxNum.Text = "5"
        Raise(_F._TB_MaxNum, "OnLeave", EventArgs.Empty)
        ' The value 5 is typed and left, but MaxCals still reports 2.
        Assert.AreEqual(2, _Cal.MaxCals)
    End Sub

    ' Whether the slot of a 2×2 grid begins with a title bar
    Private Function TitleIn(ByVal col As Integer, ByVal row As Integer) As Boolean
        ' The sample point is 30 px right of and 2 px below the slot's top-left corner; on a 400
        ' px wide calendar, column 1 samples x = 230.
        Return Shot().GetPixel(_Cal.Width * col \ 2 + 30, _Cal.Height * row \ 2 + 2).ToArgb = _Cal.TitleBackColor.ToArgb
    End Function

    <Test>
    Public Sub JapaneseCalendarAndKanjiHeaderSwitches_ChangeTheDrawing()
        Dim Era As Bitmap = Shot()
        _F._ChkB_JCal.Checked = False
        Dim Western As Bitmap = Shot()
        ' Same compares the PNG encodings byte for byte, so any changed pixel makes the two shots
        ' differ.
        Assert.IsFalse(Same(Era, Western))
        _F._ChkB_JHdr.Checked = False
        Assert.IsFalse(Same(Western, Shot()))
    End Sub

    <Test>
    Public Sub SundayStartSwitch_PutsSundayOrMondayInTheFirstColumn()
        ShowMonth("2021/11")
        ' 7 Nov 2021 is a Sunday and 1 Nov a Monday, so with the Sunday start the 7th sits at x =
        ' 0 and Saturday the 6th lies right of Monday.
        Assert.AreEqual(0, CellOf(#11/7/2021#).X)
        Assert.Greater(CellOf(#11/6/2021#).X, CellOf(#11/1/2021#).X)
        _F._ChkB_SunStr.Checked = False
        Assert.AreEqual(0, CellOf(#11/1/2021#).X)
        Assert.Greater(CellOf(#11/7/2021#).X, CellOf(#11/6/2021#).X)
    End Sub

    <Test>
    Public Sub GridAndLineSwitches_DrawTheCellBorders_OneLineModeAtATime()
        ShowMonth("2021/11")
        Dim Rct As Rectangle = CellOf(#11/11/2021#)
        ' With every line switch off, the cell's left edge near its bottom is plain white; once
        ' Grid is on, the same pixel takes SeparatorColor.
        Assert.AreEqual(Color.White.ToArgb, Shot().GetPixel(Rct.X, Rct.Bottom - 5).ToArgb)
        _F._ChkB_Grid.Checked = True
        Assert.AreEqual(_Cal.SeparatorColor.ToArgb, Shot().GetPixel(Rct.X, Rct.Bottom - 5).ToArgb)
        ' 垂直線 then 水平線: the second takes over from the first
        _F._ChkB_VLine.Checked = True
        _F._ChkB_HLine.Checked = True
        ' Turning HLine on clears both VLine and Grid on the form and on the control.
        Assert.IsFalse(_F._ChkB_VLine.Checked Or _F._ChkB_Grid.Checked Or _Cal.VerticalLineOnly)
        Assert.IsTrue(_F._ChkB_HLine.Checked And _Cal.HorizontalLineOnly)
        _F._ChkB_VLine.Checked = True
        Assert.IsTrue(_F._ChkB_VLine.Checked And _Cal.VerticalLineOnly)
        Assert.IsFalse(_F._ChkB_HLine.Checked Or _Cal.HorizontalLineOnly)
    End Sub

    <Test>
    Public Sub HeaderFontName_IsAppliedOnLeavingTheField()
        _F._TB_Head.Text = "IPAGothic"
        Raise(_F._TB_Head, "OnLeave", EventArgs.Empty)
        Assert.AreEqual("IPAGothic", _Cal.HeaderFont.FontFamily.Name)
    End Sub

    <Test>
    Public Sub OutOfRangeMonthAndGrid_AreRefused_AndTheOldValueKept()
        ShowMonth("2021/13")
        ' The month shown at start is still in place after "2021/13" is refused.
        Assert.AreEqual(Today.Year * 100 + Today.Month, _Cal.StartYM)
        ' Month 00 is out of range even though the year is valid.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() _Cal.StartYM = 202100)
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() _Cal.MaxRows = 8)
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() _Cal.MaxColumns = 0)
        ' MaxRows and MaxColumns keep their start values of 1 after each throw.
        Assert.AreEqual(1, _Cal.MaxRows)
        Assert.AreEqual(1, _Cal.MaxColumns)
    End Sub

    <Test>
    Public Sub Holidays_AreDrawnInTheSundayColour()
        ShowMonth("2021/11")
        _F._ChkB_HolTxt.Checked = False
        Dim Bmp As Bitmap = Shot()
        ' IsRed accepts pixels with R above 200 and G and B below 60; the holiday cell must have
        ' some, while the ordinary Wednesday has none.
        Assert.Greater(Count(Bmp, CellOf(_Hol), AddressOf IsRed), 0)
        Assert.AreEqual(0, Count(Bmp, CellOf(_D), AddressOf IsRed))
    End Sub

End Class
