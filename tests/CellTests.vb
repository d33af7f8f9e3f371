''' <summary>
''' Per-date content: the ｾﾙ tab's text, marks and cell image, クリア, the 全般 tab's cell switches,
''' the back image with 透明度, and the rules they rest on.
''' </summary>
<TestFixture>
Public Class CellTests
    Inherits FormFixture

    ''' <summary>
    ''' Matches only exact opaque magenta, because ToArgb includes alpha, so blended edge pixels are
    ''' not counted.
    ''' </summary>
    Private Shared Function IsMagenta(ByVal c As Color) As Boolean
        Return c.ToArgb = Color.Magenta.ToArgb
    End Function

    Private Shared Function IsLime(ByVal c As Color) As Boolean
        Return c.ToArgb = Color.Lime.ToArgb
    End Function

    ''' <summary>
    ''' Uses a range rather than exact lime, so antialiased glyph pixels count. For example,
    ''' (20,200,30) passes, lime (0,255,0) passes, and magenta fails.
    ''' </summary>
    Private Shared Function IsGreen(ByVal c As Color) As Boolean
        Return c.G > 150 AndAlso c.R < 120 AndAlso c.B < 120
    End Function

    ''' <summary>
    ''' GetBrightness is HSL lightness from 0 to 1. Black text scores 0, and gray (70,70,70) scores
    ''' about 0.27, so it still counts as dark.
    ''' </summary>
    Private Shared Function IsDark(ByVal c As Color) As Boolean
        Return c.GetBrightness < 0.3
    End Function

    <Test>
    Public Sub TextAndAppendedText_FromTheCellTab_AreDrawnWhereTheAlignmentSays()
        ShowMonth("2021/11")
        _F._DTP_Sub.Value = _D
        ' Takes a baseline count before any text is set, so the later comparison measures only the
        ' added text.
        Dim Blank As Integer = Count(Shot(), CellOf(_D), AddressOf IsDark)
        _F._TB_Text_Sub.Text = "abc"
        ' The typed text reaches the calendar only when OnDoubleClick is raised. The second text
        ' is expected to follow the first after a CrLf.
        Raise(_F._TB_Text_Sub, "OnDoubleClick", EventArgs.Empty)
        _F._TB_Text2_Sub.Text = "def"
        Raise(_F._TB_Text2_Sub, "OnDoubleClick", EventArgs.Empty)
        Assert.AreEqual("abc" & vbCrLf & "def", _Cal.GetText(_D))
        Dim Centred As Bitmap = Shot()
        Assert.Greater(Count(Centred, CellOf(_D), AddressOf IsDark), Blank)
        ' Index 0 of the position box is expected to map to TopLeft, and the redrawn cell must
        ' differ from the centred one.
        _F._CbBx_StrPos.SelectedIndex = 0
        Assert.AreEqual(ContentAlignment.TopLeft, _Cal.TextAlign)
        Assert.IsFalse(Same(Centred, Shot()))
    End Sub

    <Test>
    Public Sub Marks_FromTheCellTab_AreDrawnAtTheirEndsInTheirColours()
        ShowMonth("2021/11")
        _F._DTP_Sub.Value = _D
        _F._TB_LMark_Sub.Text = "L"
        Raise(_F._TB_LMark_Sub, "OnDoubleClick", EventArgs.Empty)
        _F._TB_RMark_Sub.Text = "R"
        Raise(_F._TB_RMark_Sub, "OnDoubleClick", EventArgs.Empty)
        Assert.AreEqual("L", _Cal.GetLeftMarked(_D))
        Assert.AreEqual("R", _Cal.GetRightMarked(_D))
        _Cal.SetLeftMarkBackColor(_D, Color.Lime)
        _Cal.SetRightMarkBackColor(_D, Color.Magenta)
        _Cal.SetRightMarkForeColor(_D, Color.Lime)
        Dim Rct As Rectangle = CellOf(_D)
        ' Splits the cell in two with integer division. A 45-pixel-wide cell gives a left half of
        ' 22 and a right half of 23.
        Dim Left As New Rectangle(Rct.X, Rct.Y, Rct.Width \ 2, Rct.Height)
        Dim Right As Rectangle = Rectangle.FromLTRB(Left.Right, Rct.Y, Rct.Right, Rct.Bottom)
        Dim Bmp As Bitmap = Shot()
        ' The left mark's lime back shows in the left half, and no magenta from the right mark
        ' leaks into it.
        Assert.Greater(Count(Bmp, Left, AddressOf IsLime), 0)
        Assert.AreEqual(0, Count(Bmp, Left, AddressOf IsMagenta))
        Assert.Greater(Count(Bmp, Right, AddressOf IsMagenta), 0)
        _Cal.SetRightMarkForeColor(_D, Color.Magenta)
        ' The right mark's lime foreground counts as green. Once it turns magenta, the green count
        ' in the right half must drop.
        Assert.Less(Count(Shot(), Right, AddressOf IsGreen), Count(Bmp, Right, AddressOf IsGreen))
    End Sub

    <Test>
    Public Sub DateColourAndDateFill_ColourTheNumberOnly()
        ShowMonth("2021/11")
        _Cal.SetDateColor(_D, Color.Magenta)
        _Cal.SetDateBackColor(_D, Color.Lime)
        Dim Rct As Rectangle = CellOf(_D)
        Dim Bmp As Bitmap = Shot()
        Assert.Greater(Count(Bmp, Rct, AddressOf IsMagenta), 0)
        ' The lime fill must stay within a quarter of the cell area, so it backs only the number.
        ' For a 40×30 cell, that allows at most 300 pixels.
        Assert.That(Count(Bmp, Rct, AddressOf IsLime), Iz.InRange(1, Rct.Width * Rct.Height \ 4))
    End Sub

    <Test>
    Public Sub CellFill_WithoutForce_KeepsTheFillThere()
        ShowMonth("2021/11")
        ' The first unforced call sets the fill. The second unforced call is expected to leave it
        ' alone, and only the forced call replaces it.
        _Cal.SetBackColor(_D, Color.Lime, False)
        _Cal.SetBackColor(_D, Color.Magenta, False)
        Assert.AreEqual(Color.Lime.ToArgb, Corner(Shot(), CellOf(_D)))
        _Cal.SetBackColor(_D, Color.Magenta, True)
        Assert.AreEqual(Color.Magenta.ToArgb, Corner(Shot(), CellOf(_D)))
    End Sub

    <Test>
    Public Sub ClearButton_ClearsTextsAndFillsOfTheFirstMonthOnly()
        ShowMonth("2021/11")
        ' December lies outside the shown first month, so Clear must leave it untouched.
        Dim NextMonth As Date = #12/1/2021#
        For Each D As Date In New Date() {_D, NextMonth}
            _Cal.SetText(D, "x")
            _Cal.SetBackColor(D, Color.Lime, True)
        Next
        Raise(_F._B_Clr, "OnClick", EventArgs.Empty)
        Assert.AreEqual("", _Cal.GetText(_D))
        Assert.AreEqual("x", _Cal.GetText(NextMonth))
        Dim Bmp As Bitmap = Shot()
        Assert.AreEqual(Color.White.ToArgb, Corner(Bmp, CellOf(_D)))
        Assert.AreEqual(Color.Lime.ToArgb, Corner(Bmp, CellOf(NextMonth)))
    End Sub

    <Test>
    Public Sub HolidayTextAndDateShadowSwitches_ChangeTheCell()
        ShowMonth("2021/11")
        ' Takes a baseline count of red pixels in the holiday cell while the holiday text is on.
        Dim Named As Integer = Count(Shot(), CellOf(_Hol), AddressOf IsRed)
        _F._ChkB_HolTxt.Checked = False
        Assert.Less(Count(Shot(), CellOf(_Hol), AddressOf IsRed), Named)
        _Cal.DateShadowColor = Color.Lime
        ' Setting the shadow colour draws nothing until the switch is checked.
        Assert.AreEqual(0, Count(Shot(), CellOf(_D), AddressOf IsLime))
        _F._ChkB_DtShdw.Checked = True
        Assert.Greater(Count(Shot(), CellOf(_D), AddressOf IsLime), 0)
    End Sub

    <Test>
    Public Sub CellImage_FromTheCellTab_CoversOrFits_AndGoesUnderTheColour()
        ShowMonth("2021/11")
        _F._DTP_Sub.Value = _D
        ' A 40×10 image is much wider than tall. Covering the cell therefore shows more of it than
        ' fitting does, which the range check requires.
        _F._TB_SelImg_Sub.Text = ImageFile(Color.Magenta, 40, 10)
        Raise(_F._TB_SelImg_Sub, "OnLeave", EventArgs.Empty)
        ' ｾﾙ背景外接 is on at the start
        Dim Cover As Integer = Count(Shot(), CellOf(_D), AddressOf IsMagenta)
        _F._ChkB_CellOutFit.Checked = False
        Dim Fit As Integer = Count(Shot(), CellOf(_D), AddressOf IsMagenta)
        Assert.That(Fit, Iz.InRange(1, Cover - 1))
        ' With the switch off, the image goes under the cell colour, so none of it shows.
        _F._ChkB_OvrCol.Checked = False
        Assert.AreEqual(0, Count(Shot(), CellOf(_D), AddressOf IsMagenta))
    End Sub

    <Test>
    Public Sub BackImage_FromTheBoxOrItsDrop_ShowsThroughAtTheOpacity()
        ShowMonth("2021/11")
        Dim File As String = ImageFile(Color.Magenta, 10, 10)
        ' Opacity is set before the image is chosen.
        _F._TB_Opa.Text = "50"
        Raise(_F._TB_Opa, "OnLeave", EventArgs.Empty)
        _F._TB_BakImg.Text = File
        Raise(_F._TB_BakImg, "OnLeave", EventArgs.Empty)
        Assert.AreEqual(File, _Cal.BackImageFile)
        ' A white cell at half opacity over magenta
        Dim Cell As Color = Color.FromArgb(Corner(Shot(), CellOf(_D)))
        ' White at 50% over magenta gives a green channel of about 255 × 0.5 ≈ 127. The range
        ' 100–160 allows for rounding and blending.
        Assert.That(CInt(Cell.G), Iz.InRange(100, 160))
        ' The square image fits below the title; covering, it is under the title too
        Dim Fit As Integer = Shot().GetPixel(30, 2).ToArgb
        _F._ChkB_OutFit.Checked = True
        Assert.AreNotEqual(Fit, Shot().GetPixel(30, 2).ToArgb)

        ' The file is cleared so that only the drop can set it again.
        _Cal.BackImageFile = ""
        Raise(_F._TB_BakImg, "OnDragDrop", Drag(File, Point.Empty))
        Assert.AreEqual(File, _Cal.BackImageFile)
    End Sub

    <Test>
    Public Sub AppendText_AddsANewLineOnlyWhenAskedAndThereIsText()
        ' Asking for a new line on empty text adds none. The next append without one concatenates
        ' directly.
        _Cal.AppendText(_D, "a", True)
        Assert.AreEqual("a", _Cal.GetText(_D))
        _Cal.AppendText(_D, "b", False)
        Assert.AreEqual("ab", _Cal.GetText(_D))
    End Sub

    <Test>
    Public Sub OpacityAndImageSetters_RefuseBadInput_AndFullOpacityHidesTheBackImage()
        ' 101 is out of range, so Opacity must still read 80.
        _F._TB_Opa.Text = "101"
        Raise(_F._TB_Opa, "OnLeave", EventArgs.Empty)
        Assert.AreEqual(80, _Cal.Opacity)
        ' A fresh temporary file holds no image. Both setters must throw, and BackImageFile stays
        ' Nothing.
        Dim NotImage As String = IO.Path.GetTempFileName
        Assert.Catch(Sub() _Cal.SetForeImage(_D, NotImage))
        Assert.Catch(Sub() _Cal.BackImageFile = NotImage)
        Assert.IsNull(_Cal.BackImageFile)

        ' At opacity 100 the back image must leave the drawing unchanged.
        _Cal.Opacity = 100
        Dim Plain As Bitmap = Shot()
        _Cal.BackImageFile = ImageFile(Color.Magenta, 10, 10)
        Assert.IsTrue(Same(Plain, Shot()))
    End Sub

End Class
