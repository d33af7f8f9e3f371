' Handles edits made in the editor controls of Form1, pushes them into _Cal, and uses GetSts to
' copy _Cal's current property values back into those controls. Text boxes apply on Leave or
' DoubleClick, and combo boxes apply on SelectedIndexChanged. The four font handlers share _Inz as
' a gate and do nothing while it is False. Per-date edits take their target date from _DTP_Sub,
' and changing that picker also moves _Cal.ActiveDate. Every handler wraps its work in Try and
' passes any exception to _LogOut, so bad input such as a non-numeric size leaves _Cal unchanged
' and the form keeps running.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Sub Text Box"
    ''' <summary>
    ''' Applies the background image path when focus leaves the box. An empty box clears it by
    ''' calling SetBackImage with an empty path. A path to a file that does not exist does nothing
    ''' and shows no message.
    ''' </summary>
    Private Sub _TB_BakImg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_BakImg.Leave
        Try
            If _TB_BakImg.Text = "" Then
                _Cal.SetBackImage(0, "")
            ElseIf File.Exists(_TB_BakImg.Text) = True Then
                ' The opacity box text is compared exactly with "100", so "100.0" or " 100" does
                ' not match. When it matches, the user is told the image cannot be seen while
                ' opaque, and SetBackImage is skipped.
                If _TB_Opa.Text = "100" Then
                    MsgBox("不透明のままでは画像は見えません")
                Else
                    _Cal.SetBackImage(0, _TB_BakImg.Text)
                End If
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click only fills the box with the chosen path. The image is applied later by
    ''' _TB_BakImg_Leave, because setting Text does not raise Leave.
    ''' </summary>
    Private Sub _TB_BakImg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_BakImg.DoubleClick
        Try
            If _OpnFileDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            _TB_BakImg.Text = _OpnFileDlg.FileName
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CInt rounds half to even, so "7.5" becomes 8 and "6.5" becomes 6. Non-numeric or empty text
    ''' throws and is logged, and MaxCals keeps its previous value.
    ''' </summary>
    Private Sub _TB_MaxNum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_MaxNum.Leave
        Try
            _Cal.MaxCals = CInt(_TB_MaxNum.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the background image, an empty box is passed straight to SetForeImage with the date
    ''' from _DTP_Sub. A path to a missing file is silently ignored.
    ''' </summary>
    Private Sub _TB_SelImg_Sub_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_SelImg_Sub.Leave
        Try
            If _TB_SelImg_Sub.Text = "" OrElse File.Exists(_TB_SelImg_Sub.Text) Then
                _Cal.SetForeImage(_DTP_Sub.Value, _TB_SelImg_Sub.Text)
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole text font from the family box, size box and bold box whenever any of the
    ''' three changes. These three controls are therefore the only input for _Cal.TextFont.
    ''' </summary>
    Private Sub _DataFont_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Data.Leave, _TB_Data_Size.Leave, _ChkB_Data_Bold.CheckedChanged
        Try
            ' _Inz gates all four font handlers. While it is False, leaving these boxes or
            ' toggling bold changes nothing in _Cal, so the controls can be filled without writing
            ' fonts back.
            If _Inz = False Then Exit Sub
            If _ChkB_Data_Bold.Checked = True Then
                ' The size is converted with CInt, so a fractional size such as "10.5" becomes 10
                ' here (half to even). The font dialog can write such a size into the box.
                _Cal.TextFont = New Font(_TB_Data.Text, CInt(_TB_Data_Size.Text), FontStyle.Bold)
            Else
                _Cal.TextFont = New Font(_TB_Data.Text, CInt(_TB_Data_Size.Text))
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as _DataFont_Changed, feeding _Cal.DateFont from the date family, size and bold
    ''' controls.
    ''' </summary>
    Private Sub _DateFont_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Date.Leave, _TB_Date_Size.Leave, _ChkB_Date_Bold.CheckedChanged
        Try
            If _Inz = False Then Exit Sub
            If _ChkB_Date_Bold.Checked = True Then
                _Cal.DateFont = New Font(_TB_Date.Text, CInt(_TB_Date_Size.Text), FontStyle.Bold)
            Else
                _Cal.DateFont = New Font(_TB_Date.Text, CInt(_TB_Date_Size.Text))
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern again, feeding _Cal.HeaderFont from the head family, size and bold controls.
    ''' </summary>
    Private Sub _HeaderFont_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Head.Leave, _TB_Head_Size.Leave, _ChkB_Hdr_Bold.CheckedChanged
        Try
            If _Inz = False Then Exit Sub
            If _ChkB_Hdr_Bold.Checked = True Then
                _Cal.HeaderFont = New Font(_TB_Head.Text, CInt(_TB_Head_Size.Text), FontStyle.Bold)
            Else
                _Cal.HeaderFont = New Font(_TB_Head.Text, CInt(_TB_Head_Size.Text))
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern again, feeding _Cal.MarkFont from the mark family, size and bold controls.
    ''' </summary>
    Private Sub _MarkFont_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Mark.Leave, _TB_Mark_Size.Leave, _ChkB_Mark_Bold.CheckedChanged
        Try
            If _Inz = False Then Exit Sub
            If _ChkB_Mark_Bold.Checked = True Then
                _Cal.MarkFont = New Font(_TB_Mark.Text, CInt(_TB_Mark_Size.Text), FontStyle.Bold)
            Else
                _Cal.MarkFont = New Font(_TB_Mark.Text, CInt(_TB_Mark_Size.Text))
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
#End Region

#Region "フォント設定(フォントダイアログ)"
    ''' <summary>
    ''' One handler serves five family boxes and picks its branch by the sender's Name string.
    ''' Renaming one of these controls drops it out of both Select Case blocks without any error.
    ''' </summary>
    Private Sub TextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Date.DoubleClick, _TB_Head.DoubleClick, _TB_Title.DoubleClick, _TB_Data.DoubleClick, _TB_Mark.DoubleClick
        Try
            Dim sCtrlName As String = CType(sender, TextBox).Name
            ' The first pass seeds the dialog with the current name, size and bold state. CSng
            ' keeps fractional sizes here, and a non-numeric size throws before the dialog opens.
            Select Case sCtrlName
                Case "_TB_Title"
                    If _ChkB_Title_Bold.Checked = True Then
                        _FntDlg.Font = New Font(_TB_Title.Text, CSng(_TB_Title_Size.Text), FontStyle.Bold)
                    Else
                        _FntDlg.Font = New Font(_TB_Title.Text, CSng(_TB_Title_Size.Text), FontStyle.Regular)
                    End If
                Case "_TB_Head"
                    If _ChkB_Hdr_Bold.Checked = True Then
                        _FntDlg.Font = New Font(_TB_Head.Text, CSng(_TB_Head_Size.Text), FontStyle.Bold)
                    Else
                        _FntDlg.Font = New Font(_TB_Head.Text, CSng(_TB_Head_Size.Text), FontStyle.Regular)
                    End If
                Case "_TB_Date"
                    If _ChkB_Date_Bold.Checked = True Then
                        _FntDlg.Font = New Font(_TB_Date.Text, CSng(_TB_Date_Size.Text), FontStyle.Bold)
                    Else
                        _FntDlg.Font = New Font(_TB_Date.Text, CSng(_TB_Date_Size.Text), FontStyle.Regular)
                    End If
                Case "_TB_Data"
                    If _ChkB_Data_Bold.Checked = True Then
                        _FntDlg.Font = New Font(_TB_Data.Text, CSng(_TB_Data_Size.Text), FontStyle.Bold)
                    Else
                        _FntDlg.Font = New Font(_TB_Data.Text, CSng(_TB_Data_Size.Text), FontStyle.Regular)
                    End If
                Case "_TB_Mark"
                    If _ChkB_Mark_Bold.Checked = True Then
                        _FntDlg.Font = New Font(_TB_Mark.Text, CSng(_TB_Mark_Size.Text), FontStyle.Bold)
                    Else
                        _FntDlg.Font = New Font(_TB_Mark.Text, CSng(_TB_Mark_Size.Text), FontStyle.Regular)
                    End If
            End Select
            ' Cancel leaves all boxes and _Cal untouched.
            If _FntDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' The second pass writes the chosen font back to the name, size and bold controls,
            ' then hands that same Font object to _Cal.
            Select Case sCtrlName
                Case "_TB_Title"
                    _TB_Title.Text = _FntDlg.Font.FontFamily.Name
                    _TB_Title_Size.Text = _FntDlg.Font.Size.ToString
                    If _FntDlg.Font.Bold = True Then
                        _ChkB_Title_Bold.Checked = True
                    Else
                        _ChkB_Title_Bold.Checked = False
                    End If
                    _Cal.TitleFont = _FntDlg.Font
                Case "_TB_Head"
                    _TB_Head.Text = _FntDlg.Font.FontFamily.Name
                    _TB_Head_Size.Text = _FntDlg.Font.Size.ToString
                    ' For head, date, data and mark, changing the bold box raises its
                    ' CheckedChanged handler. When _Inz is True, that handler builds a font with
                    ' an integer size and assigns it. The _Cal assignment after this block then
                    ' replaces it with the dialog's exact font, so that assignment must stay last.
                    If _FntDlg.Font.Bold = True Then
                        _ChkB_Hdr_Bold.Checked = True
                    Else
                        _ChkB_Hdr_Bold.Checked = False
                    End If
                    _Cal.HeaderFont = _FntDlg.Font
                Case "_TB_Date"
                    _TB_Date.Text = _FntDlg.Font.FontFamily.Name
                    _TB_Date_Size.Text = _FntDlg.Font.Size.ToString
                    If _FntDlg.Font.Bold = True Then
                        _ChkB_Date_Bold.Checked = True
                    Else
                        _ChkB_Date_Bold.Checked = False
                    End If
                    _Cal.DateFont = _FntDlg.Font
                Case "_TB_Data"
                    _TB_Data.Text = _FntDlg.Font.FontFamily.Name
                    _TB_Data_Size.Text = _FntDlg.Font.Size.ToString
                    If _FntDlg.Font.Bold = True Then
                        _ChkB_Data_Bold.Checked = True
                    Else
                        _ChkB_Data_Bold.Checked = False
                    End If
                    _Cal.TextFont = _FntDlg.Font
                Case "_TB_Mark"
                    _TB_Mark.Text = _FntDlg.Font.FontFamily.Name
                    _TB_Mark_Size.Text = _FntDlg.Font.Size.ToString
                    If _FntDlg.Font.Bold = True Then
                        _ChkB_Mark_Bold.Checked = True
                    Else
                        _ChkB_Mark_Bold.Checked = False
                    End If
                    _Cal.MarkFont = _FntDlg.Font
            End Select
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
#End Region

#Region "個別日付グリッド"

    ''' <summary>
    ''' Works the same way as the background image picker. The path is applied only when
    ''' _TB_SelImg_Sub loses focus.
    ''' </summary>
    Private Sub _TB_SelImg_Sub_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_SelImg_Sub.DoubleClick
        Try
            If _OpnFileDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            _TB_SelImg_Sub.Text = _OpnFileDlg.FileName
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Per-date text is applied on double-click, not on Leave, so typed text reaches _Cal only when
    ''' the box is double-clicked. The date comes from _DTP_Sub.
    ''' </summary>
    Private Sub _TB_Text_Sub_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_Text_Sub.DoubleClick
        Try
            _Cal.SetText(_DTP_Sub.Value, _TB_Text_Sub.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Left and right marks follow the same double-click rule, each through its own setter for the
    ''' date in _DTP_Sub.
    ''' </summary>
    Private Sub _TB_LMark_Sub_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_LMark_Sub.DoubleClick
        Try
            _Cal.SetLeftMark(_DTP_Sub.Value, _TB_LMark_Sub.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _TB_RMark_Sub_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_RMark_Sub.DoubleClick
        Try
            _Cal.SetRightMark(_DTP_Sub.Value, _TB_RMark_Sub.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses AppendText instead of SetText, with True as the third argument, for the date selected
    ''' in _DTP_Sub.
    ''' </summary>
    Private Sub _TB_Text2_Sub_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_Text2_Sub.DoubleClick
        Try
            _Cal.AppendText(_DTP_Sub.Value, _TB_Text2_Sub.Text, True)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region "Combo Box"
    ''' <summary>
    ''' Maps the list index to a ContentAlignment in row order: 0 to 2 are top, 3 to 5 middle and 6
    ''' to 8 bottom, left to right within each row. For example, index 4 gives MiddleCenter. Index
    ''' -1 or any index above 8 matches no case and leaves TextAlign unchanged.
    ''' </summary>
    Private Sub _CbBx_StrPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CbBx_StrPos.SelectedIndexChanged
        Try
            Select Case _CbBx_StrPos.SelectedIndex
                Case 0
                    _Cal.TextAlign = ContentAlignment.TopLeft
                Case 1
                    _Cal.TextAlign = ContentAlignment.TopCenter
                Case 2
                    _Cal.TextAlign = ContentAlignment.TopRight
                Case 3
                    _Cal.TextAlign = ContentAlignment.MiddleLeft
                Case 4
                    _Cal.TextAlign = ContentAlignment.MiddleCenter
                Case 5
                    _Cal.TextAlign = ContentAlignment.MiddleRight
                Case 6
                    _Cal.TextAlign = ContentAlignment.BottomLeft
                Case 7
                    _Cal.TextAlign = ContentAlignment.BottomCenter
                Case 8
                    _Cal.TextAlign = ContentAlignment.BottomRight
            End Select
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CInt runs before the IsNumeric check, so non-numeric text here throws and neither MaxRows
    ''' nor the total is updated. The guard only protects against the other combo box. For example,
    ''' 3 rows and 4 columns write "12" into _TB_MaxNum.
    ''' </summary>
    Private Sub _CbBx_VMax_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CbBx_VMax.SelectedIndexChanged
        Try
            _Cal.MaxRows = CInt(_CbBx_VMax.Text)
            If IsNumeric(_CbBx_VMax.Text) = True AndAlso IsNumeric(_CbBx_HMax.Text) = True Then
                ' Writing Text does not raise Leave, so _Cal.MaxCals keeps its old value until
                ' focus enters and leaves _TB_MaxNum.
                _TB_MaxNum.Text = (CInt(_CbBx_VMax.Text) * CInt(_CbBx_HMax.Text)).ToString
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the rows handler for columns. Both recompute the same rows-times-columns total.
    ''' </summary>
    Private Sub _CbBx_HMax_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CbBx_HMax.SelectedIndexChanged
        Try
            _Cal.MaxColumns = CInt(_CbBx_HMax.Text)
            If IsNumeric(_CbBx_VMax.Text) = True AndAlso IsNumeric(_CbBx_HMax.Text) = True Then
                _TB_MaxNum.Text = (CInt(_CbBx_VMax.Text) * CInt(_CbBx_HMax.Text)).ToString
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only index 0 gives Horizontal. Any other index gives Vertical, including -1 after the
    ''' selection is cleared.
    ''' </summary>
    Private Sub _CbBx_Loc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CbBx_Loc.SelectedIndexChanged
        Try
            If _CbBx_Loc.SelectedIndex = 0 Then
                _Cal.MonthOrientation = Orientation.Horizontal
            Else
                _Cal.MonthOrientation = Orientation.Vertical
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
#End Region

#Region "その他"

    ''' <summary>
    ''' Moving the picker makes the picked date active in _Cal. The per-date handlers also read
    ''' _DTP_Sub.Value, so both follow the same date.
    ''' </summary>
    Private Sub _DTP_Sub_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DTP_Sub.ValueChanged
        Try
            _Cal.ActiveDate = _DTP_Sub.Value
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only writes a debug trace. The menu always opens, because e.Cancel is not touched.
    ''' </summary>
    Private Sub _CMS_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _CMS.Opening
        Try
            Debug.WriteLine("cms")
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
#End Region

#Region "プロパティ値をエディタに表示"
    ''' <summary>
    ''' Copies _Cal's current properties into the editor controls. Several of these writes raise
    ''' change handlers in this class, so the order of assignments matters.
    ''' </summary>
    Private Sub GetSts()
        Try
            _TB_YM.Text = _Cal.StartYM.ToString("0000/00")
            _TB_Title.Text = _Cal.TitleFont.FontFamily.Name
            _TB_Head.Text = _Cal.HeaderFont.FontFamily.Name
            _TB_Date.Text = _Cal.DateFont.FontFamily.Name
            _TB_Data.Text = _Cal.TextFont.FontFamily.Name
            _TB_Mark.Text = _Cal.MarkFont.FontFamily.Name
            _TB_Title_Size.Text = _Cal.TitleFont.Size.ToString
            _TB_Head_Size.Text = _Cal.HeaderFont.Size.ToString
            _TB_Date_Size.Text = _Cal.DateFont.Size.ToString
            _TB_Data_Size.Text = _Cal.TextFont.Size.ToString
            _TB_Mark_Size.Text = _Cal.MarkFont.Size.ToString
            _TB_Opa.Text = _Cal.Opacity.ToString
            _TB_MaxNum.Text = _Cal.MaxCals.ToString
            _TB_SelDt.Text = _Cal.ActiveDate.ToString("yyyy/MM/dd")
            _TB_MinD.Text = _Cal.MinDate.ToString("yyyy/MM/dd")
            _TB_MaxD.Text = _Cal.MaxDate.ToString("yyyy/MM/dd")
            _TB_BakImg.Text = _Cal.BackImageFile
            _ChkB_OutFit.Checked = _Cal.BackImageOuterFit
            _ChkB_CellOutFit.Checked = _Cal.CellImageOuterFit
            _ChkB_EnbDblClk.Checked = _Cal.DoubleClickEnabled
            _ChkB_DtShdw.Checked = _Cal.DateShadowEnabled
            _ChkB_OvrCol.Checked = _Cal.CellImageOverColor
            ' Setting the bold boxes raises their CheckedChanged handlers. When _Inz is True,
            ' those handlers rebuild each font from the name and size boxes, which is why names
            ' and sizes are filled first. A fractional size goes back to _Cal as an integer
            ' through CInt.
            _ChkB_Title_Bold.Checked = _Cal.TitleFont.Bold
            _ChkB_Hdr_Bold.Checked = _Cal.HeaderFont.Bold
            _ChkB_Date_Bold.Checked = _Cal.DateFont.Bold
            _ChkB_Data_Bold.Checked = _Cal.TextFont.Bold
            _ChkB_Mark_Bold.Checked = _Cal.MarkFont.Bold
            _ChkB_TT.Checked = _Cal.ShowToolTip
            _ChkB_VLine.Checked = _Cal.VerticalLineOnly
            _ChkB_HLine.Checked = _Cal.HorizontalLineOnly
            _ChkB_Grid.Checked = _Cal.GridEnabled
            _ChkB_EnbDrop.Checked = _Cal.AllowDrop
            _ChkB_MltSel.Checked = _Cal.MultiSelect
            _ChkB_HolTxt.Checked = _Cal.HolidayText
            _ChkB_Prt.Checked = _Cal.PrintKeyEnabled
            _ChkB_JCal.Checked = _Cal.JapaneseCalendar
            _ChkB_JHdr.Checked = _Cal.JapaneseHeader
            _ChkB_SunStr.Checked = _Cal.SundayStart
            _ChkB_EnbADBCol.Checked = _Cal.EnableActiveDateBackColor
            _ChkB_EnbTDBCol.Checked = _Cal.EnableTodayBackColor
            ' Color.FromArgb over ToArgb gives a plain ARGB color with the same channel values.
            ' Any known or system color identity is dropped, so the button shows the value as it
            ' is now.
            _B_TtlBakCol.BackColor = Color.FromArgb(_Cal.TitleBackColor.ToArgb)
            _B_TtlCol.BackColor = Color.FromArgb(_Cal.TitleForeColor.ToArgb)
            _B_HdrBakCol.BackColor = Color.FromArgb(_Cal.HeaderBackColor.ToArgb)
            _B_HdrForCol.BackColor = Color.FromArgb(_Cal.HeaderForeColor.ToArgb)
            _B_DtForCol.BackColor = Color.FromArgb(_Cal.DateForeColor.ToArgb)
            _B_SatCol.BackColor = Color.FromArgb(_Cal.SaturdayForeColor.ToArgb)
            _B_SunCol.BackColor = Color.FromArgb(_Cal.SundayForeColor.ToArgb)
            _B_InvNrmCol.BackColor = Color.FromArgb(_Cal.InvalidDateForeColor.ToArgb)
            _B_InvSatCol.BackColor = Color.FromArgb(_Cal.InvalidSaturdayForeColor.ToArgb)
            _B_InvSunCol.BackColor = Color.FromArgb(_Cal.InvalidSundayForeColor.ToArgb)
            _B_DtShdwCol.BackColor = Color.FromArgb(_Cal.DateShadowColor.ToArgb)
            _B_CellBakCol.BackColor = Color.FromArgb(_Cal.ValidDateBackColor.ToArgb)
            _B_InvBakCol.BackColor = Color.FromArgb(_Cal.InvalidDateBackColor.ToArgb)
            _B_SelDtCol.BackColor = Color.FromArgb(_Cal.ActiveDateColor.ToArgb)
            _B_ActDBCol.BackColor = Color.FromArgb(_Cal.ActiveDateBackColor.ToArgb)
            _B_TdBCol.BackColor = Color.FromArgb(_Cal.TodayBackColor.ToArgb)
            ' Setting Text on a combo box can select a matching item and raise
            ' SelectedIndexChanged. For _CbBx_VMax and _CbBx_HMax, that reassigns MaxRows or
            ' MaxColumns and overwrites _TB_MaxNum with their product, replacing the MaxCals value
            ' written above.
            _CbBx_StrPos.Text = _Cal.TextAlign.ToString
            _CbBx_VMax.Text = _Cal.MaxRows.ToString
            _CbBx_HMax.Text = _Cal.MaxColumns.ToString
            ' When the index changes, assigning SelectedIndex raises
            ' _CbBx_Loc_SelectedIndexChanged, which writes the same orientation back to _Cal.
            If _Cal.MonthOrientation = Windows.Forms.Orientation.Horizontal Then
                _CbBx_Loc.SelectedIndex = 0
            Else
                _CbBx_Loc.SelectedIndex = 1
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
#End Region

#Region "便利メソッド"
    ''' <summary>
    ''' Writes the full exception text, including type, message and stack trace, to the debug
    ''' listeners. Nothing is shown to the user, so every failure routed here is silent in the form.
    ''' Debug.WriteLine is compiled in only when DEBUG is defined, so other builds leave no trace of
    ''' these errors.
    ''' </summary>
    Public Sub _LogOut(ByVal _OutEx As Exception)
        Debug.WriteLine(_OutEx.ToString)
    End Sub
#End Region

End Class
