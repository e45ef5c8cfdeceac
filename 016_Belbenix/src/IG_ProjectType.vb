' Maintains rows of the ProjectType table. Callers set Code, Descr and, for edits, CodeOLD, then
' call InsertCode, UpdateCode or DeleteCode. Each of those runs a parameterized SQL batch on the
' component's own command and connection and returns a status message instead of throwing. Each
' property setter keeps two forms of its value: a quoted, escaped SQL literal that the getter
' returns and the guards test, and the raw text that is bound as a parameter. GetProjectTypes
' reads the code list through IG_Data and, unlike the other methods, lets errors propagate.
Imports System.Globalization
Imports System.Threading

Public Class IG_ProjectType
    Inherits System.ComponentModel.Component

    'COMPONENT
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor, so InitializeComponent has
        ' finished before the component is added to the container.
        MyClass.New()

        'Required For Windows.Forms Class Composition Designer Support
        Container.Add(Me)

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose, not when called from a
        ' finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
    ''' <summary>
    ''' The command is bound to this connection, whose connection string is read from the
    ''' application instance when the component is built; the en-US culture set there also fixes how
    ''' DateTime.Now.ToString formats the dates InsertCode sends.
    ''' </summary>
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'Ensure application runs in english US culture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

        Dim AppSettings As New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub
    Dim m_Code As String = "''"
    Dim m_CodeValue As String = ""
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' For example, setting O'Neil stores 'O''Neil' here and O'Neil in m_CodeValue; setting
            ' an empty string stores '', so the guards reject it.
            m_Code = "'" & Replace(Value, "'", "''") & "'"
            m_CodeValue = If(Value, "")
        End Set
    End Property
    Dim m_Descr As String = "''"
    Dim m_DescrValue As String = ""
    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
            m_DescrValue = If(Value, "")
        End Set
    End Property
    ''' <summary>
    ''' CodeOLD identifies the stored row to replace or rename; InsertCode and UpdateCode match on
    ''' it, so it must hold the existing key before an edit.
    ''' </summary>
    Dim m_CodeOLD As String = "''"
    Dim m_CodeOLDValue As String = ""
    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
            m_CodeOLDValue = If(Value, "")
        End Set
    End Property
    Public Function InsertCode() As String
        'Inserts a new project type
        Try
            If m_Code = "''" Then
                InsertCode = "Please have a valid code to insert"
                Exit Function
            End If
            ' The batch deletes any row keyed by the old code and then inserts the new one, so
            ' with CodeOLD equal to Code it replaces an existing row, and with CodeOLD left empty
            ' it deletes only rows whose key is empty.
            Dim sDelete As String = " Delete From ProjectType Where ProjectType = @CodeOLD"
            Dim sUpdate As String = " Insert Into ProjectType(ProjectType, Descr, DateCreated, DateChanged)Values(@Code, @Descr, @DateCreated , @DateChanged )"

            SqlCommand1.CommandText = sDelete & sUpdate
            ' The same command object is reused by every method, so earlier parameters are removed
            ' before this call's names are added.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@CodeOLD", m_CodeOLDValue)
            SqlCommand1.Parameters.AddWithValue("@Code", m_CodeValue)
            SqlCommand1.Parameters.AddWithValue("@Descr", m_DescrValue)
            ' Dates are sent as text formatted by the thread's en-US culture, so the server must
            ' convert them from that format.
            SqlCommand1.Parameters.AddWithValue("@DateCreated", DateTime.Now.ToString)
            SqlCommand1.Parameters.AddWithValue("@DateChanged", DateTime.Now.ToString)
            ' An open connection left from an earlier call is closed before Open, and the Finally
            ' block closes it again whether the batch succeeds or throws.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            InsertCode = "Project Type Saved"
        Catch ex As Exception
            InsertCode = ex.Message()
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    Public Function UpdateCode() As String
        'Updates an existing project type
        Try
            If m_Code = "''" Then
                UpdateCode = "Please have a valid code to insert"
                Exit Function
            End If
            ' This can rename a type: the row matching CodeOLD gets the new code and description,
            ' while DateCreated and DateChanged are left as they were.
            Dim sUpdate As String = " Update ProjectType Set ProjectType = @Code , Descr = @Descr WHERE ProjectType = @CodeOLD"

            SqlCommand1.CommandText = sUpdate
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Code", m_CodeValue)
            SqlCommand1.Parameters.AddWithValue("@Descr", m_DescrValue)
            SqlCommand1.Parameters.AddWithValue("@CodeOLD", m_CodeOLDValue)
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            UpdateCode = "Project Type Saved"
        Catch ex As Exception
            UpdateCode = ex.Message()
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns a one-column table of codes in alphabetical order. With IncludeBlankRow the empty
    ''' row is added before Fill, and because the table has no key Fill appends the query rows after
    ''' it, so the blank stays first.
    ''' </summary>
    Function GetProjectTypes(ByVal IncludeBlankRow As Boolean) As DataTable
        Dim dt As New DataTable
        Try
            Dim col As New DataColumn("ProjectType", GetType(System.String))
            dt.Columns.Add(col)

            If IncludeBlankRow = True Then
                Dim blankRow As DataRow = dt.NewRow()
                blankRow("ProjectType") = ""
                dt.Rows.Add(blankRow)
            End If

            Dim gda As IG_Data = New IG_Data("")
            gda.GetDataAdapter("Select ProjectType From ProjectType order By ProjectType", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

            gda.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

    Public Function DeleteCode() As String
        'Deletes a project type
        Try
            If m_Code = "''" Then
                DeleteCode = "Please have a valid code to delete"
                Exit Function
            End If
            ' Unlike the other writes, the delete matches on Code, not CodeOLD.
            Dim sDelete As String = " Delete From ProjectType Where ProjectType = @Code"
            SqlCommand1.CommandText = sDelete
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Code", m_CodeValue)
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            DeleteCode = "Project Type Deleted"
        Catch ex As Exception
            DeleteCode = ex.Message()
        Finally
            SqlConnection1.Close()
        End Try
    End Function
End Class
