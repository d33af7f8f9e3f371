' Wires a demonstration form to the _Cal calendar control. The load handler seeds the control's
' display settings and input boxes. Calendar events copy the clicked, entered, dropped or
' displayed dates and file paths back into text boxes, the date picker and the status label, and
' button and check-box handlers push the user's choices into the control. The date picker _DTP_Sub
' is the shared hand-off point: cell click, right click and file drop set it, and each per-date
' color button applies its color to whatever date it holds. Every handler except the
' background-image DragEnter passes exceptions to _LogOut, so a failure keeps earlier assignments
' and skips the remaining steps.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the setup steps in a fixed order: it fills the alignment combo, configures the
    ''' calendar, fills the size label and month box, sets the active date, and only then calls
    ''' GetSts and sets _Inz. An exception at any step skips everything after it, so _Inz becomes
    ''' True only when the whole sequence succeeded.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' GetNames returns the member names of ContentAlignment ordered by their underlying
            ' values, and the combo gets them as plain strings, so its items match the enum names
            ' exactly.
            Dim AlignNames() As String = System.Enum.GetNames(GetType(System.Drawing.ContentAlignment))

            Dim i As Integer
            For i = 0 To AlignNames.Length - 1
                _CbBx_StrPos.Items.Add(AlignNames(i))
            Next

            _Cal.StartYM = (Today.Year * 100) + Today.Month
            _Cal.ContextMenuStrip = _CMS
            _Cal.TodayBackColor = Color.Pink
            _Cal.ActiveDateColor = Color.OrangeRed
            _Cal.ActiveDateBackColor = Color.Orange
            _Cal.DateFont = New Font("MS UI Gothic", 12.0!, FontStyle.Bold)
            _Cal.Opacity = 80
            ' The label shows width and height joined by a multiplication sign, the same format
            ' _Cal_Resize uses, so the two stay consistent.
            _L_Size.Text = _Cal.Width.ToString & "×" & _Cal.Height.ToString
            _TB_YM.Text = ((Today.Year * 100) + Today.Month).ToString
            ' Sets the active date to the day before today, after the colors for the active date
            ' have been assigned.
            _Cal.ActiveDate = Today.AddDays(-1)

            Call GetSts()
            _Inz = True

        Catch ex As Exception
            _LogOut(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the calendar's active date into _TB_SelDt. In a custom DateTime format the "/" is
    ''' replaced by the current culture's date separator, so the text can differ by culture.
    ''' </summary>
    Private Sub _Cal_ActiveDateChanged(ByVal sender As Object, ByVal e As OzCalendar.OzCalendarEventArgs) Handles _Cal.ActiveDateChanged
        Try

            _TB_SelDt.Text = _Cal.ActiveDate.ToString("yyyy/MM/dd")

        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the size label in step with the control whenever it is resized, using the same
    ''' width×height text built in Me_Load.
    ''' </summary>
    Private Sub _Cal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Cal.Resize
        Try

            _L_Size.Text = _Cal.Width.ToString & "×" & _Cal.Height.ToString

        Catch ex As Exception
            _LogOut(ex)

        End Try

    End Sub


    ''' <summary>
    ''' A file dropped on a cell loads that cell's date into the date picker and its path into the
    ''' sub image box, so the next per-date button applies to the cell that received the drop.
    ''' </summary>
    Private Sub _Cal_CellDropFile(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs) Handles _Cal.CellDropFile
        Try
            _DTP_Sub.Value = e.CellDate
            _TB_SelImg_Sub.Text = e.CellFile

        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Shows the path of a file dropped as the calendar background, the same text box that the text
    ''' box's own drop handler fills.
    ''' </summary>
    Private Sub _Cal_DropBackImageFile(ByVal sender As Object, ByVal e As OzCalendar.OzCalendarEventArgs) Handles _Cal.DropBackImageFile
        Try
            _TB_BakImg.Text = e.CalendarFile
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the clicked cell into the per-date editing area: the date picker, plus that date's
    ''' text and left and right marks read back from the calendar.
    ''' </summary>
    Private Sub _Cal_CellClick(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs) Handles _Cal.CellClick
        Try
            _StsMsg.Text = e.CellDate.ToString("MM/dd") & "がｸﾘｯｸされた"

            _DTP_Sub.Value = e.CellDate
            ' This reads the calendar's ActiveDate, not e.CellDate, so the box shows whatever the
            ' control holds as active at the moment the event is raised.
            _TB_SelDt.Text = _Cal.ActiveDate.ToString("yyyy/MM/dd")
            _TB_Text_Sub.Text = _Cal.GetText(e.CellDate)
            _TB_LMark_Sub.Text = _Cal.GetLeftMarked(e.CellDate)
            _TB_RMark_Sub.Text = _Cal.GetRightMarked(e.CellDate)

        Catch ex As Exception
            _LogOut(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch on each multi-click, so it shows only the latest selection.
    ''' An empty CellDates array leaves it empty, and a Nothing array throws on Length, which is
    ''' logged after the Clear.
    ''' </summary>
    Private Sub _Cal_CellMultiClick(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs) Handles _Cal.CellMultiClick
        Try
            _LB_Data_Sub.Items.Clear()
            Dim i As Integer
            For i = 0 To e.CellDates.Length - 1
                ' Uses DateTime's default ToString, which includes the time part and follows the
                ' current culture, unlike the fixed formats used elsewhere in this form.
                _LB_Data_Sub.Items.Add(e.CellDates(i).ToString)
            Next
        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Unlike CellClick, this only moves the date picker and does not refresh the text or mark
    ''' boxes, so they may still show another date's values.
    ''' </summary>
    Private Sub _Cal_CellRightClick(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs) Handles _Cal.CellRightClick
        Try
            _StsMsg.Text = e.CellDate.ToString("MM/dd") & "が右ｸﾘｯｸされた"
            _DTP_Sub.Value = e.CellDate

            Debug.WriteLine(e.CellDate.ToString("MM/dd") & "が右ｸﾘｯｸされた")

        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub


    ''' <summary>
    ''' CellLeave and CellEnter both write to the same status label, so the label shows whichever of
    ''' the two ran last.
    ''' </summary>
    Private Sub _Cal_CellLeave(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs) Handles _Cal.CellLeave
        Try
            _StsMsg.Text = e.CellDate.ToString("MM/dd") & "からLeave"

        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub


    Private Sub _Cal_CellEnter(ByVal sender As Object, ByVal e As OzCalendar.OzCellEventArgs) Handles _Cal.CellEnter
        Try
            _StsMsg.Text = e.CellDate.ToString("MM/dd") & "にEnter"

        Catch ex As Exception
            _LogOut(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Formats the packed year-month integer with a numeric mask, in which "/" is a literal: 123405
    ''' becomes "1234/05". _TB_YM_Leave strips the slash to get 123405 back.
    ''' </summary>
    Private Sub _Cal_MonthChanged(ByVal sender As Object, ByVal e As OzCalendar.OzCalendarEventArgs) Handles _Cal.MonthChanged
        Try
            _TB_YM.Text = e.CalendarYM.ToString("0000/00")
        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Renders the control as it currently looks into a bitmap of its own size and saves it.
    ''' Cancelling the dialog exits before any drawing.
    ''' </summary>
    Private Sub _B_Out_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Out.Click
        Try
            If _SavFileDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If


            Using Ws As New Bitmap(_Cal.Width, _Cal.Height)
                Dim Rct As New Rectangle(0, 0, _Cal.Width, _Cal.Height)

                _Cal.DrawToBitmap(Ws, Rct)
                ' The image is always encoded as JPEG whatever extension the chosen file name has.
                ' The Using block disposes the bitmap even if Save throws.
                Ws.Save(_SavFileDlg.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using

        Catch ex As Exception
            _LogOut(ex)

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all fourteen global color buttons. Each button's BackColor stores its
    ''' current color and seeds the dialog, and a cancel leaves both the button and the calendar
    ''' unchanged.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles _B_DtForCol.Click, _B_HdrBakCol.Click, _B_HdrForCol.Click, _
    _B_InvBakCol.Click, _B_InvNrmCol.Click, _B_InvSatCol.Click, _B_InvSunCol.Click, _
    _B_SatCol.Click, _B_SelDtCol.Click, _B_SunCol.Click, _B_TtlBakCol.Click, _
    _B_TtlCol.Click, _B_DtShdwCol.Click, _B_CellBakCol.Click
        Try
            ' CType throws if the sender is not a Button; that exception goes to _LogOut before
            ' any dialog appears.
            Dim Btn As Button = CType(sender, Button)

            _ColDlg.Color = Btn.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Btn.BackColor = _ColDlg.Color

            ' Dispatch is by the control's Name string, so renaming a button stops it from
            ' reaching the calendar without any error, because there is no Case Else.
            Select Case Btn.Name

                Case "_B_TtlBakCol"
                    _Cal.TitleBackColor = _B_TtlBakCol.BackColor

                Case "_B_TtlCol"
                    _Cal.TitleForeColor = _B_TtlCol.BackColor

                Case "_B_HdrBakCol"
                    _Cal.HeaderBackColor = _B_HdrBakCol.BackColor

                Case "_B_HdrForCol"
                    _Cal.HeaderForeColor = _B_HdrForCol.BackColor

                Case "_B_DtForCol"
                    _Cal.DateForeColor = _B_DtForCol.BackColor

                Case "_B_SatCol"
                    _Cal.SaturdayForeColor = _B_SatCol.BackColor

                Case "_B_SunCol"
                    _Cal.SundayForeColor = _B_SunCol.BackColor

                Case "_B_InvNrmCol"
                    _Cal.InvalidDateForeColor = _B_InvNrmCol.BackColor

                Case "_B_InvSatCol"
                    _Cal.InvalidSaturdayForeColor = _B_InvSatCol.BackColor

                Case "_B_InvSunCol"
                    _Cal.InvalidSundayForeColor = _B_InvSunCol.BackColor


                Case "_B_DtShdwCol"
                    _Cal.DateShadowColor = _B_DtShdwCol.BackColor

                Case "_B_CellBakCol"
                    _Cal.ValidDateBackColor = _B_CellBakCol.BackColor

                Case "_B_InvBakCol"
                    _Cal.InvalidDateBackColor = _B_InvBakCol.BackColor

                Case "_B_SelDtCol"
                    _Cal.ActiveDateColor = _B_SelDtCol.BackColor

            End Select
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the other per-date buttons: preload the dialog with the button color, stop
    ''' on cancel, store the new color on the button, then apply it to the date currently in
    ''' _DTP_Sub.
    ''' </summary>
    Private Sub _B_DtColSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_DtColSub.Click
        Try
            _ColDlg.Color = _B_DtColSub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_DtColSub.BackColor = _ColDlg.Color
            _Cal.SetDateColor(_DTP_Sub.Value, _B_DtColSub.BackColor)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_CellBakCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_CellBakCol_Sub.Click
        Try
            _ColDlg.Color = _B_CellBakCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_CellBakCol_Sub.BackColor = _ColDlg.Color
            ' Unlike the other per-date setters, this passes a third argument taken from the
            ' _ChkB_FrcRst_Sub check box.
            _Cal.SetBackColor(_DTP_Sub.Value, _B_CellBakCol_Sub.BackColor, _ChkB_FrcRst_Sub.Checked)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_TextCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_TextCol_Sub.Click
        Try
            _ColDlg.Color = _B_TextCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_TextCol_Sub.BackColor = _ColDlg.Color
            _Cal.SetForeColor(_DTP_Sub.Value, _B_TextCol_Sub.BackColor)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The left and right mark buttons each set one color, fore or back, for one side's mark on the
    ''' date in the picker. They do not change the mark text read in _Cal_CellClick.
    ''' </summary>
    Private Sub _B_LMarkBakCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_LMarkBakCol_Sub.Click
        Try
            _ColDlg.Color = _B_LMarkBakCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_LMarkBakCol_Sub.BackColor = _ColDlg.Color
            _Cal.SetLeftMarkBackColor(_DTP_Sub.Value, _B_LMarkBakCol_Sub.BackColor)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_LMarkForCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_LMarkForCol_Sub.Click
        Try
            _ColDlg.Color = _B_LMarkForCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_LMarkForCol_Sub.BackColor = _ColDlg.Color
            _Cal.SetLeftMarkForeColor(_DTP_Sub.Value, _B_LMarkForCol_Sub.BackColor)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_RMarkBakCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_RMarkBakCol_Sub.Click
        Try
            _ColDlg.Color = _B_RMarkBakCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_RMarkBakCol_Sub.BackColor = _ColDlg.Color
            _Cal.SetRightMarkBackColor(_DTP_Sub.Value, _B_RMarkBakCol_Sub.BackColor)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_RMarkForCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_RMarkForCol_Sub.Click
        Try
            _ColDlg.Color = _B_RMarkForCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_RMarkForCol_Sub.BackColor = _ColDlg.Color
            _Cal.SetRightMarkForeColor(_DTP_Sub.Value, _B_RMarkForCol_Sub.BackColor)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_DtBakCol_Sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_DtBakCol_Sub.Click
        Try
            _ColDlg.Color = _B_DtBakCol_Sub.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_DtBakCol_Sub.BackColor = _ColDlg.Color
            _Cal.SetDateBackColor(_DTP_Sub.Value, _B_DtBakCol_Sub.BackColor)

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Today and active-date background colors are stored here even while the matching enable check
    ''' boxes are off. Those boxes control EnableTodayBackColor and EnableActiveDateBackColor
    ''' separately.
    ''' </summary>
    Private Sub _B_TdBCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_TdBCol.Click
        Try
            _ColDlg.Color = _B_TdBCol.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_TdBCol.BackColor = _ColDlg.Color
            _Cal.TodayBackColor = _B_TdBCol.BackColor

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_ActDBCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_ActDBCol.Click
        Try
            _ColDlg.Color = _B_ActDBCol.BackColor
            If _ColDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            _B_ActDBCol.BackColor = _ColDlg.Color
            _Cal.ActiveDateBackColor = _B_ActDBCol.BackColor

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the back colors and texts held by the calendar with the same argument 0. The color
    ''' buttons keep their BackColor, so the dialogs still open on the old colors.
    ''' </summary>
    Private Sub _B_Clr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Clr.Click
        Try
            _Cal.ClearBackColor(0)
            _Cal.ClearText(0)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each check-box handler copies Checked straight into one calendar property. CheckedChanged
    ''' also fires when code changes Checked, as the line check boxes below do for the grid box.
    ''' </summary>
    Private Sub _ChkB_Grid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_Grid.CheckedChanged
        Try
            _Cal.GridEnabled = _ChkB_Grid.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_OutFit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_OutFit.CheckedChanged
        Try
            _Cal.BackImageOuterFit = _ChkB_OutFit.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_CellOutFit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_CellOutFit.CheckedChanged
        Try
            _Cal.CellImageOuterFit = _ChkB_CellOutFit.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub


    Private Sub _ChkB_EnbDblClk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_EnbDblClk.CheckedChanged
        Try
            _Cal.DoubleClickEnabled = _ChkB_EnbDblClk.Checked

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' AllowDrop is the standard Control property, and turning it off stops the control from
    ''' accepting drops at all.
    ''' </summary>
    Private Sub _ChkB_EnbDrop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_EnbDrop.CheckedChanged
        Try
            _Cal.AllowDrop = _ChkB_EnbDrop.Checked

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_EnbADBCol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_EnbADBCol.CheckedChanged
        Try
            _Cal.EnableActiveDateBackColor = _ChkB_EnbADBCol.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_EnbTDBCol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_EnbTDBCol.CheckedChanged
        Try
            _Cal.EnableTodayBackColor = _ChkB_EnbTDBCol.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_DtShdw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_DtShdw.CheckedChanged
        Try
            _Cal.DateShadowEnabled = _ChkB_DtShdw.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_OvrCol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_OvrCol.CheckedChanged
        Try
            _Cal.CellImageOverColor = _ChkB_OvrCol.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub


    Private Sub _ChkB_TT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_TT.CheckedChanged
        Try
            _Cal.ShowToolTip = _ChkB_TT.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_VLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_VLine.CheckedChanged
        Try

            ' Changing Checked on another box here raises that box's own CheckedChanged, but only
            ' when its state actually changes. The grid is cleared also when this box is being
            ' unchecked; the other line box only when this one is checked, so that it can take over.
            _ChkB_Grid.Checked = False
            If _ChkB_VLine.Checked Then _ChkB_HLine.Checked = False
            ' This runs after the grid box has been unchecked, whose own handler sets GridEnabled
            ' to False first, so grid and single-direction lines are not both on.
            _Cal.VerticalLineOnly = _ChkB_VLine.Checked

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _ChkB_HLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_HLine.CheckedChanged
        Try

            ' Changing Checked on another box here raises that box's own CheckedChanged, but only
            ' when its state actually changes. The other line box is cleared only when this one is checked.
            If _ChkB_HLine.Checked Then _ChkB_VLine.Checked = False
            ' The grid box is cleared whether this box is being checked or unchecked. Its handler
            ' runs only when it was checked, and then turns GridEnabled off before
            ' HorizontalLineOnly is written.
            _ChkB_Grid.Checked = False
            _Cal.HorizontalLineOnly = _ChkB_HLine.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _ChkB_MltSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_MltSel.CheckedChanged
        Try
            _Cal.MultiSelect = _ChkB_MltSel.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub


    Private Sub _ChkB_HolTxt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_HolTxt.CheckedChanged
        Try
            _Cal.HolidayText = _ChkB_HolTxt.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub


    ''' <summary>
    ''' PrintKeyEnabled is copied as is; no key handling is done in this form.
    ''' </summary>
    Private Sub _ChkB_Prt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_Prt.CheckedChanged
        Try
            _Cal.PrintKeyEnabled = _ChkB_Prt.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub


    Private Sub _ChkB_JCal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_JCal.CheckedChanged
        Try
            _Cal.JapaneseCalendar = _ChkB_JCal.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _ChkB_JHdr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_JHdr.CheckedChanged
        Try
            _Cal.JapaneseHeader = _ChkB_JHdr.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the week start to Sunday when checked.
    ''' </summary>
    Private Sub _ChkB_SunStr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChkB_SunStr.CheckedChanged
        Try
            _Cal.SundayStart = _ChkB_SunStr.Checked
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Applied only when focus leaves the box, so typing alone changes nothing. The slash is
    ''' removed to undo the MonthChanged format. Text that does not convert throws and is logged,
    ''' StartYM keeps its value, and month digits are not range-checked here.
    ''' </summary>
    Private Sub _TB_YM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_YM.Leave
        Try
            _Cal.StartYM = CType(_TB_YM.Text.Replace("/", ""), Integer)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Accepts only file drops, showing the copy cursor. Errors here go to Debug output rather than
    ''' _LogOut.
    ''' </summary>
    Private Sub _TB_BakImg_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _TB_BakImg.DragEnter
        Try

            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If

        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
        End Try

    End Sub

    Private Sub _TB_BakImg_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _TB_BakImg.DragDrop
        Try
            Dim Fls As String()
            ' With autoConvert False, only data stored as a file list is returned. Any other drop
            ' yields Nothing, so Fls(0) throws and the exception is logged.
            Fls = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
            ' Only the first dropped path is used; any further files in the same drop are ignored.
            _Cal.BackImageFile = Fls(0)
            ' The box is filled from the property after it is set, so it shows the value the
            ' calendar kept rather than the raw dropped path.
            _TB_BakImg.Text = _Cal.BackImageFile

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Like the month box, the opacity is applied only when the text box loses focus.
    ''' </summary>
    Private Sub _TB_Opa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Opa.Leave

        Try
            ' Math.Round rounds halves to even, so 80.5 gives 80 and 81.5 gives 82. Non-numeric
            ' text throws and is logged, and Opacity keeps its old value. No range is enforced here.
            _Cal.Opacity = CType(Math.Round(CType(_TB_Opa.Text, Single)), Integer)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub


End Class
