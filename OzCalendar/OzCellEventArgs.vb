''' <summary>
''' Arguments of the calendar's cell events: the cell's date, a dropped file, the selected dates.
''' </summary>
Public Class OzCellEventArgs
    Inherits EventArgs

    Private _CellDate As Date
    Private _CellFile As String
    Private _CellDates() As Date

    Public Sub New(ByVal cellDate As Date, ByVal cellFile As String, ByVal cellDates() As Date)
        _CellDate = cellDate
        _CellFile = cellFile
        _CellDates = cellDates
    End Sub

    Public ReadOnly Property CellDate() As Date
        Get
            Return _CellDate
        End Get
    End Property

    ' The dropped file, Nothing where none
    Public ReadOnly Property CellFile() As String
        Get
            Return _CellFile
        End Get
    End Property

    ' The multi-selected dates in date order, Nothing outside CellMultiClick
    Public ReadOnly Property CellDates() As Date()
        Get
            Return _CellDates
        End Get
    End Property
End Class
