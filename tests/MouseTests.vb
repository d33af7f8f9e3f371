''' <summary>
''' The user's mouse, drops and keys on the calendar, the form's handlers doing the rest.
''' </summary>
<TestFixture>
Public Class MouseTests
    Inherits FormFixture

    ''' <summary>
    ''' Counted adds one here for each CellClick or CellRightClick a test hooks it to.
    ''' </summary>
    Private _Clicks As Integer

    Private Sub Counted(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs)
        _Clicks += 1
    End Sub

    <Test>
    Public Sub LeftClickOnACell_SelectsItAndLoadsTheCellTab()
        ShowMonth("2021/11")
        _Cal.SetText(_D, "memo")
        _Cal.SetRightMark(_D, "R")
        Dim A As Point = Center(CellOf(_D))
        ' Focus is placed on the month box first, so the last assertion shows that the click moves
        ' focus onto the calendar.
        _F._TB_YM.Focus()
        Click(A)
        Assert.AreEqual("11/10がｸﾘｯｸされた", _F._StsMsg.Text)
        Assert.AreEqual(_D, _Cal.ActiveDate)
        Assert.AreEqual(_D.ToString("yyyy/MM/dd"), _F._TB_SelDt.Text)
        Assert.AreEqual("memo", _F._TB_Text_Sub.Text)
        Assert.AreEqual("R", _F._TB_RMark_Sub.Text)
        Assert.AreSame(_Cal, _F._SC.ActiveControl)
    End Sub

    <Test>
    Public Sub ClickOutsideTheCells_RaisesNoCellEvent()
        AddHandler _Cal.CellClick, AddressOf Counted
        AddHandler _Cal.CellRightClick, AddressOf Counted
        Dim Ym As Integer = _Cal.StartYM
        ' The middle of the title bar, unlike its two ends, neither changes the month nor counts
        ' as a cell.
        Click(New Point(_Cal.Width \ 2, 4))
        Click(New Point(_Cal.Width \ 2, 4), MouseButtons.Right)
        Assert.AreEqual(0, _Clicks)
        Assert.AreEqual(Ym, _Cal.StartYM)
    End Sub

    <Test>
    Public Sub RightClickOnACell_RaisesCellRightClick()
        ShowMonth("2021/11")
        Click(Center(CellOf(_D)), MouseButtons.Right)
        Assert.AreEqual("11/10が右ｸﾘｯｸされた", _F._StsMsg.Text)
        ' A right-click also sets the date picker on the cell tab.
        Assert.AreEqual(_D, _F._DTP_Sub.Value.Date)
    End Sub

    <Test>
    Public Sub PointerMovingBetweenCells_RaisesLeaveThenEnter()
        ShowMonth("2021/11")
        Dim A As Point = Center(CellOf(_D))
        Dim B As Point = Center(CellOf(_D.AddDays(1)))
        Dim Log As New List(Of String)
        AddHandler _Cal.CellEnter, Sub(s, e) Log.Add("enter " & e.CellDate.Day)
        AddHandler _Cal.CellLeave, Sub(s, e) Log.Add("leave " & e.CellDate.Day)
        MoveTo(A)
        Assert.AreEqual("11/10にEnter", _F._StsMsg.Text)
        MoveTo(B)
        ' Leaving the control ends the sequence with a leave for the last cell entered, and the
        ' status line reports it.
        Raise(_Cal, "OnMouseLeave", EventArgs.Empty)
        Assert.AreEqual(New String() {"enter 10", "leave 10", "enter 11", "leave 11"}, Log.ToArray)
        Assert.AreEqual("11/11からLeave", _F._StsMsg.Text)
    End Sub

    <Test>
    Public Sub MultiSelect_ListsTheClickedDatesInOrder_AndASecondClickTakesOneOut()
        ShowMonth("2021/11")
        Dim A As Point = Center(CellOf(_D))
        Dim B As Point = Center(CellOf(_D.AddDays(1)))
        _F._ChkB_MltSel.Checked = True
        Click(B)
        Click(A)
        ' The 11th was clicked before the 10th, yet the list is in date order.
        Assert.AreEqual(New String() {_D.ToString, _D.AddDays(1).ToString}, _F._LB_Data_Sub.Items.Cast(Of String).ToArray)
        ' A second click on a date already in the set removes it.
        Click(B)
        Assert.AreEqual(New String() {_D.ToString}, _F._LB_Data_Sub.Items.Cast(Of String).ToArray)
        ' Switching it off empties the set
        _F._ChkB_MltSel.Checked = False
        _F._ChkB_MltSel.Checked = True
        Click(B)
        ' After the switch goes off and on again, only the newly clicked date is listed.
        Assert.AreEqual(New String() {_D.AddDays(1).ToString}, _F._LB_Data_Sub.Items.Cast(Of String).ToArray)
    End Sub

    <Test>
    Public Sub QuickSecondClick_IsOneMoreClickOnlyWhileDoubleClickIsOff()
        ShowMonth("2021/11")
        Dim A As Point = Center(CellOf(_D))
        AddHandler _Cal.CellClick, AddressOf Counted
        _F._ChkB_EnbDblClk.Checked = False
        Click(A)
        Click(A, clicks:=2)
        ' With double-click off, a mouse-down reporting two clicks still raises CellClick, so the
        ' two presses give 2.
        Assert.AreEqual(2, _Clicks)
        _F._ChkB_EnbDblClk.Checked = True
        Click(A)
        Click(A, clicks:=2)
        ' With double-click on, only the single click counts, so the total rises from 2 to 3
        ' rather than 4.
        Assert.AreEqual(3, _Clicks)
    End Sub

    <Test>
    Public Sub FileDroppedOnACellOrATitle_BecomesItsImage()
        ShowMonth("2021/11")
        _F._ChkB_EnbDrop.Checked = True
        Assert.IsTrue(_Cal.AllowDrop)
        Dim File As String = ImageFile(Color.Magenta, 10, 10)
        Dim Rct As Rectangle = CellOf(_D)
        ' Drag converts the point to screen coordinates, since drag events carry the pointer's
        ' screen position.
        Dim E As DragEventArgs = Drag(File, Center(Rct))
        Raise(_Cal, "OnDragEnter", E)
        Assert.AreEqual(DragDropEffects.Copy, E.Effect)
        Raise(_Cal, "OnDragDrop", E)
        Assert.AreEqual(File, _F._TB_SelImg_Sub.Text)
        Assert.AreEqual(_D, _F._DTP_Sub.Value.Date)
        ' The dropped magenta image must show in the cell's pixels, not only in the cell tab's
        ' path box.
        Assert.Greater(Count(Shot(), Rct, Function(c) c.ToArgb = Color.Magenta.ToArgb), 0)
        ' A drop on the title bar's middle sets the background image instead of a cell's image.
        Raise(_Cal, "OnDragDrop", Drag(File, New Point(_Cal.Width \ 2, 4)))
        Assert.AreEqual(File, _F._TB_BakImg.Text)
        Assert.AreEqual(File, _Cal.BackImageFile)
    End Sub

    <Test>
    Public Sub Drop_IsRefusedWhileImageDropIsOff()
        _Cal.AllowImageDrop = False
        Dim E As DragEventArgs = Drag(ImageFile(Color.Magenta, 10, 10), New Point(_Cal.Width \ 2, 4))
        Raise(_Cal, "OnDragEnter", E)
        ' With image drop off, DragEnter leaves the effect at None, and the drop that follows sets
        ' no background image.
        Assert.AreEqual(DragDropEffects.None, E.Effect)
        Raise(_Cal, "OnDragDrop", E)
        Assert.IsNull(_Cal.BackImageFile)
    End Sub

    <Test>
    Public Sub ToolTipSwitch_ShowsTheDateAndItsTextOrNothing()
        ShowMonth("2021/11")
        Dim A As Point = Center(CellOf(_D))
        Dim B As Point = Center(CellOf(_Hol))
        ' The control's private _Tip field is read by reflection, so the test can check the text
        ' the tooltip would show.
        Dim Tip As ToolTip = CType(GetType(OzCalendar.OzCalendar).GetField("_Tip", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_Cal), ToolTip)
        _Cal.SetText(_D, "memo")
        _F._ChkB_TT.Checked = True
        MoveTo(A)
        Assert.AreEqual(_D.ToString("yyyy/MM/dd") & vbCrLf & "memo", Tip.GetToolTip(_Cal))
        MoveTo(B)
        ' The holiday has no text of its own, so its holiday name follows the date.
        Assert.AreEqual(_Hol.ToString("yyyy/MM/dd") & vbCrLf & "Culture Day", Tip.GetToolTip(_Cal))
        _F._ChkB_TT.Checked = False
        MoveTo(A)
        Assert.AreEqual("", Tip.GetToolTip(_Cal))
    End Sub

    ' Print jobs the queue has seen, done or not
    Private Shared Function Jobs() As Integer
        ' The output has one line per job, finished or not; empty lines are dropped after
        ' splitting on LF.
        Dim Info As New Diagnostics.ProcessStartInfo("lpstat", "-W all -o") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using P As Diagnostics.Process = Diagnostics.Process.Start(Info)
            Dim Lines As String = P.StandardOutput.ReadToEnd
            P.WaitForExit()
            Return Lines.Split(New Char() {ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).Length
        End Using
    End Function

    <Test>
    Public Sub CtrlP_PrintsTheCalendarToAPdf_WhilePrintIsOn()
        Dim Folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(Folder)
        ' cups-pdf names a file after its job number, which starts over when cups is set up anew
        Dim Start As Date = Now.AddSeconds(-1)
        Assert.IsTrue(_F._ChkB_Prt.Checked)
        Raise(_Cal, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.P))
        Dim Until As Date = Now.AddSeconds(60)
        ' The poll runs every 500 ms for up to 60 s, since printing finishes after OnKeyDown has
        ' returned.
        While Written(Folder, Start) = 0 AndAlso Now < Until
            Threading.Thread.Sleep(500)
        End While
        Assert.Greater(Written(Folder, Start), 0)
    End Sub

    Private Function Written(ByVal Folder As String, ByVal Since As Date) As Integer
        Return IO.Directory.GetFiles(Folder, "*.pdf").Count(Function(F) IO.File.GetLastWriteTime(F) >= Since)
    End Function

    <Test>
    Public Sub CtrlP_DoesNothingWhilePrintIsOff()
        _F._ChkB_Prt.Checked = False
        Dim Before As Integer = Jobs()
        Raise(_Cal, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.P))
        ' An equal job count before and after the key press means no job was queued.
        Assert.AreEqual(Before, Jobs())
    End Sub

    <Test>
    Public Sub DrawToBitmap_GivesTheCalendarAsOnScreen()
        _Cal.Refresh()
        ' Refresh and DoEvents make the screen show the current drawing before it is copied.
        Application.DoEvents()
        Dim Screen As New Bitmap(_Cal.Width, _Cal.Height)
        Using G As Graphics = Graphics.FromImage(Screen)
            G.CopyFromScreen(_Cal.PointToScreen(Point.Empty), Point.Empty, _Cal.Size)
        End Using
        Dim Drawn As Bitmap = Shot()
        Dim Differ As Integer = 0
        Dim X, Y As Integer
        For Y = 0 To Drawn.Height - 1 Step 2
            ' Every second pixel in each direction is compared, so there are about Width·Height/4
            ' samples.
            For X = 0 To Drawn.Width - 1 Step 2
                If Drawn.GetPixel(X, Y).ToArgb <> Screen.GetPixel(X, Y).ToArgb Then Differ += 1
            Next
        Next
        ' Only the edges of the text are smoothed otherwise
        Assert.Less(Differ, Drawn.Width * Drawn.Height \ 4 \ 50)
    End Sub

End Class
