' Declares the controls of a Windows Forms window as WithEvents fields: buttons, labels, text
' boxes, a list box, check boxes, file dialogs, tabs, a split container, a panel, a status strip,
' a context menu and a tooltip. Event handlers elsewhere in the class can attach to them through
' Handles clauses. The constructor builds the base Form and then calls InitializeComponent, so any
' further setup must come after that call, once the controls exist. Disposal releases the
' components container only on the disposing path, then always hands over to the base Form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as False, the default for a Boolean field, and the constructor leaves it unchanged.
    ''' </summary>
    Private _Inz As Boolean

    Public Sub New()
        ' The base Form is constructed first, so its handle-independent state and Controls
        ' collection exist before InitializeComponent sets properties and adds controls.
        MyBase.New()
        '
        ' この呼び出しは Windows フォーム デザイナで必要です。
        '
        InitializeComponent()

        '
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '
    End Sub

#Region " Windows フォーム デザイナで生成されたコード "

    'フォームが dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose() is called explicitly and False from the finalizer;
        ' managed components are released only in the True case, since during finalization they
        ' may already be collected.
        If disposing Then
            ' The check keeps Dispose from throwing when no container was ever assigned to
            ' components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Sits outside both If blocks so the base Form releases its own resources on every path,
        ' including finalization.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each field is WithEvents, assigning a control to it attaches every method whose
    ''' Handles clause names the field, and reassigning moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents _B_CellBakCol As System.Windows.Forms.Button
    Friend WithEvents _B_CellBakCol_Sub As System.Windows.Forms.Button
    Friend WithEvents _B_Clr As System.Windows.Forms.Button
    Friend WithEvents _B_DtBakCol_Sub As System.Windows.Forms.Button
    Friend WithEvents _B_DtColSub As System.Windows.Forms.Button
    Friend WithEvents _B_DtForCol As System.Windows.Forms.Button
    Friend WithEvents _B_DtShdwCol As System.Windows.Forms.Button
    Friend WithEvents _B_HdrBakCol As System.Windows.Forms.Button
    Friend WithEvents _B_HdrForCol As System.Windows.Forms.Button
    Friend WithEvents _B_InvBakCol As System.Windows.Forms.Button
    Friend WithEvents _B_InvNrmCol As System.Windows.Forms.Button
    Friend WithEvents _B_InvSatCol As System.Windows.Forms.Button
    Friend WithEvents _B_InvSunCol As System.Windows.Forms.Button
    Friend WithEvents _B_LMarkForCol_Sub As System.Windows.Forms.Button
    Friend WithEvents _B_LMarkBakCol_Sub As System.Windows.Forms.Button
    Friend WithEvents _B_Out As System.Windows.Forms.Button
    Friend WithEvents _B_RMarkBakCol_Sub As System.Windows.Forms.Button
    Friend WithEvents _B_RMarkForCol_Sub As System.Windows.Forms.Button
    Friend WithEvents _L16 As System.Windows.Forms.Label
    Friend WithEvents _L17 As System.Windows.Forms.Label
    Friend WithEvents _L18 As System.Windows.Forms.Label
    Friend WithEvents _L19 As System.Windows.Forms.Label
    Friend WithEvents _L20 As System.Windows.Forms.Label
    Friend WithEvents _L21 As System.Windows.Forms.Label
    Friend WithEvents _L22 As System.Windows.Forms.Label
    Friend WithEvents _L23 As System.Windows.Forms.Label
    Friend WithEvents _L24 As System.Windows.Forms.Label
    Friend WithEvents _L25 As System.Windows.Forms.Label
    Friend WithEvents _LB_Data_Sub As System.Windows.Forms.ListBox
    Friend WithEvents _L_Size As System.Windows.Forms.Label
    Friend WithEvents _OpnFileDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _P As System.Windows.Forms.Panel
    Friend WithEvents _SavFileDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _SC As System.Windows.Forms.SplitContainer
    Friend WithEvents _Sts As System.Windows.Forms.StatusStrip
    Friend WithEvents _StsMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _TB_Title_Size As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Head_Size As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Date_Size As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Data_Size As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Mark_Size As System.Windows.Forms.TextBox
    Friend WithEvents _TB_BakImg As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Date As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Data As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Head As System.Windows.Forms.TextBox
    Friend WithEvents _TB_LMark_Sub As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Mark As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MaxD As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MinD As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MaxNum As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Opa As System.Windows.Forms.TextBox
    Friend WithEvents _TB_RMark_Sub As System.Windows.Forms.TextBox
    Friend WithEvents _TB_SelDt As System.Windows.Forms.TextBox
    Friend WithEvents _TB_SelImg_Sub As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Text2_Sub As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Text_Sub As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Title As System.Windows.Forms.TextBox
    Friend WithEvents _TB_YM As System.Windows.Forms.TextBox
    Friend WithEvents _TC As System.Windows.Forms.TabControl
    Friend WithEvents _TP_Cell As System.Windows.Forms.TabPage
    Friend WithEvents _TP_Main As System.Windows.Forms.TabPage
    Friend WithEvents _CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _MI_Test As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _ChkB_SunStr As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_JHdr As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_EnbADBCol As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_EnbTDBCol As System.Windows.Forms.CheckBox
    Friend WithEvents _B_ActDBCol As System.Windows.Forms.Button
    Friend WithEvents _B_TdBCol As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component can supply hover text for any number of the controls above.
    ''' </summary>
    Friend WithEvents _TT As System.Windows.Forms.ToolTip

#End Region

End Class
