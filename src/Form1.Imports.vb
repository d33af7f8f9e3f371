Imports VB = Microsoft.VisualBasic
Imports OzCalendar

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows のフォーム デザイン"

#End Region

End Class
