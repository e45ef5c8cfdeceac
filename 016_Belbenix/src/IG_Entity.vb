' Holds one Entity row's fields and writes, deletes and lists Entity rows through IG_Data,
' building the SQL text by string concatenation. The string properties store their values already
' wrapped as SQL literals, so InsertEntity and UpdateEntity paste them straight into the
' statements, while the integer fields are added with ToString. InsertEntity keeps the value
' returned by ExecuteInsertCommand as EntityID, and UpdateEntity and DeleteEntity then use it in
' their Where clauses. The two list functions build a two-column table that starts with a blank
' row, and the two DataBind methods attach those tables to a ComboBox.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Public Class IG_Entity


#Region "Properties"
    Private mint_EntityID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_EntityTypeID As Integer = 0
    ''' <summary>
    ''' "''" is an empty SQL string literal, so any string field that is never set is written to the
    ''' database as an empty string.
    ''' </summary>
    Private mstr_AffCode As String = "''"
    Private mstr_NationalID As String = "''"
    Private mstr_LogoURL As String = "''"
    Private mstr_Descr As String = "''"

    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal Value As Integer)
            mint_EntityID = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    Public Property EntityTypeID() As Integer
        Get
            Return mint_EntityTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_EntityTypeID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter quotes the value and doubles any apostrophes, so assigning O'Neil stores
    ''' 'O''Neil'. The getter returns this quoted form, not the value that was assigned.
    ''' </summary>
    Public Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(ByVal Value As String)
            mstr_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property NationalID() As String
        Get
            Return mstr_NationalID
        End Get
        Set(ByVal Value As String)
            mstr_NationalID = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property LogoURL() As String
        Get
            Return mstr_LogoURL
        End Get
        Set(ByVal Value As String)
            mstr_LogoURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region
#Region "methods"
    ''' <summary>
    ''' Switches the calling thread's culture to en-US, and it stays that way after construction.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        'Only set the Thread current culture to en-US for functions that rely on date parsing based on the
        'current culture setting.
        'DO NOT leave the thread current culture to en-US unless there is a reason to do so.
        'changing this to en-US when it was set as en-EN causes unexpected results
    End Sub
    ''' <summary>
    ''' Inserts all six non-key fields. Whatever ExecuteInsertCommand returns overwrites
    ''' mint_EntityID, so the returned value becomes the key used by UpdateEntity and DeleteEntity.
    ''' </summary>
    Public Sub InsertEntity()
        Try
            Dim dat_Data As New IG_Data("")
            mint_EntityID = dat_Data.ExecuteInsertCommand("Insert Into Entity( " & _
                "ProfileID, EntityTypeID, AffCode, NationalID, LogoURL, Descr)" & _
                "VALUES(" & _
                mint_ProfileID.ToString & ", " & _
                mint_EntityTypeID.ToString & ", " & _
                mstr_AffCode & ", " & _
                mstr_NationalID & ", " & _
                mstr_LogoURL & ", " & _
                mstr_Descr & ")")
            dat_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Writes all six fields. Properties left unset overwrite the stored row with 0 or an empty
    ''' string. On an instance never inserted or loaded, the Where clause is EntityID = 0.
    ''' </summary>
    Public Sub UpdateEntity()
        Try
            Dim dat_Data As New IG_Data("")
            dat_Data.ExecuteUpdateCommand("Update Entity Set " & _
                "ProfileID = " & mint_ProfileID.ToString & " , " & _
                "EntityTypeID = " & mint_EntityTypeID.ToString & " , " & _
                "AffCode = " & mstr_AffCode & " , " & _
                "NationalID = " & mstr_NationalID & " , " & _
                "LogoURL = " & mstr_LogoURL & " , " & _
                "Descr = " & mstr_Descr & " " & _
                "Where EntityID = " & mint_EntityID.ToString)
            dat_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by EntityID alone. With the default EntityID, the statement becomes Where EntityID =
    ''' 0.
    ''' </summary>
    Public Sub DeleteEntity()
        Try
            Dim dat_Data As New IG_Data("")
            dat_Data.ExecuteDeleteCommand("Delete From Entity Where EntityID = " & mint_EntityID.ToString)
            dat_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns every entity, named by its profile's ReportName and sorted by that name, with a
    ''' blank entry first.
    ''' </summary>
    Public Function GetEntitys() As DataTable
        Dim dtbl_Entitys As New DataTable("Entity")
        Try
            Dim dat_Data As New IG_Data("")
            Dim dclm_EntityName As New DataColumn("EntityName", GetType(String))
            Dim dclm_EntityID As New DataColumn("EntityID", GetType(Integer))
            dtbl_Entitys.Columns.Add(dclm_EntityName)
            dtbl_Entitys.Columns.Add(dclm_EntityID)
            ' This first row has EntityName "" and EntityID 0, so a bound list starts with an
            ' empty choice whose value is 0.
            Dim drow_newRow As DataRow = dtbl_Entitys.NewRow
            drow_newRow("EntityName") = ""
            drow_newRow("EntityID") = 0
            dtbl_Entitys.Rows.Add(drow_newRow)
            ' The display name comes from the Profile row joined on Entity.ProfileID, so an entity
            ' without a matching profile is left out.
            dat_Data.OpenDataReader("Select ReportName, EntityID From Entity Inner Join Profile On Entity.ProfileID = Profile.ProfileID Order By ReportName ASC")
            While (dat_Data.DataReader.Read)
                drow_newRow = dtbl_Entitys.NewRow
                drow_newRow("EntityName") = dat_Data.DataReader.GetString(0)
                drow_newRow("EntityID") = dat_Data.DataReader.GetInt32(1)
                dtbl_Entitys.Rows.Add(drow_newRow)
            End While
            ' The reader is closed before Dispose. Both calls sit after the loop, so they run only
            ' when no exception occurs.
            dat_Data.CloseDataReader()
            dat_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl_Entitys
    End Function
    ''' <summary>
    ''' Filters on EntityRelation.ProfileID rather than Entity.ProfileID. Distinct collapses repeats
    ''' when one entity has several relation rows for the same profile. The result has the same
    ''' layout as GetEntitys, including the blank first row.
    ''' </summary>
    Public Function GetEntitysForProfile(ByVal ProfileID As Integer) As DataTable
        Dim dtbl_Entitys As New DataTable("Entity")
        Try
            Dim dat_Data As New IG_Data("")
            Dim dclm_EntityName As New DataColumn("EntityName", GetType(String))
            Dim dclm_EntityID As New DataColumn("EntityID", GetType(Integer))
            dtbl_Entitys.Columns.Add(dclm_EntityName)
            dtbl_Entitys.Columns.Add(dclm_EntityID)
            Dim drow_newRow As DataRow = dtbl_Entitys.NewRow
            drow_newRow("EntityName") = ""
            drow_newRow("EntityID") = 0
            dtbl_Entitys.Rows.Add(drow_newRow)
            dat_Data.OpenDataReader("Select Distinct Profile.ReportName, Entity.EntityID  From Entity Inner Join Profile On Entity.ProfileID = Profile.ProfileID Inner Join EntityRelation on Entity.EntityID = EntityRelation.EntityID Where EntityRelation.ProfileID = " & ProfileID.ToString & " Order By ReportName ASC")
            While (dat_Data.DataReader.Read)
                drow_newRow = dtbl_Entitys.NewRow
                drow_newRow("EntityName") = dat_Data.DataReader.GetString(0)
                drow_newRow("EntityID") = dat_Data.DataReader.GetInt32(1)
                dtbl_Entitys.Rows.Add(drow_newRow)
            End While
            dat_Data.CloseDataReader()
            dat_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl_Entitys
    End Function
    ''' <summary>
    ''' Binds the combo box to a fresh GetEntitys table, so it shows ReportName text and yields
    ''' EntityID as its value, with 0 for the blank entry.
    ''' </summary>
    Public Sub DataBindDropDownListToEntityTable(ByVal DropDownList As ComboBox)
        Try
            Dim dtbl_Entitys As DataTable = Me.GetEntitys
            DropDownList.DataSource = dtbl_Entitys
            DropDownList.DisplayMember = "EntityName"
            DropDownList.ValueMember = "EntityID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Works like DataBindDropDownListToEntityTable but lists only the entities related to
    ''' ProfileID.
    ''' </summary>
    Public Sub DataBindDropDownListToProfileEntityTable(ByVal DropDownList As ComboBox, ByVal ProfileID As Integer)
        Try
            Dim dtbl_Entitys As DataTable = Me.GetEntitysForProfile(ProfileID)
            DropDownList.DataSource = dtbl_Entitys
            DropDownList.DisplayMember = "EntityName"
            DropDownList.ValueMember = "EntityID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class
