Partial Public Class Form1
    Inherits Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me._B_CellBakCol = New System.Windows.Forms.Button
        Me._B_CellBakCol_Sub = New System.Windows.Forms.Button
        Me._B_Clr = New System.Windows.Forms.Button
        Me._B_DtBakCol_Sub = New System.Windows.Forms.Button
        Me._B_DtColSub = New System.Windows.Forms.Button
        Me._B_DtForCol = New System.Windows.Forms.Button
        Me._B_DtShdwCol = New System.Windows.Forms.Button
        Me._B_HdrBakCol = New System.Windows.Forms.Button
        Me._B_HdrForCol = New System.Windows.Forms.Button
        Me._B_InvBakCol = New System.Windows.Forms.Button
        Me._B_InvNrmCol = New System.Windows.Forms.Button
        Me._B_InvSatCol = New System.Windows.Forms.Button
        Me._B_InvSunCol = New System.Windows.Forms.Button
        Me._B_LMarkForCol_Sub = New System.Windows.Forms.Button
        Me._B_LMarkBakCol_Sub = New System.Windows.Forms.Button
        Me._B_Out = New System.Windows.Forms.Button
        Me._B_RMarkBakCol_Sub = New System.Windows.Forms.Button
        Me._B_RMarkForCol_Sub = New System.Windows.Forms.Button
        Me._B_SatCol = New System.Windows.Forms.Button
        Me._B_SelDtCol = New System.Windows.Forms.Button
        Me._B_SunCol = New System.Windows.Forms.Button
        Me._B_TextCol_Sub = New System.Windows.Forms.Button
        Me._B_TtlBakCol = New System.Windows.Forms.Button
        Me._B_TtlCol = New System.Windows.Forms.Button
        Me._Cal = New OzCalendar.OzCalendar
        Me._CbBx_HMax = New System.Windows.Forms.ComboBox
        Me._CbBx_Loc = New System.Windows.Forms.ComboBox
        Me._CbBx_StrPos = New System.Windows.Forms.ComboBox
        Me._CbBx_VMax = New System.Windows.Forms.ComboBox
        Me._ChkB_CellOutFit = New System.Windows.Forms.CheckBox
        Me._ChkB_Data_Bold = New System.Windows.Forms.CheckBox
        Me._ChkB_Date_Bold = New System.Windows.Forms.CheckBox
        Me._ChkB_DtShdw = New System.Windows.Forms.CheckBox
        Me._ChkB_EnbDrop = New System.Windows.Forms.CheckBox
        Me._ChkB_EnbDblClk = New System.Windows.Forms.CheckBox
        Me._ChkB_FrcRst_Sub = New System.Windows.Forms.CheckBox
        Me._ChkB_Grid = New System.Windows.Forms.CheckBox
        Me._ChkB_Hdr_Bold = New System.Windows.Forms.CheckBox
        Me._ChkB_HLine = New System.Windows.Forms.CheckBox
        Me._ChkB_HolTxt = New System.Windows.Forms.CheckBox
        Me._ChkB_MltSel = New System.Windows.Forms.CheckBox
        Me._ChkB_MovBtn = New System.Windows.Forms.CheckBox
        Me._ChkB_OutFit = New System.Windows.Forms.CheckBox
        Me._ChkB_OvrCol = New System.Windows.Forms.CheckBox
        Me._ChkB_Prt = New System.Windows.Forms.CheckBox
        Me._ChkB_TT = New System.Windows.Forms.CheckBox
        Me._ChkB_Title_Bold = New System.Windows.Forms.CheckBox
        Me._ChkB_VLine = New System.Windows.Forms.CheckBox
        Me._ChkB_JCal = New System.Windows.Forms.CheckBox
        Me._ChkB_Mark_Bold = New System.Windows.Forms.CheckBox
        Me._ColDlg = New System.Windows.Forms.ColorDialog
        Me._DTP_Sub = New System.Windows.Forms.DateTimePicker
        Me._FntDlg = New System.Windows.Forms.FontDialog
        Me._L01 = New System.Windows.Forms.Label
        Me._L02 = New System.Windows.Forms.Label
        Me._L05 = New System.Windows.Forms.Label
        Me._L06 = New System.Windows.Forms.Label
        Me._L07 = New System.Windows.Forms.Label
        Me._L08 = New System.Windows.Forms.Label
        Me._L09 = New System.Windows.Forms.Label
        Me._L10 = New System.Windows.Forms.Label
        Me._L11 = New System.Windows.Forms.Label
        Me._L12 = New System.Windows.Forms.Label
        Me._L13 = New System.Windows.Forms.Label
        Me._L14 = New System.Windows.Forms.Label
        Me._L15 = New System.Windows.Forms.Label
        Me._L16 = New System.Windows.Forms.Label
        Me._L17 = New System.Windows.Forms.Label
        Me._L18 = New System.Windows.Forms.Label
        Me._L19 = New System.Windows.Forms.Label
        Me._L20 = New System.Windows.Forms.Label
        Me._L21 = New System.Windows.Forms.Label
        Me._L22 = New System.Windows.Forms.Label
        Me._L23 = New System.Windows.Forms.Label
        Me._L24 = New System.Windows.Forms.Label
        Me._L25 = New System.Windows.Forms.Label
        Me._LB_Data_Sub = New System.Windows.Forms.ListBox
        Me._L_Size = New System.Windows.Forms.Label
        Me._OpnFileDlg = New System.Windows.Forms.OpenFileDialog
        Me._P = New System.Windows.Forms.Panel
        Me._SC = New System.Windows.Forms.SplitContainer
        Me._TC = New System.Windows.Forms.TabControl
        Me._TP_Main = New System.Windows.Forms.TabPage
        Me._B_ActDBCol = New System.Windows.Forms.Button
        Me._B_TdBCol = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me._ChkB_EnbADBCol = New System.Windows.Forms.CheckBox
        Me._ChkB_EnbTDBCol = New System.Windows.Forms.CheckBox
        Me._ChkB_SunStr = New System.Windows.Forms.CheckBox
        Me._ChkB_JHdr = New System.Windows.Forms.CheckBox
        Me._TB_YM = New System.Windows.Forms.TextBox
        Me._TB_SelDt = New System.Windows.Forms.TextBox
        Me._TB_MinD = New System.Windows.Forms.TextBox
        Me._TB_MaxD = New System.Windows.Forms.TextBox
        Me._TB_Title = New System.Windows.Forms.TextBox
        Me._TB_Head = New System.Windows.Forms.TextBox
        Me._TB_Date = New System.Windows.Forms.TextBox
        Me._TB_Data = New System.Windows.Forms.TextBox
        Me._TB_Mark = New System.Windows.Forms.TextBox
        Me._TB_Title_Size = New System.Windows.Forms.TextBox
        Me._TB_Head_Size = New System.Windows.Forms.TextBox
        Me._TB_Date_Size = New System.Windows.Forms.TextBox
        Me._TB_Data_Size = New System.Windows.Forms.TextBox
        Me._TB_Mark_Size = New System.Windows.Forms.TextBox
        Me._TB_Opa = New System.Windows.Forms.TextBox
        Me._TB_BakImg = New System.Windows.Forms.TextBox
        Me._TB_MaxNum = New System.Windows.Forms.TextBox
        Me._TP_Cell = New System.Windows.Forms.TabPage
        Me._TB_SelImg_Sub = New System.Windows.Forms.TextBox
        Me._TB_Text_Sub = New System.Windows.Forms.TextBox
        Me._TB_LMark_Sub = New System.Windows.Forms.TextBox
        Me._TB_RMark_Sub = New System.Windows.Forms.TextBox
        Me._TB_Text2_Sub = New System.Windows.Forms.TextBox
        Me._SavFileDlg = New System.Windows.Forms.SaveFileDialog
        Me._Sts = New System.Windows.Forms.StatusStrip
        Me._StsMsg = New System.Windows.Forms.ToolStripStatusLabel
        Me._TT = New System.Windows.Forms.ToolTip(Me.components)
        Me._CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._MI_Test = New System.Windows.Forms.ToolStripMenuItem
        Me._P.SuspendLayout()
        Me._SC.Panel1.SuspendLayout()
        Me._SC.Panel2.SuspendLayout()
        Me._SC.SuspendLayout()
        Me._TC.SuspendLayout()
        Me._TP_Main.SuspendLayout()
        Me._TP_Cell.SuspendLayout()
        Me._Sts.SuspendLayout()
        Me._CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        '_B_CellBakCol
        '
        Me._B_CellBakCol.Location = New System.Drawing.Point(157, 350)
        Me._B_CellBakCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_CellBakCol.Name = "_B_CellBakCol"
        Me._B_CellBakCol.Size = New System.Drawing.Size(73, 20)
        Me._B_CellBakCol.TabIndex = 65
        Me._B_CellBakCol.Text = "ｾﾙ背景"
        Me._TT.SetToolTip(Me._B_CellBakCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_CellBakCol_Sub
        '
        Me._B_CellBakCol_Sub.BackColor = System.Drawing.Color.White
        Me._B_CellBakCol_Sub.Location = New System.Drawing.Point(52, 239)
        Me._B_CellBakCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_CellBakCol_Sub.Name = "_B_CellBakCol_Sub"
        Me._B_CellBakCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_CellBakCol_Sub.TabIndex = 12
        Me._B_CellBakCol_Sub.Text = "ｾﾙ背景"
        Me._B_CellBakCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_Clr
        '
        Me._B_Clr.ForeColor = System.Drawing.Color.Black
        Me._B_Clr.Location = New System.Drawing.Point(157, 410)
        Me._B_Clr.Margin = New System.Windows.Forms.Padding(0)
        Me._B_Clr.Name = "_B_Clr"
        Me._B_Clr.Size = New System.Drawing.Size(73, 20)
        Me._B_Clr.TabIndex = 74
        Me._B_Clr.Text = "クリア"
        '
        '_B_DtBakCol_Sub
        '
        Me._B_DtBakCol_Sub.BackColor = System.Drawing.Color.White
        Me._B_DtBakCol_Sub.Location = New System.Drawing.Point(52, 219)
        Me._B_DtBakCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_DtBakCol_Sub.Name = "_B_DtBakCol_Sub"
        Me._B_DtBakCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_DtBakCol_Sub.TabIndex = 11
        Me._B_DtBakCol_Sub.Text = "日付背景"
        Me._B_DtBakCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_DtColSub
        '
        Me._B_DtColSub.BackColor = System.Drawing.Color.Black
        Me._B_DtColSub.ForeColor = System.Drawing.Color.White
        Me._B_DtColSub.Location = New System.Drawing.Point(52, 199)
        Me._B_DtColSub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_DtColSub.Name = "_B_DtColSub"
        Me._B_DtColSub.Size = New System.Drawing.Size(79, 20)
        Me._B_DtColSub.TabIndex = 10
        Me._B_DtColSub.Text = "日付"
        Me._B_DtColSub.UseVisualStyleBackColor = False
        '
        '_B_DtForCol
        '
        Me._B_DtForCol.ForeColor = System.Drawing.Color.White
        Me._B_DtForCol.Location = New System.Drawing.Point(9, 410)
        Me._B_DtForCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_DtForCol.Name = "_B_DtForCol"
        Me._B_DtForCol.Size = New System.Drawing.Size(73, 20)
        Me._B_DtForCol.TabIndex = 72
        Me._B_DtForCol.Text = "日付文字"
        Me._TT.SetToolTip(Me._B_DtForCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_DtShdwCol
        '
        Me._B_DtShdwCol.Location = New System.Drawing.Point(157, 330)
        Me._B_DtShdwCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_DtShdwCol.Name = "_B_DtShdwCol"
        Me._B_DtShdwCol.Size = New System.Drawing.Size(73, 20)
        Me._B_DtShdwCol.TabIndex = 62
        Me._B_DtShdwCol.Text = "日付影"
        Me._TT.SetToolTip(Me._B_DtShdwCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_HdrBakCol
        '
        Me._B_HdrBakCol.ForeColor = System.Drawing.Color.Black
        Me._B_HdrBakCol.Location = New System.Drawing.Point(9, 370)
        Me._B_HdrBakCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_HdrBakCol.Name = "_B_HdrBakCol"
        Me._B_HdrBakCol.Size = New System.Drawing.Size(73, 20)
        Me._B_HdrBakCol.TabIndex = 66
        Me._B_HdrBakCol.Text = "ﾍｯﾀﾞｰ背景"
        Me._TT.SetToolTip(Me._B_HdrBakCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_HdrForCol
        '
        Me._B_HdrForCol.ForeColor = System.Drawing.Color.White
        Me._B_HdrForCol.Location = New System.Drawing.Point(9, 390)
        Me._B_HdrForCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_HdrForCol.Name = "_B_HdrForCol"
        Me._B_HdrForCol.Size = New System.Drawing.Size(73, 20)
        Me._B_HdrForCol.TabIndex = 69
        Me._B_HdrForCol.Text = "ﾍｯﾀﾞｰ前景"
        Me._TT.SetToolTip(Me._B_HdrForCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_InvBakCol
        '
        Me._B_InvBakCol.ForeColor = System.Drawing.Color.White
        Me._B_InvBakCol.Location = New System.Drawing.Point(157, 370)
        Me._B_InvBakCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_InvBakCol.Name = "_B_InvBakCol"
        Me._B_InvBakCol.Size = New System.Drawing.Size(73, 20)
        Me._B_InvBakCol.TabIndex = 68
        Me._B_InvBakCol.Text = "無効背景"
        Me._TT.SetToolTip(Me._B_InvBakCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_InvNrmCol
        '
        Me._B_InvNrmCol.Location = New System.Drawing.Point(83, 370)
        Me._B_InvNrmCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_InvNrmCol.Name = "_B_InvNrmCol"
        Me._B_InvNrmCol.Size = New System.Drawing.Size(73, 20)
        Me._B_InvNrmCol.TabIndex = 67
        Me._B_InvNrmCol.Text = "無効平日"
        Me._TT.SetToolTip(Me._B_InvNrmCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_InvSatCol
        '
        Me._B_InvSatCol.ForeColor = System.Drawing.Color.White
        Me._B_InvSatCol.Location = New System.Drawing.Point(83, 390)
        Me._B_InvSatCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_InvSatCol.Name = "_B_InvSatCol"
        Me._B_InvSatCol.Size = New System.Drawing.Size(73, 20)
        Me._B_InvSatCol.TabIndex = 70
        Me._B_InvSatCol.Text = "無効土曜"
        Me._TT.SetToolTip(Me._B_InvSatCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_InvSunCol
        '
        Me._B_InvSunCol.ForeColor = System.Drawing.Color.White
        Me._B_InvSunCol.Location = New System.Drawing.Point(83, 410)
        Me._B_InvSunCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_InvSunCol.Name = "_B_InvSunCol"
        Me._B_InvSunCol.Size = New System.Drawing.Size(73, 20)
        Me._B_InvSunCol.TabIndex = 73
        Me._B_InvSunCol.Text = "無効日曜"
        Me._TT.SetToolTip(Me._B_InvSunCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_LMarkForCol_Sub
        '
        Me._B_LMarkForCol_Sub.BackColor = System.Drawing.Color.White
        Me._B_LMarkForCol_Sub.Location = New System.Drawing.Point(52, 299)
        Me._B_LMarkForCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_LMarkForCol_Sub.Name = "_B_LMarkForCol_Sub"
        Me._B_LMarkForCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_LMarkForCol_Sub.TabIndex = 16
        Me._B_LMarkForCol_Sub.Text = "左ﾏｰｶｰ前景"
        Me._B_LMarkForCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_LMarkBakCol_Sub
        '
        Me._B_LMarkBakCol_Sub.BackColor = System.Drawing.Color.Blue
        Me._B_LMarkBakCol_Sub.ForeColor = System.Drawing.Color.White
        Me._B_LMarkBakCol_Sub.Location = New System.Drawing.Point(52, 279)
        Me._B_LMarkBakCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_LMarkBakCol_Sub.Name = "_B_LMarkBakCol_Sub"
        Me._B_LMarkBakCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_LMarkBakCol_Sub.TabIndex = 15
        Me._B_LMarkBakCol_Sub.Text = "左ﾏｰｶｰ背景"
        Me._B_LMarkBakCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_Out
        '
        Me._B_Out.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Out.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_Out.ForeColor = System.Drawing.Color.Blue
        Me._B_Out.Location = New System.Drawing.Point(177, 547)
        Me._B_Out.Name = "_B_Out"
        Me._B_Out.Size = New System.Drawing.Size(56, 29)
        Me._B_Out.TabIndex = 90
        Me._B_Out.Text = "出力"
        Me._TT.SetToolTip(Me._B_Out, "ｶﾚﾝﾀﾞｰをjpegで出力")
        '
        '_B_RMarkBakCol_Sub
        '
        Me._B_RMarkBakCol_Sub.BackColor = System.Drawing.Color.Blue
        Me._B_RMarkBakCol_Sub.ForeColor = System.Drawing.Color.White
        Me._B_RMarkBakCol_Sub.Location = New System.Drawing.Point(52, 319)
        Me._B_RMarkBakCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_RMarkBakCol_Sub.Name = "_B_RMarkBakCol_Sub"
        Me._B_RMarkBakCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_RMarkBakCol_Sub.TabIndex = 17
        Me._B_RMarkBakCol_Sub.Text = "右ﾏｰｶｰ背景"
        Me._B_RMarkBakCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_RMarkForCol_Sub
        '
        Me._B_RMarkForCol_Sub.BackColor = System.Drawing.Color.White
        Me._B_RMarkForCol_Sub.Location = New System.Drawing.Point(52, 339)
        Me._B_RMarkForCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_RMarkForCol_Sub.Name = "_B_RMarkForCol_Sub"
        Me._B_RMarkForCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_RMarkForCol_Sub.TabIndex = 18
        Me._B_RMarkForCol_Sub.Text = "右ﾏｰｶｰ前景"
        Me._B_RMarkForCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_SatCol
        '
        Me._B_SatCol.ForeColor = System.Drawing.Color.White
        Me._B_SatCol.Location = New System.Drawing.Point(83, 330)
        Me._B_SatCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_SatCol.Name = "_B_SatCol"
        Me._B_SatCol.Size = New System.Drawing.Size(73, 20)
        Me._B_SatCol.TabIndex = 61
        Me._B_SatCol.Text = "土曜文字"
        Me._TT.SetToolTip(Me._B_SatCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_SelDtCol
        '
        Me._B_SelDtCol.BackColor = System.Drawing.Color.OrangeRed
        Me._B_SelDtCol.ForeColor = System.Drawing.Color.Black
        Me._B_SelDtCol.Location = New System.Drawing.Point(157, 390)
        Me._B_SelDtCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_SelDtCol.Name = "_B_SelDtCol"
        Me._B_SelDtCol.Size = New System.Drawing.Size(73, 20)
        Me._B_SelDtCol.TabIndex = 71
        Me._B_SelDtCol.Text = "選択日"
        Me._TT.SetToolTip(Me._B_SelDtCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        Me._B_SelDtCol.UseVisualStyleBackColor = False
        '
        '_B_SunCol
        '
        Me._B_SunCol.ForeColor = System.Drawing.Color.White
        Me._B_SunCol.Location = New System.Drawing.Point(83, 350)
        Me._B_SunCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_SunCol.Name = "_B_SunCol"
        Me._B_SunCol.Size = New System.Drawing.Size(73, 20)
        Me._B_SunCol.TabIndex = 64
        Me._B_SunCol.Text = "日曜文字"
        Me._TT.SetToolTip(Me._B_SunCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_TextCol_Sub
        '
        Me._B_TextCol_Sub.BackColor = System.Drawing.Color.Black
        Me._B_TextCol_Sub.ForeColor = System.Drawing.Color.White
        Me._B_TextCol_Sub.Location = New System.Drawing.Point(52, 259)
        Me._B_TextCol_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._B_TextCol_Sub.Name = "_B_TextCol_Sub"
        Me._B_TextCol_Sub.Size = New System.Drawing.Size(79, 20)
        Me._B_TextCol_Sub.TabIndex = 14
        Me._B_TextCol_Sub.Text = "ﾃｷｽﾄ"
        Me._B_TextCol_Sub.UseVisualStyleBackColor = False
        '
        '_B_TtlBakCol
        '
        Me._B_TtlBakCol.ForeColor = System.Drawing.Color.White
        Me._B_TtlBakCol.Location = New System.Drawing.Point(9, 330)
        Me._B_TtlBakCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_TtlBakCol.Name = "_B_TtlBakCol"
        Me._B_TtlBakCol.Size = New System.Drawing.Size(73, 20)
        Me._B_TtlBakCol.TabIndex = 60
        Me._B_TtlBakCol.Text = "ﾀｲﾄﾙ背景"
        Me._TT.SetToolTip(Me._B_TtlBakCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_B_TtlCol
        '
        Me._B_TtlCol.Location = New System.Drawing.Point(9, 350)
        Me._B_TtlCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_TtlCol.Name = "_B_TtlCol"
        Me._B_TtlCol.Size = New System.Drawing.Size(73, 20)
        Me._B_TtlCol.TabIndex = 63
        Me._B_TtlCol.Text = "ﾀｲﾄﾙ文字"
        Me._TT.SetToolTip(Me._B_TtlCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        '
        '_Cal
        '
        Me._Cal.ActiveDate = New Date(2021, 8, 20, 0, 0, 0, 0)
        Me._Cal.ActiveDateBackColor = System.Drawing.Color.Empty
        Me._Cal.ActiveDateColor = System.Drawing.Color.Orange
        Me._Cal.AllowImageDrop = True
        Me._Cal.BackColor = System.Drawing.Color.LightGray
        Me._Cal.BackImageFile = Nothing
        Me._Cal.BackImageOuterFit = False
        Me._Cal.ButtonVisible = True
        Me._Cal.CellImageOuterFit = True
        Me._Cal.CellImageOverColor = True
        Me._Cal.DateFont = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Cal.DateForeColor = System.Drawing.Color.Black
        Me._Cal.DateShadowColor = System.Drawing.Color.White
        Me._Cal.DateShadowEnabled = False
        Me._Cal.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Cal.DoubleClickEnabled = True
        Me._Cal.EnableActiveDateBackColor = False
        Me._Cal.EnableTodayBackColor = False
        Me._Cal.GridEnabled = False
        Me._Cal.HeaderBackColor = System.Drawing.Color.LightGray
        Me._Cal.HeaderFont = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._Cal.HeaderForeColor = System.Drawing.Color.Black
        Me._Cal.HolidayText = True
        Me._Cal.HorizontalLineOnly = False
        Me._Cal.InvalidDateBackColor = System.Drawing.Color.Gray
        Me._Cal.InvalidDateForeColor = System.Drawing.Color.LightGray
        Me._Cal.InvalidSaturdayForeColor = System.Drawing.Color.MidnightBlue
        Me._Cal.InvalidSundayForeColor = System.Drawing.Color.DarkRed
        Me._Cal.JapaneseCalendar = False
        Me._Cal.JapaneseHeader = False
        Me._Cal.Location = New System.Drawing.Point(0, 0)
        Me._Cal.Margin = New System.Windows.Forms.Padding(0)
        Me._Cal.MarkFont = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._Cal.MaxCals = 1
        Me._Cal.MaxColumns = 1
        Me._Cal.MaxRows = 1
        Me._Cal.MonthOrientation = System.Windows.Forms.Orientation.Horizontal
        Me._Cal.MultiSelect = False
        Me._Cal.Name = "_Cal"
        Me._Cal.Opacity = 100
        Me._Cal.PrintKeyEnabled = True
        Me._Cal.SaturdayForeColor = System.Drawing.Color.Blue
        Me._Cal.SeparatorColor = System.Drawing.Color.LightGray
        Me._Cal.SeparatorWidth = 1
        Me._Cal.ShowToolTip = False
        Me._Cal.Size = New System.Drawing.Size(542, 606)
        Me._Cal.StartYM = 201204
        Me._Cal.SundayForeColor = System.Drawing.Color.Red
        Me._Cal.SundayStart = False
        Me._Cal.TabIndex = 100
        Me._Cal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._Cal.TextFont = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Cal.TitleBackColor = System.Drawing.Color.Blue
        Me._Cal.TitleFont = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._Cal.TitleForeColor = System.Drawing.Color.White
        Me._Cal.TodayBackColor = System.Drawing.Color.Empty
        Me._Cal.ValidDateBackColor = System.Drawing.Color.White
        Me._Cal.VerticalLineOnly = False
        '
        '_CbBx_HMax
        '
        Me._CbBx_HMax.FormattingEnabled = True
        Me._CbBx_HMax.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
        Me._CbBx_HMax.Location = New System.Drawing.Point(120, 515)
        Me._CbBx_HMax.Margin = New System.Windows.Forms.Padding(0)
        Me._CbBx_HMax.MaxDropDownItems = 9
        Me._CbBx_HMax.Name = "_CbBx_HMax"
        Me._CbBx_HMax.Size = New System.Drawing.Size(39, 20)
        Me._CbBx_HMax.TabIndex = 83
        '
        '_CbBx_Loc
        '
        Me._CbBx_Loc.FormattingEnabled = True
        Me._CbBx_Loc.Items.AddRange(New Object() {"左→右", "上→下"})
        Me._CbBx_Loc.Location = New System.Drawing.Point(52, 556)
        Me._CbBx_Loc.Margin = New System.Windows.Forms.Padding(0)
        Me._CbBx_Loc.MaxDropDownItems = 9
        Me._CbBx_Loc.Name = "_CbBx_Loc"
        Me._CbBx_Loc.Size = New System.Drawing.Size(78, 20)
        Me._CbBx_Loc.TabIndex = 85
        '
        '_CbBx_StrPos
        '
        Me._CbBx_StrPos.FormattingEnabled = True
        Me._CbBx_StrPos.Location = New System.Drawing.Point(52, 494)
        Me._CbBx_StrPos.Margin = New System.Windows.Forms.Padding(0)
        Me._CbBx_StrPos.MaxDropDownItems = 9
        Me._CbBx_StrPos.Name = "_CbBx_StrPos"
        Me._CbBx_StrPos.Size = New System.Drawing.Size(150, 20)
        Me._CbBx_StrPos.TabIndex = 81
        '
        '_CbBx_VMax
        '
        Me._CbBx_VMax.FormattingEnabled = True
        Me._CbBx_VMax.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
        Me._CbBx_VMax.Location = New System.Drawing.Point(52, 515)
        Me._CbBx_VMax.Margin = New System.Windows.Forms.Padding(0)
        Me._CbBx_VMax.MaxDropDownItems = 9
        Me._CbBx_VMax.Name = "_CbBx_VMax"
        Me._CbBx_VMax.Size = New System.Drawing.Size(39, 20)
        Me._CbBx_VMax.TabIndex = 82
        '
        '_ChkB_CellOutFit
        '
        Me._ChkB_CellOutFit.AutoSize = True
        Me._ChkB_CellOutFit.Location = New System.Drawing.Point(46, 215)
        Me._ChkB_CellOutFit.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_CellOutFit.Name = "_ChkB_CellOutFit"
        Me._ChkB_CellOutFit.Size = New System.Drawing.Size(88, 16)
        Me._ChkB_CellOutFit.TabIndex = 46
        Me._ChkB_CellOutFit.Text = "ｾﾙ背景外接"
        '
        '_ChkB_Data_Bold
        '
        Me._ChkB_Data_Bold.AutoSize = True
        Me._ChkB_Data_Bold.Location = New System.Drawing.Point(210, 106)
        Me._ChkB_Data_Bold.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Data_Bold.Name = "_ChkB_Data_Bold"
        Me._ChkB_Data_Bold.Size = New System.Drawing.Size(15, 14)
        Me._ChkB_Data_Bold.TabIndex = 21
        '
        '_ChkB_Date_Bold
        '
        Me._ChkB_Date_Bold.AutoSize = True
        Me._ChkB_Date_Bold.Location = New System.Drawing.Point(210, 87)
        Me._ChkB_Date_Bold.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Date_Bold.Name = "_ChkB_Date_Bold"
        Me._ChkB_Date_Bold.Size = New System.Drawing.Size(15, 14)
        Me._ChkB_Date_Bold.TabIndex = 18
        '
        '_ChkB_DtShdw
        '
        Me._ChkB_DtShdw.AutoSize = True
        Me._ChkB_DtShdw.Location = New System.Drawing.Point(46, 247)
        Me._ChkB_DtShdw.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_DtShdw.Name = "_ChkB_DtShdw"
        Me._ChkB_DtShdw.Size = New System.Drawing.Size(60, 16)
        Me._ChkB_DtShdw.TabIndex = 50
        Me._ChkB_DtShdw.Text = "日付影"
        '
        '_ChkB_EnbDrop
        '
        Me._ChkB_EnbDrop.AutoSize = True
        Me._ChkB_EnbDrop.Location = New System.Drawing.Point(147, 215)
        Me._ChkB_EnbDrop.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_EnbDrop.Name = "_ChkB_EnbDrop"
        Me._ChkB_EnbDrop.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_EnbDrop.TabIndex = 47
        Me._ChkB_EnbDrop.Text = "Drop"
        '
        '_ChkB_EnbDblClk
        '
        Me._ChkB_EnbDblClk.AutoSize = True
        Me._ChkB_EnbDblClk.Location = New System.Drawing.Point(46, 231)
        Me._ChkB_EnbDblClk.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_EnbDblClk.Name = "_ChkB_EnbDblClk"
        Me._ChkB_EnbDblClk.Size = New System.Drawing.Size(99, 16)
        Me._ChkB_EnbDblClk.TabIndex = 48
        Me._ChkB_EnbDblClk.Text = "ﾀﾞﾌﾞﾙｸﾘｯｸ許可"
        '
        '_ChkB_FrcRst_Sub
        '
        Me._ChkB_FrcRst_Sub.AutoSize = True
        Me._ChkB_FrcRst_Sub.Location = New System.Drawing.Point(137, 241)
        Me._ChkB_FrcRst_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_FrcRst_Sub.Name = "_ChkB_FrcRst_Sub"
        Me._ChkB_FrcRst_Sub.Size = New System.Drawing.Size(68, 16)
        Me._ChkB_FrcRst_Sub.TabIndex = 13
        Me._ChkB_FrcRst_Sub.Text = "強制ｾｯﾄ"
        Me._ChkB_FrcRst_Sub.UseVisualStyleBackColor = True
        '
        '_ChkB_Grid
        '
        Me._ChkB_Grid.AutoSize = True
        Me._ChkB_Grid.Location = New System.Drawing.Point(46, 183)
        Me._ChkB_Grid.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Grid.Name = "_ChkB_Grid"
        Me._ChkB_Grid.Size = New System.Drawing.Size(78, 16)
        Me._ChkB_Grid.TabIndex = 42
        Me._ChkB_Grid.Text = "ｸﾞﾘｯﾄﾞ表示"
        '
        '_ChkB_Hdr_Bold
        '
        Me._ChkB_Hdr_Bold.AutoSize = True
        Me._ChkB_Hdr_Bold.Location = New System.Drawing.Point(210, 68)
        Me._ChkB_Hdr_Bold.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Hdr_Bold.Name = "_ChkB_Hdr_Bold"
        Me._ChkB_Hdr_Bold.Size = New System.Drawing.Size(15, 14)
        Me._ChkB_Hdr_Bold.TabIndex = 15
        '
        '_ChkB_HLine
        '
        Me._ChkB_HLine.AutoSize = True
        Me._ChkB_HLine.Location = New System.Drawing.Point(147, 199)
        Me._ChkB_HLine.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_HLine.Name = "_ChkB_HLine"
        Me._ChkB_HLine.Size = New System.Drawing.Size(60, 16)
        Me._ChkB_HLine.TabIndex = 45
        Me._ChkB_HLine.Text = "水平線"
        '
        '_ChkB_HolTxt
        '
        Me._ChkB_HolTxt.AutoSize = True
        Me._ChkB_HolTxt.Checked = True
        Me._ChkB_HolTxt.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_HolTxt.Location = New System.Drawing.Point(147, 247)
        Me._ChkB_HolTxt.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_HolTxt.Name = "_ChkB_HolTxt"
        Me._ChkB_HolTxt.Size = New System.Drawing.Size(77, 16)
        Me._ChkB_HolTxt.TabIndex = 51
        Me._ChkB_HolTxt.Text = "休日ﾃｷｽﾄ"
        '
        '_ChkB_MltSel
        '
        Me._ChkB_MltSel.AutoSize = True
        Me._ChkB_MltSel.Location = New System.Drawing.Point(147, 231)
        Me._ChkB_MltSel.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_MltSel.Name = "_ChkB_MltSel"
        Me._ChkB_MltSel.Size = New System.Drawing.Size(73, 16)
        Me._ChkB_MltSel.TabIndex = 49
        Me._ChkB_MltSel.Text = "ﾏﾙﾁｾﾚｸﾄ"
        '
        '_ChkB_MovBtn
        '
        Me._ChkB_MovBtn.AutoSize = True
        Me._ChkB_MovBtn.Enabled = False
        Me._ChkB_MovBtn.Location = New System.Drawing.Point(46, 167)
        Me._ChkB_MovBtn.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_MovBtn.Name = "_ChkB_MovBtn"
        Me._ChkB_MovBtn.Size = New System.Drawing.Size(97, 16)
        Me._ChkB_MovBtn.TabIndex = 40
        Me._ChkB_MovBtn.Text = "移動ボタﾝ表示"
        '
        '_ChkB_OutFit
        '
        Me._ChkB_OutFit.AutoSize = True
        Me._ChkB_OutFit.Location = New System.Drawing.Point(46, 199)
        Me._ChkB_OutFit.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_OutFit.Name = "_ChkB_OutFit"
        Me._ChkB_OutFit.Size = New System.Drawing.Size(72, 16)
        Me._ChkB_OutFit.TabIndex = 44
        Me._ChkB_OutFit.Text = "背景外接"
        '
        '_ChkB_OvrCol
        '
        Me._ChkB_OvrCol.AutoSize = True
        Me._ChkB_OvrCol.Location = New System.Drawing.Point(46, 263)
        Me._ChkB_OvrCol.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_OvrCol.Name = "_ChkB_OvrCol"
        Me._ChkB_OvrCol.Size = New System.Drawing.Size(94, 16)
        Me._ChkB_OvrCol.TabIndex = 52
        Me._ChkB_OvrCol.Text = "画像Overｶﾗｰ"
        '
        '_ChkB_Prt
        '
        Me._ChkB_Prt.AutoSize = True
        Me._ChkB_Prt.Location = New System.Drawing.Point(147, 263)
        Me._ChkB_Prt.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Prt.Name = "_ChkB_Prt"
        Me._ChkB_Prt.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_Prt.TabIndex = 53
        Me._ChkB_Prt.Text = "印刷"
        '
        '_ChkB_TT
        '
        Me._ChkB_TT.AutoSize = True
        Me._ChkB_TT.Location = New System.Drawing.Point(147, 167)
        Me._ChkB_TT.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_TT.Name = "_ChkB_TT"
        Me._ChkB_TT.Size = New System.Drawing.Size(70, 16)
        Me._ChkB_TT.TabIndex = 41
        Me._ChkB_TT.Text = "ﾂｰﾙﾁｯﾌﾟ"
        '
        '_ChkB_Title_Bold
        '
        Me._ChkB_Title_Bold.AutoSize = True
        Me._ChkB_Title_Bold.Location = New System.Drawing.Point(210, 49)
        Me._ChkB_Title_Bold.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Title_Bold.Name = "_ChkB_Title_Bold"
        Me._ChkB_Title_Bold.Size = New System.Drawing.Size(15, 14)
        Me._ChkB_Title_Bold.TabIndex = 12
        '
        '_ChkB_VLine
        '
        Me._ChkB_VLine.AutoSize = True
        Me._ChkB_VLine.Location = New System.Drawing.Point(147, 183)
        Me._ChkB_VLine.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_VLine.Name = "_ChkB_VLine"
        Me._ChkB_VLine.Size = New System.Drawing.Size(60, 16)
        Me._ChkB_VLine.TabIndex = 43
        Me._ChkB_VLine.Text = "垂直線"
        '
        '_ChkB_JCal
        '
        Me._ChkB_JCal.AutoSize = True
        Me._ChkB_JCal.Checked = True
        Me._ChkB_JCal.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_JCal.Location = New System.Drawing.Point(46, 279)
        Me._ChkB_JCal.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_JCal.Name = "_ChkB_JCal"
        Me._ChkB_JCal.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_JCal.TabIndex = 54
        Me._ChkB_JCal.Text = "和暦"
        '
        '_ChkB_Mark_Bold
        '
        Me._ChkB_Mark_Bold.AutoSize = True
        Me._ChkB_Mark_Bold.Location = New System.Drawing.Point(210, 125)
        Me._ChkB_Mark_Bold.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_Mark_Bold.Name = "_ChkB_Mark_Bold"
        Me._ChkB_Mark_Bold.Size = New System.Drawing.Size(15, 14)
        Me._ChkB_Mark_Bold.TabIndex = 24
        '
        '_DTP_Sub
        '
        Me._DTP_Sub.Location = New System.Drawing.Point(52, 3)
        Me._DTP_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._DTP_Sub.Name = "_DTP_Sub"
        Me._DTP_Sub.Size = New System.Drawing.Size(105, 19)
        Me._DTP_Sub.TabIndex = 1
        '
        '_L01
        '
        Me._L01.AutoSize = True
        Me._L01.Location = New System.Drawing.Point(5, 29)
        Me._L01.Margin = New System.Windows.Forms.Padding(0)
        Me._L01.Name = "_L01"
        Me._L01.Size = New System.Drawing.Size(41, 12)
        Me._L01.TabIndex = 4
        Me._L01.Text = "選択日"
        '
        '_L02
        '
        Me._L02.AutoSize = True
        Me._L02.Location = New System.Drawing.Point(14, 9)
        Me._L02.Margin = New System.Windows.Forms.Padding(0)
        Me._L02.Name = "_L02"
        Me._L02.Size = New System.Drawing.Size(29, 12)
        Me._L02.TabIndex = 5
        Me._L02.Text = "年月"
        '
        '_L05
        '
        Me._L05.AutoSize = True
        Me._L05.Location = New System.Drawing.Point(11, 50)
        Me._L05.Margin = New System.Windows.Forms.Padding(0)
        Me._L05.Name = "_L05"
        Me._L05.Size = New System.Drawing.Size(32, 12)
        Me._L05.TabIndex = 11
        Me._L05.Text = "ﾀｲﾄﾙ"
        '
        '_L06
        '
        Me._L06.AutoSize = True
        Me._L06.Location = New System.Drawing.Point(118, 9)
        Me._L06.Margin = New System.Windows.Forms.Padding(0)
        Me._L06.Name = "_L06"
        Me._L06.Size = New System.Drawing.Size(41, 12)
        Me._L06.TabIndex = 13
        Me._L06.Text = "最小日"
        '
        '_L07
        '
        Me._L07.AutoSize = True
        Me._L07.Location = New System.Drawing.Point(118, 28)
        Me._L07.Margin = New System.Windows.Forms.Padding(0)
        Me._L07.Name = "_L07"
        Me._L07.Size = New System.Drawing.Size(41, 12)
        Me._L07.TabIndex = 15
        Me._L07.Text = "最大日"
        '
        '_L08
        '
        Me._L08.AutoSize = True
        Me._L08.Location = New System.Drawing.Point(11, 69)
        Me._L08.Margin = New System.Windows.Forms.Padding(0)
        Me._L08.Name = "_L08"
        Me._L08.Size = New System.Drawing.Size(27, 12)
        Me._L08.TabIndex = 17
        Me._L08.Text = "ﾍｯﾀﾞ"
        '
        '_L09
        '
        Me._L09.AutoSize = True
        Me._L09.Location = New System.Drawing.Point(11, 88)
        Me._L09.Margin = New System.Windows.Forms.Padding(0)
        Me._L09.Name = "_L09"
        Me._L09.Size = New System.Drawing.Size(29, 12)
        Me._L09.TabIndex = 19
        Me._L09.Text = "日付"
        '
        '_L10
        '
        Me._L10.AutoSize = True
        Me._L10.Location = New System.Drawing.Point(12, 107)
        Me._L10.Margin = New System.Windows.Forms.Padding(0)
        Me._L10.Name = "_L10"
        Me._L10.Size = New System.Drawing.Size(29, 12)
        Me._L10.TabIndex = 21
        Me._L10.Text = "ﾃﾞｰﾀ"
        '
        '_L11
        '
        Me._L11.AutoSize = True
        Me._L11.Location = New System.Drawing.Point(5, 147)
        Me._L11.Margin = New System.Windows.Forms.Padding(0)
        Me._L11.Name = "_L11"
        Me._L11.Size = New System.Drawing.Size(41, 12)
        Me._L11.TabIndex = 23
        Me._L11.Text = "透明度"
        '
        '_L12
        '
        Me._L12.AutoSize = True
        Me._L12.Location = New System.Drawing.Point(4, 164)
        Me._L12.Margin = New System.Windows.Forms.Padding(0)
        Me._L12.Name = "_L12"
        Me._L12.Size = New System.Drawing.Size(47, 12)
        Me._L12.TabIndex = 59
        Me._L12.Text = "左ﾏｰｶｰ"
        '
        '_L13
        '
        Me._L13.AutoSize = True
        Me._L13.Location = New System.Drawing.Point(-1, 458)
        Me._L13.Margin = New System.Windows.Forms.Padding(0)
        Me._L13.Name = "_L13"
        Me._L13.Size = New System.Drawing.Size(53, 12)
        Me._L13.TabIndex = 70
        Me._L13.Text = "背景画像"
        '
        '_L14
        '
        Me._L14.AutoSize = True
        Me._L14.Location = New System.Drawing.Point(8, 7)
        Me._L14.Margin = New System.Windows.Forms.Padding(0)
        Me._L14.Name = "_L14"
        Me._L14.Size = New System.Drawing.Size(41, 12)
        Me._L14.TabIndex = 51
        Me._L14.Text = "指定日"
        '
        '_L15
        '
        Me._L15.AutoSize = True
        Me._L15.Location = New System.Drawing.Point(4, 25)
        Me._L15.Margin = New System.Windows.Forms.Padding(0)
        Me._L15.Name = "_L15"
        Me._L15.Size = New System.Drawing.Size(45, 12)
        Me._L15.TabIndex = 52
        Me._L15.Text = "ｾﾙ画像"
        '
        '_L16
        '
        Me._L16.AutoSize = True
        Me._L16.Location = New System.Drawing.Point(15, 44)
        Me._L16.Margin = New System.Windows.Forms.Padding(0)
        Me._L16.Name = "_L16"
        Me._L16.Size = New System.Drawing.Size(34, 12)
        Me._L16.TabIndex = 57
        Me._L16.Text = "ﾃｷｽﾄ"
        '
        '_L17
        '
        Me._L17.AutoSize = True
        Me._L17.Location = New System.Drawing.Point(12, 127)
        Me._L17.Margin = New System.Windows.Forms.Padding(0)
        Me._L17.Name = "_L17"
        Me._L17.Size = New System.Drawing.Size(35, 12)
        Me._L17.TabIndex = 67
        Me._L17.Text = "ﾏｰｶｰ"
        '
        '_L18
        '
        Me._L18.AutoSize = True
        Me._L18.Location = New System.Drawing.Point(4, 183)
        Me._L18.Margin = New System.Windows.Forms.Padding(0)
        Me._L18.Name = "_L18"
        Me._L18.Size = New System.Drawing.Size(47, 12)
        Me._L18.TabIndex = 61
        Me._L18.Text = "右ﾏｰｶｰ"
        '
        '_L19
        '
        Me._L19.AutoSize = True
        Me._L19.Location = New System.Drawing.Point(-1, 497)
        Me._L19.Margin = New System.Windows.Forms.Padding(0)
        Me._L19.Name = "_L19"
        Me._L19.Size = New System.Drawing.Size(53, 12)
        Me._L19.TabIndex = 72
        Me._L19.Text = "文字位置"
        '
        '_L20
        '
        Me._L20.AutoSize = True
        Me._L20.Location = New System.Drawing.Point(202, 145)
        Me._L20.Name = "_L20"
        Me._L20.Size = New System.Drawing.Size(28, 12)
        Me._L20.TabIndex = 78
        Me._L20.Text = "Bold"
        '
        '_L21
        '
        Me._L21.AutoSize = True
        Me._L21.Location = New System.Drawing.Point(8, 105)
        Me._L21.Margin = New System.Windows.Forms.Padding(0)
        Me._L21.Name = "_L21"
        Me._L21.Size = New System.Drawing.Size(41, 12)
        Me._L21.TabIndex = 68
        Me._L21.Text = "&&ﾃｷｽﾄ"
        '
        '_L22
        '
        Me._L22.AutoSize = True
        Me._L22.Location = New System.Drawing.Point(35, 519)
        Me._L22.Margin = New System.Windows.Forms.Padding(0)
        Me._L22.Name = "_L22"
        Me._L22.Size = New System.Drawing.Size(17, 12)
        Me._L22.TabIndex = 88
        Me._L22.Text = "縦"
        '
        '_L23
        '
        Me._L23.AutoSize = True
        Me._L23.Location = New System.Drawing.Point(91, 519)
        Me._L23.Margin = New System.Windows.Forms.Padding(0)
        Me._L23.Name = "_L23"
        Me._L23.Size = New System.Drawing.Size(29, 12)
        Me._L23.TabIndex = 89
        Me._L23.Text = "×横"
        '
        '_L24
        '
        Me._L24.AutoSize = True
        Me._L24.Location = New System.Drawing.Point(20, 538)
        Me._L24.Margin = New System.Windows.Forms.Padding(0)
        Me._L24.Name = "_L24"
        Me._L24.Size = New System.Drawing.Size(29, 12)
        Me._L24.TabIndex = 92
        Me._L24.Text = "月数"
        '
        '_L25
        '
        Me._L25.AutoSize = True
        Me._L25.Location = New System.Drawing.Point(22, 559)
        Me._L25.Margin = New System.Windows.Forms.Padding(0)
        Me._L25.Name = "_L25"
        Me._L25.Size = New System.Drawing.Size(29, 12)
        Me._L25.TabIndex = 94
        Me._L25.Text = "方向"
        '
        '_LB_Data_Sub
        '
        Me._LB_Data_Sub.FormattingEnabled = True
        Me._LB_Data_Sub.ItemHeight = 12
        Me._LB_Data_Sub.Location = New System.Drawing.Point(52, 365)
        Me._LB_Data_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._LB_Data_Sub.Name = "_LB_Data_Sub"
        Me._LB_Data_Sub.Size = New System.Drawing.Size(135, 172)
        Me._LB_Data_Sub.TabIndex = 20
        '
        '_L_Size
        '
        Me._L_Size.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._L_Size.Location = New System.Drawing.Point(98, 145)
        Me._L_Size.Margin = New System.Windows.Forms.Padding(0)
        Me._L_Size.Name = "_L_Size"
        Me._L_Size.Size = New System.Drawing.Size(89, 16)
        Me._L_Size.TabIndex = 65
        Me._L_Size.Text = "0×0"
        Me._L_Size.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_OpnFileDlg
        '
        Me._OpnFileDlg.FileName = "OpenFileDialog1"
        '
        '_P
        '
        Me._P.Controls.Add(Me._SC)
        Me._P.Dock = System.Windows.Forms.DockStyle.Fill
        Me._P.Location = New System.Drawing.Point(0, 0)
        Me._P.Name = "_P"
        Me._P.Size = New System.Drawing.Size(788, 606)
        Me._P.TabIndex = 4
        '
        '_SC
        '
        Me._SC.Dock = System.Windows.Forms.DockStyle.Fill
        Me._SC.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me._SC.IsSplitterFixed = True
        Me._SC.Location = New System.Drawing.Point(0, 0)
        Me._SC.Name = "_SC"
        '
        '_SC.Panel1
        '
        Me._SC.Panel1.Controls.Add(Me._TC)
        '
        '_SC.Panel2
        '
        Me._SC.Panel2.Controls.Add(Me._Cal)
        Me._SC.Size = New System.Drawing.Size(788, 606)
        Me._SC.SplitterDistance = 245
        Me._SC.SplitterWidth = 1
        Me._SC.TabIndex = 2
        '
        '_TC
        '
        Me._TC.Controls.Add(Me._TP_Main)
        Me._TC.Controls.Add(Me._TP_Cell)
        Me._TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me._TC.Location = New System.Drawing.Point(0, 0)
        Me._TC.Name = "_TC"
        Me._TC.SelectedIndex = 0
        Me._TC.Size = New System.Drawing.Size(245, 606)
        Me._TC.TabIndex = 2
        Me._TC.TabStop = False
        '
        '_TP_Main
        '
        Me._TP_Main.Controls.Add(Me._B_ActDBCol)
        Me._TP_Main.Controls.Add(Me._B_TdBCol)
        Me._TP_Main.Controls.Add(Me.Button3)
        Me._TP_Main.Controls.Add(Me._ChkB_EnbADBCol)
        Me._TP_Main.Controls.Add(Me._ChkB_EnbTDBCol)
        Me._TP_Main.Controls.Add(Me._ChkB_SunStr)
        Me._TP_Main.Controls.Add(Me._ChkB_JHdr)
        Me._TP_Main.Controls.Add(Me._B_TtlBakCol)
        Me._TP_Main.Controls.Add(Me._B_TtlCol)
        Me._TP_Main.Controls.Add(Me._B_HdrBakCol)
        Me._TP_Main.Controls.Add(Me._B_HdrForCol)
        Me._TP_Main.Controls.Add(Me._B_DtForCol)
        Me._TP_Main.Controls.Add(Me._B_SatCol)
        Me._TP_Main.Controls.Add(Me._B_SunCol)
        Me._TP_Main.Controls.Add(Me._B_InvNrmCol)
        Me._TP_Main.Controls.Add(Me._B_InvSatCol)
        Me._TP_Main.Controls.Add(Me._B_InvSunCol)
        Me._TP_Main.Controls.Add(Me._B_DtShdwCol)
        Me._TP_Main.Controls.Add(Me._B_CellBakCol)
        Me._TP_Main.Controls.Add(Me._B_InvBakCol)
        Me._TP_Main.Controls.Add(Me._B_SelDtCol)
        Me._TP_Main.Controls.Add(Me._B_Clr)
        Me._TP_Main.Controls.Add(Me._B_Out)
        Me._TP_Main.Controls.Add(Me._CbBx_StrPos)
        Me._TP_Main.Controls.Add(Me._CbBx_VMax)
        Me._TP_Main.Controls.Add(Me._CbBx_HMax)
        Me._TP_Main.Controls.Add(Me._CbBx_Loc)
        Me._TP_Main.Controls.Add(Me._ChkB_MovBtn)
        Me._TP_Main.Controls.Add(Me._ChkB_Grid)
        Me._TP_Main.Controls.Add(Me._ChkB_OutFit)
        Me._TP_Main.Controls.Add(Me._ChkB_CellOutFit)
        Me._TP_Main.Controls.Add(Me._ChkB_EnbDblClk)
        Me._TP_Main.Controls.Add(Me._ChkB_DtShdw)
        Me._TP_Main.Controls.Add(Me._ChkB_OvrCol)
        Me._TP_Main.Controls.Add(Me._ChkB_Title_Bold)
        Me._TP_Main.Controls.Add(Me._ChkB_Hdr_Bold)
        Me._TP_Main.Controls.Add(Me._ChkB_Date_Bold)
        Me._TP_Main.Controls.Add(Me._ChkB_Data_Bold)
        Me._TP_Main.Controls.Add(Me._ChkB_Mark_Bold)
        Me._TP_Main.Controls.Add(Me._ChkB_TT)
        Me._TP_Main.Controls.Add(Me._ChkB_VLine)
        Me._TP_Main.Controls.Add(Me._ChkB_HLine)
        Me._TP_Main.Controls.Add(Me._ChkB_EnbDrop)
        Me._TP_Main.Controls.Add(Me._ChkB_MltSel)
        Me._TP_Main.Controls.Add(Me._ChkB_HolTxt)
        Me._TP_Main.Controls.Add(Me._ChkB_Prt)
        Me._TP_Main.Controls.Add(Me._ChkB_JCal)
        Me._TP_Main.Controls.Add(Me._L13)
        Me._TP_Main.Controls.Add(Me._L19)
        Me._TP_Main.Controls.Add(Me._L22)
        Me._TP_Main.Controls.Add(Me._L23)
        Me._TP_Main.Controls.Add(Me._L24)
        Me._TP_Main.Controls.Add(Me._L25)
        Me._TP_Main.Controls.Add(Me._TB_YM)
        Me._TP_Main.Controls.Add(Me._TB_SelDt)
        Me._TP_Main.Controls.Add(Me._TB_MinD)
        Me._TP_Main.Controls.Add(Me._TB_MaxD)
        Me._TP_Main.Controls.Add(Me._TB_Title)
        Me._TP_Main.Controls.Add(Me._TB_Head)
        Me._TP_Main.Controls.Add(Me._TB_Date)
        Me._TP_Main.Controls.Add(Me._TB_Data)
        Me._TP_Main.Controls.Add(Me._TB_Mark)
        Me._TP_Main.Controls.Add(Me._TB_Title_Size)
        Me._TP_Main.Controls.Add(Me._TB_Head_Size)
        Me._TP_Main.Controls.Add(Me._TB_Date_Size)
        Me._TP_Main.Controls.Add(Me._TB_Data_Size)
        Me._TP_Main.Controls.Add(Me._TB_Mark_Size)
        Me._TP_Main.Controls.Add(Me._TB_Opa)
        Me._TP_Main.Controls.Add(Me._TB_BakImg)
        Me._TP_Main.Controls.Add(Me._TB_MaxNum)
        Me._TP_Main.Controls.Add(Me._L_Size)
        Me._TP_Main.Controls.Add(Me._L05)
        Me._TP_Main.Controls.Add(Me._L08)
        Me._TP_Main.Controls.Add(Me._L09)
        Me._TP_Main.Controls.Add(Me._L11)
        Me._TP_Main.Controls.Add(Me._L17)
        Me._TP_Main.Controls.Add(Me._L10)
        Me._TP_Main.Controls.Add(Me._L06)
        Me._TP_Main.Controls.Add(Me._L07)
        Me._TP_Main.Controls.Add(Me._L02)
        Me._TP_Main.Controls.Add(Me._L01)
        Me._TP_Main.Controls.Add(Me._L20)
        Me._TP_Main.Location = New System.Drawing.Point(4, 22)
        Me._TP_Main.Name = "_TP_Main"
        Me._TP_Main.Padding = New System.Windows.Forms.Padding(3)
        Me._TP_Main.Size = New System.Drawing.Size(237, 580)
        Me._TP_Main.TabIndex = 0
        Me._TP_Main.Text = "全般"
        '
        '_B_ActDBCol
        '
        Me._B_ActDBCol.BackColor = System.Drawing.Color.Red
        Me._B_ActDBCol.ForeColor = System.Drawing.Color.Black
        Me._B_ActDBCol.Location = New System.Drawing.Point(9, 430)
        Me._B_ActDBCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_ActDBCol.Name = "_B_ActDBCol"
        Me._B_ActDBCol.Size = New System.Drawing.Size(73, 20)
        Me._B_ActDBCol.TabIndex = 75
        Me._B_ActDBCol.Text = "選択背景"
        Me._TT.SetToolTip(Me._B_ActDBCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        Me._B_ActDBCol.UseVisualStyleBackColor = False
        '
        '_B_TdBCol
        '
        Me._B_TdBCol.BackColor = System.Drawing.Color.Pink
        Me._B_TdBCol.ForeColor = System.Drawing.Color.Black
        Me._B_TdBCol.Location = New System.Drawing.Point(83, 430)
        Me._B_TdBCol.Margin = New System.Windows.Forms.Padding(0)
        Me._B_TdBCol.Name = "_B_TdBCol"
        Me._B_TdBCol.Size = New System.Drawing.Size(73, 20)
        Me._B_TdBCol.TabIndex = 76
        Me._B_TdBCol.Text = "今日"
        Me._TT.SetToolTip(Me._B_TdBCol, "ｸﾘｯｸでｶﾗｰﾀﾞｲｱﾛｸﾞ")
        Me._B_TdBCol.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(157, 430)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 20)
        Me.Button3.TabIndex = 77
        '
        '_ChkB_EnbADBCol
        '
        Me._ChkB_EnbADBCol.AutoSize = True
        Me._ChkB_EnbADBCol.Checked = True
        Me._ChkB_EnbADBCol.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_EnbADBCol.Location = New System.Drawing.Point(46, 295)
        Me._ChkB_EnbADBCol.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_EnbADBCol.Name = "_ChkB_EnbADBCol"
        Me._ChkB_EnbADBCol.Size = New System.Drawing.Size(96, 16)
        Me._ChkB_EnbADBCol.TabIndex = 56
        Me._ChkB_EnbADBCol.Text = "選択日背景色"
        '
        '_ChkB_EnbTDBCol
        '
        Me._ChkB_EnbTDBCol.AutoSize = True
        Me._ChkB_EnbTDBCol.Checked = True
        Me._ChkB_EnbTDBCol.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_EnbTDBCol.Location = New System.Drawing.Point(46, 311)
        Me._ChkB_EnbTDBCol.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_EnbTDBCol.Name = "_ChkB_EnbTDBCol"
        Me._ChkB_EnbTDBCol.Size = New System.Drawing.Size(94, 16)
        Me._ChkB_EnbTDBCol.TabIndex = 58
        Me._ChkB_EnbTDBCol.Text = "今日の背景色"
        '
        '_ChkB_SunStr
        '
        Me._ChkB_SunStr.AutoSize = True
        Me._ChkB_SunStr.Checked = True
        Me._ChkB_SunStr.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_SunStr.Location = New System.Drawing.Point(147, 295)
        Me._ChkB_SunStr.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_SunStr.Name = "_ChkB_SunStr"
        Me._ChkB_SunStr.Size = New System.Drawing.Size(77, 16)
        Me._ChkB_SunStr.TabIndex = 57
        Me._ChkB_SunStr.Text = "日曜始まり"
        '
        '_ChkB_JHdr
        '
        Me._ChkB_JHdr.AutoSize = True
        Me._ChkB_JHdr.Checked = True
        Me._ChkB_JHdr.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_JHdr.Location = New System.Drawing.Point(147, 279)
        Me._ChkB_JHdr.Margin = New System.Windows.Forms.Padding(0)
        Me._ChkB_JHdr.Name = "_ChkB_JHdr"
        Me._ChkB_JHdr.Size = New System.Drawing.Size(72, 16)
        Me._ChkB_JHdr.TabIndex = 55
        Me._ChkB_JHdr.Text = "漢字曜日"
        '
        '_TB_YM
        '
        Me._TB_YM.Location = New System.Drawing.Point(46, 6)
        Me._TB_YM.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_YM.Name = "_TB_YM"
        Me._TB_YM.Size = New System.Drawing.Size(61, 19)
        Me._TB_YM.TabIndex = 1
        Me._TB_YM.Text = "2000/01"
        Me._TB_YM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_SelDt
        '
        Me._TB_SelDt.Location = New System.Drawing.Point(46, 26)
        Me._TB_SelDt.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_SelDt.Name = "_TB_SelDt"
        Me._TB_SelDt.ReadOnly = True
        Me._TB_SelDt.Size = New System.Drawing.Size(72, 19)
        Me._TB_SelDt.TabIndex = 2
        Me._TB_SelDt.Text = "9999/99/99"
        Me._TB_SelDt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_MinD
        '
        Me._TB_MinD.Location = New System.Drawing.Point(159, 6)
        Me._TB_MinD.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_MinD.Name = "_TB_MinD"
        Me._TB_MinD.ReadOnly = True
        Me._TB_MinD.Size = New System.Drawing.Size(72, 19)
        Me._TB_MinD.TabIndex = 3
        Me._TB_MinD.Text = "9999/99/99"
        Me._TB_MinD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_MaxD
        '
        Me._TB_MaxD.Location = New System.Drawing.Point(159, 25)
        Me._TB_MaxD.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_MaxD.Name = "_TB_MaxD"
        Me._TB_MaxD.ReadOnly = True
        Me._TB_MaxD.Size = New System.Drawing.Size(72, 19)
        Me._TB_MaxD.TabIndex = 4
        Me._TB_MaxD.Text = "9999/99/99"
        Me._TB_MaxD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Title
        '
        Me._TB_Title.Location = New System.Drawing.Point(46, 47)
        Me._TB_Title.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Title.Name = "_TB_Title"
        Me._TB_Title.Size = New System.Drawing.Size(120, 19)
        Me._TB_Title.TabIndex = 10
        Me._TT.SetToolTip(Me._TB_Title, "ﾀﾞﾌﾞﾙｸﾘｯｸでﾌｫﾝﾄ選択ﾀﾞｲｱﾛｸﾞ")
        '
        '_TB_Head
        '
        Me._TB_Head.Location = New System.Drawing.Point(46, 66)
        Me._TB_Head.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Head.Name = "_TB_Head"
        Me._TB_Head.Size = New System.Drawing.Size(120, 19)
        Me._TB_Head.TabIndex = 13
        Me._TT.SetToolTip(Me._TB_Head, "ﾀﾞﾌﾞﾙｸﾘｯｸでﾌｫﾝﾄ選択ﾀﾞｲｱﾛｸﾞ")
        '
        '_TB_Date
        '
        Me._TB_Date.Location = New System.Drawing.Point(46, 85)
        Me._TB_Date.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Date.Name = "_TB_Date"
        Me._TB_Date.Size = New System.Drawing.Size(120, 19)
        Me._TB_Date.TabIndex = 16
        Me._TT.SetToolTip(Me._TB_Date, "ﾀﾞﾌﾞﾙｸﾘｯｸでﾌｫﾝﾄ選択ﾀﾞｲｱﾛｸﾞ")
        '
        '_TB_Data
        '
        Me._TB_Data.Location = New System.Drawing.Point(46, 104)
        Me._TB_Data.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Data.Name = "_TB_Data"
        Me._TB_Data.Size = New System.Drawing.Size(120, 19)
        Me._TB_Data.TabIndex = 19
        Me._TT.SetToolTip(Me._TB_Data, "ﾀﾞﾌﾞﾙｸﾘｯｸでﾌｫﾝﾄ選択ﾀﾞｲｱﾛｸﾞ")
        '
        '_TB_Mark
        '
        Me._TB_Mark.Location = New System.Drawing.Point(46, 123)
        Me._TB_Mark.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Mark.Name = "_TB_Mark"
        Me._TB_Mark.Size = New System.Drawing.Size(120, 19)
        Me._TB_Mark.TabIndex = 22
        Me._TT.SetToolTip(Me._TB_Mark, "ﾀﾞﾌﾞﾙｸﾘｯｸでﾌｫﾝﾄ選択ﾀﾞｲｱﾛｸﾞ")
        '
        '_TB_Title_Size
        '
        Me._TB_Title_Size.Location = New System.Drawing.Point(168, 47)
        Me._TB_Title_Size.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Title_Size.Name = "_TB_Title_Size"
        Me._TB_Title_Size.Size = New System.Drawing.Size(39, 19)
        Me._TB_Title_Size.TabIndex = 11
        Me._TB_Title_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Head_Size
        '
        Me._TB_Head_Size.Location = New System.Drawing.Point(168, 66)
        Me._TB_Head_Size.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Head_Size.Name = "_TB_Head_Size"
        Me._TB_Head_Size.Size = New System.Drawing.Size(39, 19)
        Me._TB_Head_Size.TabIndex = 14
        Me._TB_Head_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Date_Size
        '
        Me._TB_Date_Size.Location = New System.Drawing.Point(168, 85)
        Me._TB_Date_Size.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Date_Size.Name = "_TB_Date_Size"
        Me._TB_Date_Size.Size = New System.Drawing.Size(39, 19)
        Me._TB_Date_Size.TabIndex = 17
        Me._TB_Date_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Data_Size
        '
        Me._TB_Data_Size.Location = New System.Drawing.Point(168, 104)
        Me._TB_Data_Size.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Data_Size.Name = "_TB_Data_Size"
        Me._TB_Data_Size.Size = New System.Drawing.Size(39, 19)
        Me._TB_Data_Size.TabIndex = 20
        Me._TB_Data_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Mark_Size
        '
        Me._TB_Mark_Size.Location = New System.Drawing.Point(168, 123)
        Me._TB_Mark_Size.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Mark_Size.Name = "_TB_Mark_Size"
        Me._TB_Mark_Size.Size = New System.Drawing.Size(39, 19)
        Me._TB_Mark_Size.TabIndex = 23
        Me._TB_Mark_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Opa
        '
        Me._TB_Opa.Location = New System.Drawing.Point(46, 144)
        Me._TB_Opa.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Opa.Name = "_TB_Opa"
        Me._TB_Opa.Size = New System.Drawing.Size(49, 19)
        Me._TB_Opa.TabIndex = 30
        Me._TB_Opa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_BakImg
        '
        Me._TB_BakImg.AllowDrop = True
        Me._TB_BakImg.BackColor = System.Drawing.Color.White
        Me._TB_BakImg.Location = New System.Drawing.Point(52, 454)
        Me._TB_BakImg.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_BakImg.Multiline = True
        Me._TB_BakImg.Name = "_TB_BakImg"
        Me._TB_BakImg.Size = New System.Drawing.Size(180, 38)
        Me._TB_BakImg.TabIndex = 80
        Me._TT.SetToolTip(Me._TB_BakImg, "ﾀﾞﾌﾞﾙｸﾘｯｸでﾌｧｲﾙ選択ﾀﾞｲｱﾛｸﾞ")
        '
        '_TB_MaxNum
        '
        Me._TB_MaxNum.Location = New System.Drawing.Point(52, 535)
        Me._TB_MaxNum.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_MaxNum.Name = "_TB_MaxNum"
        Me._TB_MaxNum.Size = New System.Drawing.Size(39, 19)
        Me._TB_MaxNum.TabIndex = 84
        Me._TB_MaxNum.Text = "1"
        Me._TB_MaxNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TP_Cell
        '
        Me._TP_Cell.Controls.Add(Me._B_DtColSub)
        Me._TP_Cell.Controls.Add(Me._B_CellBakCol_Sub)
        Me._TP_Cell.Controls.Add(Me._B_TextCol_Sub)
        Me._TP_Cell.Controls.Add(Me._B_LMarkBakCol_Sub)
        Me._TP_Cell.Controls.Add(Me._B_LMarkForCol_Sub)
        Me._TP_Cell.Controls.Add(Me._B_RMarkBakCol_Sub)
        Me._TP_Cell.Controls.Add(Me._B_RMarkForCol_Sub)
        Me._TP_Cell.Controls.Add(Me._B_DtBakCol_Sub)
        Me._TP_Cell.Controls.Add(Me._ChkB_FrcRst_Sub)
        Me._TP_Cell.Controls.Add(Me._DTP_Sub)
        Me._TP_Cell.Controls.Add(Me._L12)
        Me._TP_Cell.Controls.Add(Me._L14)
        Me._TP_Cell.Controls.Add(Me._L15)
        Me._TP_Cell.Controls.Add(Me._L16)
        Me._TP_Cell.Controls.Add(Me._L18)
        Me._TP_Cell.Controls.Add(Me._L21)
        Me._TP_Cell.Controls.Add(Me._LB_Data_Sub)
        Me._TP_Cell.Controls.Add(Me._TB_SelImg_Sub)
        Me._TP_Cell.Controls.Add(Me._TB_Text_Sub)
        Me._TP_Cell.Controls.Add(Me._TB_LMark_Sub)
        Me._TP_Cell.Controls.Add(Me._TB_RMark_Sub)
        Me._TP_Cell.Controls.Add(Me._TB_Text2_Sub)
        Me._TP_Cell.Location = New System.Drawing.Point(4, 22)
        Me._TP_Cell.Name = "_TP_Cell"
        Me._TP_Cell.Padding = New System.Windows.Forms.Padding(3)
        Me._TP_Cell.Size = New System.Drawing.Size(237, 580)
        Me._TP_Cell.TabIndex = 1
        Me._TP_Cell.Text = "ｾﾙ"
        Me._TP_Cell.UseVisualStyleBackColor = True
        '
        '_TB_SelImg_Sub
        '
        Me._TB_SelImg_Sub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_SelImg_Sub.Location = New System.Drawing.Point(52, 22)
        Me._TB_SelImg_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_SelImg_Sub.Name = "_TB_SelImg_Sub"
        Me._TB_SelImg_Sub.Size = New System.Drawing.Size(182, 19)
        Me._TB_SelImg_Sub.TabIndex = 2
        '
        '_TB_Text_Sub
        '
        Me._TB_Text_Sub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_Text_Sub.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me._TB_Text_Sub.Location = New System.Drawing.Point(52, 41)
        Me._TB_Text_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Text_Sub.Multiline = True
        Me._TB_Text_Sub.Name = "_TB_Text_Sub"
        Me._TB_Text_Sub.Size = New System.Drawing.Size(182, 60)
        Me._TB_Text_Sub.TabIndex = 3
        '
        '_TB_LMark_Sub
        '
        Me._TB_LMark_Sub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_LMark_Sub.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me._TB_LMark_Sub.Location = New System.Drawing.Point(52, 161)
        Me._TB_LMark_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_LMark_Sub.Name = "_TB_LMark_Sub"
        Me._TB_LMark_Sub.Size = New System.Drawing.Size(182, 19)
        Me._TB_LMark_Sub.TabIndex = 5
        '
        '_TB_RMark_Sub
        '
        Me._TB_RMark_Sub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_RMark_Sub.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me._TB_RMark_Sub.Location = New System.Drawing.Point(52, 180)
        Me._TB_RMark_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_RMark_Sub.Name = "_TB_RMark_Sub"
        Me._TB_RMark_Sub.Size = New System.Drawing.Size(182, 19)
        Me._TB_RMark_Sub.TabIndex = 6
        '
        '_TB_Text2_Sub
        '
        Me._TB_Text2_Sub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_Text2_Sub.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me._TB_Text2_Sub.Location = New System.Drawing.Point(52, 101)
        Me._TB_Text2_Sub.Margin = New System.Windows.Forms.Padding(0)
        Me._TB_Text2_Sub.Multiline = True
        Me._TB_Text2_Sub.Name = "_TB_Text2_Sub"
        Me._TB_Text2_Sub.Size = New System.Drawing.Size(182, 60)
        Me._TB_Text2_Sub.TabIndex = 4
        '
        '_Sts
        '
        Me._Sts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StsMsg})
        Me._Sts.Location = New System.Drawing.Point(0, 606)
        Me._Sts.Name = "_Sts"
        Me._Sts.Size = New System.Drawing.Size(788, 22)
        Me._Sts.TabIndex = 3
        '
        '_StsMsg
        '
        Me._StsMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._StsMsg.Name = "_StsMsg"
        Me._StsMsg.Size = New System.Drawing.Size(773, 17)
        Me._StsMsg.Spring = True
        Me._StsMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_CMS
        '
        Me._CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._MI_Test})
        Me._CMS.Name = "_CMS"
        Me._CMS.Size = New System.Drawing.Size(91, 26)
        '
        '_MI_Test
        '
        Me._MI_Test.Name = "_MI_Test"
        Me._MI_Test.Size = New System.Drawing.Size(90, 22)
        Me._MI_Test.Text = "test"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(788, 628)
        Me.Controls.Add(Me._P)
        Me.Controls.Add(Me._Sts)
        Me.Name = "Form1"
        Me.Text = "おざなりカレンダーコントロールテスター"
        Me._P.ResumeLayout(False)
        Me._SC.Panel1.ResumeLayout(False)
        Me._SC.Panel2.ResumeLayout(False)
        Me._SC.ResumeLayout(False)
        Me._TC.ResumeLayout(False)
        Me._TP_Main.ResumeLayout(False)
        Me._TP_Main.PerformLayout()
        Me._TP_Cell.ResumeLayout(False)
        Me._TP_Cell.PerformLayout()
        Me._Sts.ResumeLayout(False)
        Me._Sts.PerformLayout()
        Me._CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
