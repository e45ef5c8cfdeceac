Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Collections

Imports Xceed.Grid

Imports Belbenix.BL
Imports Belbenix.Data

Imports System.Globalization
Imports System.Threading

''' <summary>
''' Binds a lookup table (code, description and ID columns, named by the caller) to a grid and
''' copies the selected row into three text boxes. Set the grid, form, table name, field names and
''' text boxes before calling ApplySetup.
''' </summary>
Public Class IG_CodeTableHelper


    ''' <summary>
    ''' WithEvents wires dg_SelectedRowsChanged, so assigning another grid moves the handler to that
    ''' grid.
    ''' </summary>
    Private WithEvents mobj_DataGrid As GridControl
    Private mobj_Form As Form
    Private mobj_TextBox_Code As TextBox
    Private mobj_TextBox_Descr As TextBox
    Private mobj_TextBox_ID As TextBox
    ''' <summary>
    ''' One DataTable serves the life of the helper. The grid is bound to it once, and later fills
    ''' load into the same table.
    ''' </summary>
    Private mobj_DataTable As New DataTable

    Private mstr_FieldName_Code As String = ""
    Private mstr_FieldName_Descr As String = ""
    Private mstr_FieldName_ID As String = ""
    Private mstr_TableName As String = ""

    Public Property DataGrid() As GridControl
        Get   'value to be returned
            Return mobj_DataGrid
        End Get
        Set(ByVal value As GridControl)  'value that is passed in to set
            mobj_DataGrid = value

        End Set
    End Property
    Public Property Form() As Form
        Get   'value to be returned
            Return mobj_Form
        End Get
        Set(ByVal value As Form)  'value that is passed in to set
            mobj_Form = value
        End Set
    End Property
    Public Property TableName() As String
        Get   'value to be returned
            Return mstr_TableName
        End Get
        Set(ByVal value As String)  'value that is passed in to set
            mstr_TableName = value
        End Set
    End Property
    Public Property FieldName_Code() As String
        Get   'value to be returned
            Return mstr_FieldName_Code
        End Get
        Set(ByVal value As String)  'value that is passed in to set
            mstr_FieldName_Code = value
        End Set
    End Property
    Public Property FieldName_Descr() As String
        Get   'value to be returned
            Return mstr_FieldName_Descr
        End Get
        Set(ByVal value As String)  'value that is passed in to set
            mstr_FieldName_Descr = value
        End Set
    End Property
    Public Property FieldName_ID() As String
        Get   'value to be returned
            Return mstr_FieldName_ID
        End Get
        Set(ByVal value As String)  'value that is passed in to set
            mstr_FieldName_ID = value
        End Set
    End Property
    Public Property TextBox_Code() As TextBox
        Get   'value to be returned
            Return mobj_TextBox_Code
        End Get
        Set(ByVal value As TextBox)  'value that is passed in to set
            mobj_TextBox_Code = value

        End Set
    End Property
    Public Property TextBox_Descr() As TextBox
        Get   'value to be returned
            Return mobj_TextBox_Descr
        End Get
        Set(ByVal value As TextBox)  'value that is passed in to set
            mobj_TextBox_Descr = value

        End Set
    End Property
    Public Property TextBox_ID() As TextBox
        Get   'value to be returned
            Return mobj_TextBox_ID
        End Get
        Set(ByVal value As TextBox)  'value that is passed in to set
            mobj_TextBox_ID = value

        End Set
    End Property
    ''' <summary>
    ''' This sets the culture for the whole calling thread, not only for this helper.
    ''' </summary>
    Public Sub New()
        'Constructor
        'Add setting the culture to en-US for IG controls to use proper decimal in numbers
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' The grid is bound to the still-empty table before FillCodeDataTable creates its columns and
    ''' rows. The widths set there are by position, so the binding must come first.
    ''' </summary>
    Public Sub ApplySetup()
        Try
            mobj_DataGrid.SelectionMode = SelectionMode.One
            mobj_DataGrid.DataSource = mobj_DataTable
            mobj_DataGrid.DataMember = mobj_DataTable.TableName

            mobj_DataGrid.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            ' An existing context menu is kept; only a missing one gets an empty replacement.
            If mobj_DataGrid.ContextMenu Is Nothing Then

                mobj_DataGrid.ContextMenu = New ContextMenu
            End If

            Dim objFormSetup As New FormSetUp
            Call objFormSetup.ApplyDefaults(mobj_Form)

            Call FillCodeDataTable()

        Catch ex As Exception
            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Errors are shown here instead of thrown, because the grid event has no caller to catch them.
    ''' </summary>
    Private Sub dg_SelectedRowsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mobj_DataGrid.SelectedRowsChanged

        Try
            'Added to populate the selected Code Value into the text field independent of DataBindings
            'This can run into problems when tied to a Data Field and you try to access the control value from the main form
            'Accessing the OleDb.Datareader creates a situation where SqlDataitems that don't possess a default value do not
            '   accept a value from non-databindable controls
            GetSelectedCode()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub
    ''' <summary>
    ''' Walks every data row and copies each selected one. Under SelectionMode.One at most one
    ''' matches; with none selected, the text boxes keep their previous text.
    ''' </summary>
    Public Sub GetSelectedCode()
        'Added to resolve Code Value dilema for:
        '   Change Orders - Vendor, GL Department
        '   Folders - Recipient
        '   Change Orders - Partial Ship

        ''Will populate mobj_TextBox_ID mobj_TextBox_Code mobj_TextBox_Descr 
        '   with the reference values tied to the Key Fieldname values and the selected row in the grid

        Dim r_Row As Xceed.Grid.DataRow
        Dim row_CellRow As CellRow
        Dim rows As IEnumerable
        Dim int_ID As Integer
        Try

            rows = mobj_DataGrid.DataRows

            For Each r_Row In rows
                If r_Row.IsSelected Then
                    row_CellRow = CType(r_Row, CellRow)
                    ' Only the ID is read from the grid. The three values come from the DataTable
                    ' by primary key, which exists only after FillCodeDataTable has run.
                    int_ID = CType(row_CellRow.Cells(mstr_FieldName_ID).Value, Integer)

                    mobj_TextBox_ID.Text = mobj_DataTable.Rows.Find(int_ID).Item(mstr_FieldName_ID).ToString
                    mobj_TextBox_Code.Text = mobj_DataTable.Rows.Find(int_ID).Item(mstr_FieldName_Code).ToString
                    mobj_TextBox_Descr.Text = mobj_DataTable.Rows.Find(int_ID).Item(mstr_FieldName_Descr).ToString


                End If
            Next r_Row

        Catch ex As Exception
            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Columns and key are created only on the first call, so changing a field name later does not
    ''' reshape the table. Because of the key, repeated fills refresh rows with the same ID and add
    ''' new ones.
    ''' </summary>
    Public Sub FillCodeDataTable()
        Try

            Dim dataSource As New IG_Data("")
            Dim objDataAdapter As SqlDataAdapter
            Dim str_SQL As String

            If mobj_DataTable.Columns.Count = 0 Then
                ' Column order is code, description, ID; the widths set below rely on it.
                Dim c_Code As New DataColumn(mstr_FieldName_Code, GetType(String))
                Dim c_Descr As New DataColumn(mstr_FieldName_Descr, GetType(String))
                ' The ID is Integer so that Find(int_ID) matches it; the selected ID column must
                ' convert to Integer.
                Dim c_ID As New DataColumn(mstr_FieldName_ID, GetType(Integer))

                mobj_DataTable.Columns.Add(c_Code)
                mobj_DataTable.Columns.Add(c_Descr)
                mobj_DataTable.Columns.Add(c_ID)
                'which columns comprise the primary key?
                'You need to supply a primary key to enable the 'Find' method
                Dim PrimaryKeyColumns(0) As DataColumn

                PrimaryKeyColumns(0) = c_ID
                mobj_DataTable.PrimaryKey = PrimaryKeyColumns

            End If

            ' The table and field names go straight into the statement and must be usable as
            ' written. Rows come back sorted by code.
            str_SQL = "Select " + mstr_FieldName_Code + ", " + _
                        mstr_FieldName_Descr + ", " + _
                        mstr_FieldName_ID + " From " + _
                        mstr_TableName + " Order By " + _
                        mstr_FieldName_Code

            objDataAdapter = dataSource.GetDataAdapter(str_SQL, Nothing, Nothing, _
                                                        CommandType.Text, Nothing)
            'Here we just populate the code table values for look-up, not the main record
            'Alternative to loop through all of the rows and build the collection manually
            Dim int_records As Integer = objDataAdapter.Fill(mobj_DataTable)

            ' Index 0 is code, 1 is description, 2 is ID. The grid must have at least three
            ' columns by now.
            mobj_DataGrid.Columns(0).Width = 200
            mobj_DataGrid.Columns(1).Width = 450
            mobj_DataGrid.Columns(2).Width = 150

        Catch ex As Exception
            Throw ex

        End Try
    End Sub

#Region " Code Generated by Component Designer "

    Private WithEvents dataRowTemplate1 As New Xceed.Grid.DataRow
    Private WithEvents GroupByRow1 As New Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow1 As New Xceed.Grid.ColumnManagerRow
    Private WithEvents GroupBox1 As New System.Windows.Forms.GroupBox
    Private WithEvents Label3 As New System.Windows.Forms.Label
    Private WithEvents Label2 As New System.Windows.Forms.Label
    Private WithEvents Label1 As New System.Windows.Forms.Label
    Private WithEvents txtID As New System.Windows.Forms.TextBox
    Private WithEvents txtDescr As New System.Windows.Forms.TextBox
    Private WithEvents txtCode As New System.Windows.Forms.TextBox
    Private WithEvents Label4 As New System.Windows.Forms.Label
    Private WithEvents cmdNew As New System.Windows.Forms.Button
    Private WithEvents cmdSave As New System.Windows.Forms.Button
    Private WithEvents cmdDelete As New System.Windows.Forms.Button
    Private WithEvents cmdClose As New System.Windows.Forms.Button

#End Region

   
End Class
