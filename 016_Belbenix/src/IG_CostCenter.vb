' Inserts, updates, deletes and lists rows of the CostCenter table. Title, the two dates and
' ChangedBy are kept as quoted SQL literals with embedded quotes doubled, with "''" meaning unset.
' Each write builds SQL text from the fields and passes it to a new IG_Data created with an empty
' string, then disposes it. GetCostCentersDataTable returns ID and Title pairs ordered by title,
' optionally preceded by a None row. The constructor sets the current thread's culture to en-US.
Imports System.Globalization
Imports System.Threading

Public Class IG_CostCenter
    Private mint_CostCenterID As Integer = 0
    Private mstr_Title As String = "''"
    Private mint_AssignedTo As Integer = 0
    ''' <summary>
    ''' Dates are kept as caller-supplied text inside quotes; nothing in this class fills them in,
    ''' so an unset date is written as ''.
    ''' </summary>
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

    Property CostCenterID() As Integer
        Get
            Return mint_CostCenterID
        End Get
        Set(ByVal Value As Integer)
            mint_CostCenterID = Value
        End Set
    End Property

    Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            ' Setting Title to O'Neil stores 'O''Neil', and the getter returns that quoted form,
            ' not the raw text.
            mstr_Title = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            mint_AssignedTo = Value
        End Set
    End Property

    Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InsertCostCenter()
        Try
            Dim DataObject As New IG_Data("")
            ' CostCenterID is not part of the insert, and the new ID is not read back, so the
            ' CostCenterID property keeps its previous value.
            DataObject.ExecuteInsertCommand("Insert Into CostCenter(Title, AssignedTo, DateCreated, DateChanged, ChangedBy)" & _
                                            "VALUES(" & mstr_Title & ", " & mint_AssignedTo.ToString & ", " & _
                                            mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")", Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateCostCenter()
        Try
            Dim DataObject As New IG_Data("")
            ' DateCreated is left out of the update, so the stored creation date is kept. The row
            ' is chosen by CostCenterID, and an ID of 0 matches only a row whose ID is 0.
            DataObject.ExecuteUpdateCommand("Update CostCenter Set Title = " & mstr_Title & " , " & _
                                            "AssignedTo = " & mint_AssignedTo.ToString & " , " & _
                                            "DateChanged = " & mstr_DateChanged & " , " & _
                                            "ChangedBy = " & mstr_ChangedBy & " Where CostCenterID = " & mint_CostCenterID.ToString, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteCostCenter()
        Try
            Dim DataObject As New IG_Data("")
            ' Only CostCenterID is used; the other properties have no effect on the delete.
            DataObject.ExecuteDeleteCommand("Delete From CostCenter Where CostCenterID = " & mint_CostCenterID.ToString, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Function GetCostCentersDataTable(Optional ByVal IncludeBlankDataRow As Boolean = False) As DataTable
        Dim dtCostCenters As New DataTable("CostCenter")
        Try

            Dim dcCostCenterID As New DataColumn("CostCenterID", GetType(Integer))
            Dim dcTitle As New DataColumn("Title", GetType(String))

            dtCostCenters.Columns.Add(dcCostCenterID)
            dtCostCenters.Columns.Add(dcTitle)

            ' The placeholder row is added before Fill runs, so it comes first, ahead of the
            ' title-sorted rows.
            If IncludeBlankDataRow Then
                Dim drRow As DataRow
                drRow = dtCostCenters.NewRow

                ' The placeholder uses ID 0 and the title None, an ID that the rows read from the
                ' table can use as their no-selection value.
                drRow("CostCenterID") = 0
                drRow("Title") = "None"

                dtCostCenters.Rows.Add(drRow)
            End If

            Dim DataObject As New IG_Data("")
            Dim da As SqlClient.SqlDataAdapter = DataObject.GetDataAdapter("Select CostCenterID, Title From CostCenter order By Title ASC", Nothing, Nothing, CommandType.Text, Nothing)
            ' Fill appends the query rows after any placeholder and matches them to the two
            ' predefined columns by name.
            da.Fill(dtCostCenters)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dtCostCenters
    End Function

End Class
