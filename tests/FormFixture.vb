''' <summary>
''' The tester form as the program starts it, and the user's input to its calendar: the control's
''' protected On... methods, which the runtime calls for the mouse, keyboard and drops.
''' </summary>
<Apartment(Threading.ApartmentState.STA)>
Public MustInherit Class FormFixture

    Protected _F As test.Form1
    Protected _Cal As OzCalendar.OzCalendar
    ' An ordinary Wednesday, and a public holiday (Culture Day) in the same month
    Protected ReadOnly _D As Date = #11/10/2021#
    Protected ReadOnly _Hol As Date = #11/3/2021#

    <SetUp>
    Public Sub StartForm()
        _F = New test.Form1
        _F.Show()
        Application.DoEvents()
        _Cal = _F._Cal
    End Sub

    <TearDown>
    Public Sub CloseForm()
        _F.Close()
        _F.Dispose()
    End Sub

    ' The month typed into 年月 and applied on leaving it
    Protected Sub ShowMonth(ByVal ym As String)
        _F._TB_YM.Text = ym
        Raise(_F._TB_YM, "OnLeave", EventArgs.Empty)
    End Sub

    Protected Shared Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        Dim M As Reflection.MethodInfo = target.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        M.Invoke(target, New Object() {e})
    End Sub

    Protected Sub Click(ByVal pt As Point, Optional ByVal button As MouseButtons = MouseButtons.Left, Optional ByVal clicks As Integer = 1)
        Raise(_Cal, "OnMouseDown", New MouseEventArgs(button, clicks, pt.X, pt.Y, 0))
    End Sub

    Protected Sub MoveTo(ByVal pt As Point)
        Raise(_Cal, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, pt.X, pt.Y, 0))
    End Sub

    ' A file dragged onto a control at a point of the calendar
    Protected Function Drag(ByVal file As String, ByVal pt As Point) As DragEventArgs
        Dim Scr As Point = _Cal.PointToScreen(pt)
        Dim Data As New DataObject(DataFormats.FileDrop, New String() {file})
        Return New DragEventArgs(Data, 0, Scr.X, Scr.Y, DragDropEffects.All, DragDropEffects.None)
    End Function

    ' A date's cell as the calendar's own hit testing finds it, by moving the pointer over it
    Protected Function CellOf(ByVal d As Date) As Rectangle
        Dim Cur As Date = Date.MinValue
        Dim Enter As OzCalendar.OzCalendar.CellEnterEventHandler = Sub(s, e) Cur = e.CellDate
        Dim Leave As OzCalendar.OzCalendar.CellLeaveEventHandler = Sub(s, e) Cur = Date.MinValue
        AddHandler _Cal.CellEnter, Enter
        AddHandler _Cal.CellLeave, Leave
        Try
            Dim Inside As Func(Of Integer, Integer, Boolean) = Function(px, py)
                                                                   MoveTo(New Point(px, py))
                                                                   Return Cur = d
                                                               End Function
            Dim X, Y As Integer
            For Y = 0 To _Cal.Height - 1 Step 8
                For X = 0 To _Cal.Width - 1 Step 8
                    If Inside(X, Y) Then
                        Dim L As Integer = X, R As Integer = X, T As Integer = Y, B As Integer = Y
                        While L > 0 AndAlso Inside(L - 1, Y) : L -= 1 : End While
                        While R < _Cal.Width - 1 AndAlso Inside(R + 1, Y) : R += 1 : End While
                        While T > 0 AndAlso Inside(X, T - 1) : T -= 1 : End While
                        While B < _Cal.Height - 1 AndAlso Inside(X, B + 1) : B += 1 : End While
                        MoveTo(New Point(0, 0))
                        Return Rectangle.FromLTRB(L, T, R + 1, B + 1)
                    End If
                Next
            Next
            Assert.Fail("no cell for " & d.ToShortDateString)
            Return Rectangle.Empty
        Finally
            RemoveHandler _Cal.CellEnter, Enter
            RemoveHandler _Cal.CellLeave, Leave
        End Try
    End Function

    Protected Shared Function Center(ByVal rct As Rectangle) As Point
        Return New Point(rct.X + rct.Width \ 2, rct.Y + rct.Height \ 2)
    End Function

    ' A pixel near a cell's bottom-left corner, clear of its number, text and frame
    Protected Shared Function Corner(ByVal bmp As Bitmap, ByVal rct As Rectangle) As Integer
        Return bmp.GetPixel(rct.X + 5, rct.Bottom - 5).ToArgb
    End Function

    ' The calendar as drawn
    Protected Function Shot() As Bitmap
        Dim Bmp As New Bitmap(_Cal.Width, _Cal.Height)
        _Cal.DrawToBitmap(Bmp, New Rectangle(0, 0, _Cal.Width, _Cal.Height))
        Return Bmp
    End Function

    Protected Shared Function Count(ByVal bmp As Bitmap, ByVal rct As Rectangle, ByVal match As Func(Of Color, Boolean)) As Integer
        Dim N, X, Y As Integer
        For Y = rct.Top To rct.Bottom - 1
            For X = rct.Left To rct.Right - 1
                If match(bmp.GetPixel(X, Y)) Then N += 1
            Next
        Next
        Return N
    End Function

    Protected Shared Function Same(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        Return Bytes(a).SequenceEqual(Bytes(b))
    End Function

    Private Shared Function Bytes(ByVal bmp As Bitmap) As Byte()
        Using Ms As New IO.MemoryStream
            bmp.Save(Ms, Imaging.ImageFormat.Png)
            Return Ms.ToArray
        End Using
    End Function

    Protected Shared Function IsRed(ByVal c As Color) As Boolean
        Return c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60
    End Function

    ' A PNG of one colour, in the temp folder
    Protected Shared Function ImageFile(ByVal col As Color, ByVal w As Integer, ByVal h As Integer) As String
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, "ozcal_" & col.Name & w & "x" & h & ".png")
        Using Bmp As New Bitmap(w, h)
            Using G As Graphics = Graphics.FromImage(Bmp)
                G.Clear(col)
            End Using
            Bmp.Save(File, Imaging.ImageFormat.Png)
        End Using
        Return File
    End Function

End Class
