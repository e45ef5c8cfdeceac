Imports Newtonsoft.Json

''' <summary>
''' The column bindings of a spreadsheet import: which header (and sheet) holds each
''' ExcelColumnEnum column. The table hint of a binding names the sheet its column belongs to.
''' </summary>
Public Class WC_ExcelDataMapManager

    Private ReadOnly mlst_Maps As New List(Of WC_ExcelDataMap)

    Public Sub New()
    End Sub

    Public ReadOnly Property Maps As List(Of WC_ExcelDataMap)
        Get
            Return mlst_Maps
        End Get
    End Property

    ''' <summary>
    ''' Adds the binding; one already held for the same column is replaced.
    ''' </summary>
    Public Sub Add(ByVal Map As WC_ExcelDataMap)
        mlst_Maps.RemoveAll(Function(m) m.ExcelColumn = Map.ExcelColumn)
        mlst_Maps.Add(Map)
    End Sub

    Public Sub Clear()
        mlst_Maps.Clear()
    End Sub

    ''' <summary>
    ''' The header that holds the column; the column's own name when no binding names one.
    ''' </summary>
    Public Function GetColumnName(ByVal Column As WC_ExcelDataMap.ExcelColumnEnum) As String
        Dim objMap As WC_ExcelDataMap = mlst_Maps.FirstOrDefault(Function(m) m.ExcelColumn = Column)
        If objMap Is Nothing OrElse String.IsNullOrEmpty(objMap.ColumnName) Then Return Column.ToString
        Return objMap.ColumnName
    End Function

    ''' <summary>
    ''' Every binding's header, in the order the bindings were added.
    ''' </summary>
    Public Function GetColumnNames() As List(Of String)
        Return mlst_Maps.Select(Function(m) GetColumnName(m.ExcelColumn)).ToList
    End Function

    ''' <summary>
    ''' The distinct table hints (sheets), in the order they first occur.
    ''' </summary>
    Public Function GetTableHints() As List(Of String)
        Return mlst_Maps.Select(Function(m) m.BelbenixTableHint).Distinct.ToList
    End Function

    Public Function GetColumnsByTableHint(ByVal TableHint As String) As List(Of String)
        Return mlst_Maps.Where(Function(m) m.BelbenixTableHint = TableHint).Select(Function(m) GetColumnName(m.ExcelColumn)).ToList
    End Function

    ''' <summary>
    ''' The bindings as JSON (column, sheet and header of each), the form in which import settings
    ''' are kept.
    ''' </summary>
    Public Function GetSettingsCustomColumnAsJSON() As String
        Return JsonConvert.SerializeObject(mlst_Maps.Select(Function(m) New With {.ExcelColumn = m.ExcelColumn.ToString, .SheetName = m.SheetName, .ColumnName = m.ColumnName}).ToList)
    End Function

End Class
