' Saves and restores an Xceed grid's column layout per user, form and grid in a GridState table,
' using one SqlCommand and SqlConnection created at construction. SaveGridState first deletes
' every existing row for that user, form and grid. It then inserts one row per visible column with
' its visible index, width, sort state and a shared row height. GetGridState reads the rows back
' in visible-index order and applies them to matching columns. Each statement opens and closes the
' shared connection itself, and each Finally closes it again if an error left it open.
Imports BelreNo
Imports System.Threading
Imports System.Globalization

Public Class IG_GridState
    Inherits System.ComponentModel.Component

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#Region "Desktop Grid State Methods"
    ''' <summary>
    ''' Returns "Grid State Saved" or the exception message, never throwing. The old rows are
    ''' deleted before columns are inserted one by one, so a failure partway leaves only the columns
    ''' saved so far. Hidden columns get no row.
    ''' </summary>
    Public Function SaveGridState(ByVal Grid As Xceed.Grid.GridControl, ByVal ParentForm As Windows.Forms.Form, ByVal UserNum As Integer) As String
        Dim strResult As String
        Dim col As Xceed.Grid.Column
        Try
            ClearGridStateForFormAndGrid(ParentForm, Grid, UserNum)
            For Each col In Grid.Columns
                If col.Visible = True Then
                    Dim blnSort As Boolean
                    ' Any direction other than None counts as sorted.
                    If col.SortDirection <> Xceed.Grid.SortDirection.None Then
                        blnSort = True
                    Else
                        blnSort = False
                    End If

                    SaveGridColumnOrder(col, ParentForm, Grid, UserNum, col.Width, blnSort, col.SortDirection)
                End If
            Next
            strResult = "Grid State Saved"
        Catch ex As Exception
            strResult = ex.Message

        End Try
        Return strResult
    End Function
    ''' <summary>
    ''' Removes all saved rows for this user, form and grid, reporting errors through the returned
    ''' string like SaveGridState.
    ''' </summary>
    Public Function ClearGridState(ByVal Grid As Xceed.Grid.GridControl, ByVal ParentForm As Windows.Forms.Form, ByVal UserNum As Integer) As String
        Dim strResult As String
        Try
            ClearGridStateForFormAndGrid(ParentForm, Grid, UserNum)
            strResult = "Grid State Cleared"
        Catch ex As Exception
            strResult = ex.Message

        End Try
        Return strResult
    End Function

    ''' <summary>
    ''' Form, grid and field names are wrapped in single quotes with embedded quotes doubled, so a
    ''' form named Cust'List is written as 'Cust''List'.
    ''' </summary>
    Private Sub SaveGridColumnOrder(ByVal col As Xceed.Grid.Column, ByVal ParentForm As Windows.Forms.Form, _
    ByVal Grid As Xceed.Grid.GridControl, ByVal UserNum As Integer, ByVal Width As Integer, _
    ByVal SortColumn As Boolean, ByVal SortDirection As Xceed.Grid.SortDirection)

        Dim intRowIndex As Integer
        Try

            Dim strFormName As String = "'" & Replace(ParentForm.Name, "'", "''") & "'"
            Dim strGridName As String = "'" & Replace(Grid.Name, "'", "''") & "'"
            Dim intUserNum As Integer = UserNum
            Dim strColumnName As String = "'" & Replace(col.FieldName, "'", "''") & "'"
            Dim intVisibleIndex As Integer = col.VisibleIndex
            ' The saved height is that of the last data row taller than 18, or 18 if none is. Rows
            ' of 18, 22 and 20 give 20, and every column in one save gets the same value.
            Dim intHeight As Integer = 18
            Dim intWidth As Integer = Width
            Dim intSortColumn As Integer
            If SortColumn Then
                intSortColumn = 1
            Else
                intSortColumn = 0
            End If
            Dim intSortDirection As Integer = SortDirection  'if col.SortDirection is 0 we will consider this false sort and true sort if it is 1 or 2
            For intRowIndex = 0 To Grid.DataRows.Count - 1
                If Grid.DataRows(intRowIndex).Height > 18 Then
                    intHeight = Grid.DataRows(intRowIndex).Height
                End If
            Next

            Dim strSQL As String = ""
            strSQL &= " Insert Into GridState(UserNum, FormName, GridName, FieldName, VisibleIndex, Height, Width, SortColumn, SortDirection)"
            strSQL &= "Values(" & intUserNum.ToString & ", " & strFormName & ", " & strGridName & ", " & strColumnName
            strSQL &= ", " & intVisibleIndex.ToString & ", " & intHeight.ToString & ", " & intWidth.ToString & ", " & intSortColumn.ToString & ", " & intSortDirection.ToString & ")"

            SqlCommand1.CommandText = strSQL
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Deletes the saved row of a single column for this user, form and grid.
    ''' </summary>
    Private Sub DeleteGridColumnOrder(ByVal col As Xceed.Grid.Column, ByVal Grid As Xceed.Grid.GridControl, ByVal ParentForm As Windows.Forms.Form, ByVal UserNum As Integer)
        Try
            Dim strFormName As String = "'" & Replace(ParentForm.Name, "'", "''") & "'"
            Dim strGridName As String = "'" & Replace(Grid.Name, "'", "''") & "'"
            Dim intUserNum As Integer = UserNum
            Dim strColumnName As String = "'" & Replace(col.FieldName, "'", "''") & "'"

            Dim strSQL As String
            strSQL = "Delete From GridState Where UserNum = " & intUserNum.ToString & " AND FormName = " & strFormName & " AND GridName = " & strGridName & " AND FieldName = " & strColumnName

            SqlCommand1.CommandText = strSQL
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Used by both SaveGridState and ClearGridState; matches on user number, form name and grid
    ''' name.
    ''' </summary>
    Private Sub ClearGridStateForFormAndGrid(ByVal ParentForm As Windows.Forms.Form, ByVal Grid As Xceed.Grid.GridControl, ByVal UserNum As Integer)
        Try
            Dim strFormName As String = "'" & Replace(ParentForm.Name, "'", "''") & "'"
            Dim strGridName As String = "'" & Replace(Grid.Name, "'", "''") & "'"
            Dim intUserNum As Integer = UserNum

            Dim strSQL As String
            strSQL = "Delete From GridState Where UserNum = " & intUserNum.ToString & " AND FormName = " & strFormName & " AND GridName = " & strGridName

            SqlCommand1.CommandText = strSQL
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Rows are selected with the current user number held by
    ''' WC_ApplicationManager.ApplicationInstance. Errors appear in a message box and are not passed
    ''' to the caller.
    ''' </summary>
    Public Sub GetGridState(ByVal UserNum As Integer, ByVal ParentForm As Windows.Forms.Form, ByVal Grid As Xceed.Grid.GridControl)
        Try
            Dim strFormName As String = "'" & Replace(ParentForm.Name, "'", "''") & "'"
            Dim strGridName As String = "'" & Replace(Grid.Name, "'", "''") & "'"
            Dim intUserNum As Integer = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Dim intRowHeight As Integer = 18

            ' Ascending VisibleIndex lets each column be moved into place in turn, lowest position
            ' first.
            SqlCommand1.CommandText = "Select FieldName, VisibleIndex, Height, Width, SortColumn, SortDirection From GridState Where UserNum = " & intUserNum.ToString & " AND FormName = " & strFormName & " AND GridName = " & strGridName & " Order By VisibleIndex ASC"
            SqlConnection1.Open()
            Dim mrdFavoritesReader As SqlClient.SqlDataReader
            mrdFavoritesReader = SqlCommand1.ExecuteReader

            Do While mrdFavoritesReader.Read
                Dim strFieldName As String = mrdFavoritesReader.GetString(0)
                ' Saved names without a matching column are skipped, and columns without a saved
                ' row keep their current settings.
                If Grid.Columns(strFieldName) IsNot Nothing Then
                    intRowHeight = mrdFavoritesReader.GetInt32(2)
                    Grid.Columns(strFieldName).VisibleIndex = mrdFavoritesReader.GetInt32(1)
                    Grid.Columns(strFieldName).Width = mrdFavoritesReader.GetInt32(3)
                    ' The saved direction is applied only when the SortColumn flag is true;
                    ' otherwise the column keeps its current sort.
                    If mrdFavoritesReader.GetBoolean(4) Then
                        Grid.Columns(strFieldName).SortDirection = mrdFavoritesReader.GetInt32(5)
                    End If
                End If
            Loop

            mrdFavoritesReader.Close()
            SqlConnection1.Close()
            ' The height from the last matching row is applied, which equals every other row's
            ' from the same save. With no matching rows the template gets 18.
            Grid.DataRowTemplate.Height = intRowHeight

        Catch ex As Exception
            MessageBox.Show("Grid State Error - " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub



#End Region


End Class
