Imports System.ComponentModel
Imports System.Data.SqlClient

''' <summary>
''' Issues batch numbers of the form year-sequence. For example, if year Y has highest BatchNum 6,
''' the result is "Y-7" and row (7, Y) is stored.
''' </summary>
Public Class IG_Batch
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding to the container lets the container dispose this component along with the rest.
    ''' </summary>
    Sub New(ByVal Container As IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Sub New()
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
    Private components As IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim appStartup As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    Public Function GetBatchNumber(ByVal iCurrentYear As Integer) As String
        Dim iBatchNumber As String
        Dim strSql As String

        Try

            'Close the connetion to the DB if it is 
            'already open, if it isn't, then open it
            'Always open and close the connection, don't
            'try to keep one open to save time!
            If SqlConnection1.State = ConnectionState.Open Then
                ' Closing first means the Open below never fails on an already-open connection.
                SqlConnection1.Close()
            End If

            ' Starts at 0. A null MAX, meaning no batches yet for the year, leaves it at 0, and it
            ' then becomes 1.
            Dim iBatchNumShell As Integer = 0
            'Get the next batch number febasedon the current year
            strSql = "Select Max(BatchNum) + 1  From Batch Where BatchYear = " & iCurrentYear.ToString


            'Assign the SQL statement and Connection to the SqlCommand Object
            ' and open the DB Connection
            SqlCommand1.CommandText = strSql
            SqlConnection1.Open()

            'Execute the SQL statement
            Dim objDateReader As SqlDataReader = SqlCommand1.ExecuteReader()

            'Read the records
            While objDateReader.Read()
                'Because this batch number is based on the CurrentYear variable 
                ' and it returns the next highest batch number for a particular 
                'year, you try to get the next highest NUMBER but if there are no 
                'Records for the particular year you want to return and error because
                ' the MAX function doesn't return any rows!  So, if you add a zero 
                'value you still get a value returned and add a number...
                If Not objDateReader.IsDBNull(0) Then iBatchNumShell += CInt(objDateReader(0))
            End While

            'Close the Datareader
            objDateReader.Close()

            'If the batch number is 0 then we have a starting point 
            'of 1, hence...
            If iBatchNumShell = 0 Then iBatchNumShell = 1

            'Store the This Batch Number in the Table
            'and the current year reserved for future use so 
            'it cant be used for anything else
            strSql = "Insert Into Batch(BatchNum, BatchYear)Values(" & _
                     iBatchNumShell.ToString & ", " & iCurrentYear.ToString & ")"

            SqlCommand1.CommandText = strSql
            ' The insert runs before the result string is built. If the insert fails, no number is
            ' returned.
            SqlCommand1.ExecuteNonQuery()

            'Pass back the next available Batch Number
            iBatchNumber = CStr(iCurrentYear) & "-" & iBatchNumShell.ToString

        Catch ex As Exception
            ' On any error the user sees a message and iBatchNumber is never assigned, so the
            ' function returns Nothing. Callers must allow for that.
            MessageBox.Show("Batch Number Creation Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on success and on failure, so the connection is never left open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

        Return iBatchNumber
    End Function

End Class
