' Orders objects by one public property whose name is given at construction, reading its value by
' reflection from each object's runtime type. Values of known primitive types are compared through
' a generic IComparable helper, and other values through a CompareTo(Object) method found by
' reflection. Every result is multiplied by the SortDirection value, 1 or -1, so one code path
' serves both orders; ascending is the default.
Imports System.Reflection

Public Class WC_Comparer(Of T)
    Implements IComparer(Of T)
    Private mstr_PropertyName As String = ""
    ''' <summary>
    ''' Holds 1 or -1; multiplying by it keeps or flips the sign of each comparison result.
    ''' </summary>
    Private mobj_SortDirection As WC_ComparerDirection.SortDirection

    Public Sub New(ByVal propertyName As String)
        mstr_PropertyName = propertyName
        mobj_SortDirection = WC_ComparerDirection.SortDirection.Ascending
    End Sub

    Public Sub New(ByVal propertyName As String, ByVal Direction As WC_ComparerDirection.SortDirection)
        mstr_PropertyName = propertyName
        mobj_SortDirection = Direction
    End Sub

    Public Function Compare(ByVal x As T, ByVal y As T) As Integer Implements IComparer(Of T).Compare
        Dim retVal As Integer
        ' The lookup uses each argument's own runtime type and is case-sensitive, so x and y may
        ' be different types as long as both expose a public property with exactly this name.
        Dim xInfo As PropertyInfo = x.GetType().GetProperty(mstr_PropertyName)
        Dim yInfo As PropertyInfo = y.GetType().GetProperty(mstr_PropertyName)

        Dim xValue = xInfo.GetValue(x, Nothing)
        Dim yValue = yInfo.GetValue(y, Nothing)

        ' The branch is chosen from xValue's type alone, and yValue is converted to that same
        ' type.
        If TypeOf xValue Is Integer Then
            ' For 3 and 5, CompareTo is negative; with Descending it is multiplied by -1 and
            ' becomes positive, so 5 sorts before 3.
            retVal = Compare(Of Integer)(CType(xValue, Integer), CType(yValue, Integer)) * mobj_SortDirection
        ElseIf TypeOf xValue Is Decimal Then
            retVal = Compare(Of Decimal)(CType(xValue, Decimal), CType(yValue, Decimal)) * mobj_SortDirection
        ElseIf TypeOf xValue Is Date Then
            retVal = Compare(Of Date)(CType(xValue, Date), CType(yValue, Date)) * mobj_SortDirection
        ElseIf TypeOf xValue Is Double Then
            retVal = Compare(Of Double)(CType(xValue, Double), CType(yValue, Double)) * mobj_SortDirection
        ElseIf TypeOf xValue Is String Then
            retVal = Compare(Of String)(CType(xValue, String), CType(yValue, String)) * mobj_SortDirection
        ElseIf TypeOf xValue Is Decimal Then
            retVal = Compare(Of Decimal)(CType(xValue, Decimal), CType(yValue, Decimal)) * mobj_SortDirection
        Else
            ' A Nothing xValue, including a Nothing string, fails every TypeOf test and reaches
            ' this branch, where it yields 0 and so ranks equal to anything.
            Dim info As MethodInfo = Nothing
            If xValue IsNot Nothing Then info = xValue.GetType().GetMethod("CompareTo", New Type() {GetType(Object)})
            If info IsNot Nothing Then
                retVal = CInt(info.Invoke(xValue, New Object() {yValue})) * mobj_SortDirection
            Else
                retVal = 0
            End If
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' The IComparable constraint lets each typed branch call CompareTo directly without
    ''' reflection.
    ''' </summary>
    Private Function Compare(Of K As IComparable)(x As K, y As K) As Integer
        Return x.CompareTo(y)
    End Function
End Class
