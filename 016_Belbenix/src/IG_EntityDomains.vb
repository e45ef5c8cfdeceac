' Holds one EntityDomains row in private fields and writes it to the database through IG_Data,
' building each SQL statement by joining the field values into the command text. The string
' setters store values already wrapped as SQL literals, so the insert and update text can use the
' fields as they are. The update and delete statements pick their row by EntityDomainID, so that
' ID must be set before they are called. GetDomainTypes builds a fixed lookup table in memory, and
' GetValidDomain normalises a domain string without touching the database.
Imports System.Data.SqlClient
Public Class IG_EntityDomains
#Region "Class Property Declarations"
	Private mint_EntityDomainID As Integer
	Private mint_EntityID As Integer
	Private mstr_Domain As String
	Private mstr_PathFromRootToEntityPagesFolder As String
	Private mint_DomainTypeID As Integer
	Private mstr_RedirectToDomain As String
	Private mint_AdvancedCMS As Integer
	Private mstr_SettingBatch As String


	Public Property EntityDomainID() As Integer
		Get
			Return mint_EntityDomainID
		End Get
		Set(ByVal Value As Integer)
			mint_EntityDomainID = Value
		End Set
	End Property


	Public Property EntityID() As Integer
		Get
			Return mint_EntityID
		End Get
		Set(ByVal Value As Integer)
			mint_EntityID = Value
		End Set
	End Property


	Public Property Domain() As String
		Get
			Return mstr_Domain
		End Get
		Set(ByVal Value As String)
			' The setter stores a quoted SQL literal with each embedded single quote doubled, so
			' the getter never returns the raw input. For example, O'Brien.com is stored and
			' returned as 'O''Brien.com'. The other string setters in this class work the same
			' way.
			mstr_Domain = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property


	Public Property PathFromRootToEntityPagesFolder() As String
		Get
			Return mstr_PathFromRootToEntityPagesFolder
		End Get
		Set(ByVal Value As String)
			mstr_PathFromRootToEntityPagesFolder = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property


	Public Property DomainTypeID() As Integer
		Get
			Return mint_DomainTypeID
		End Get
		Set(ByVal Value As Integer)
			mint_DomainTypeID = Value
		End Set
	End Property


	Public Property RedirectToDomain() As String
		Get
			Return mstr_RedirectToDomain
		End Get
		Set(ByVal Value As String)
			mstr_RedirectToDomain = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Property AdvancedCMS() As Integer
		Get
			Return mint_AdvancedCMS
		End Get
		Set(value As Integer)
			mint_AdvancedCMS = value
		End Set
	End Property

	''' <summary>
	''' This is used to run when saving a domain (Create\Update) in order to create the central setting record.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property SettingBatch() As String
		Get
			Return mstr_SettingBatch
		End Get
		Set(ByVal Value As String)
			mstr_SettingBatch = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
#End Region 'Class Property Declarations
#Region "Class Procedure Declarations"

	Public Sub New()

		mint_EntityDomainID = 0
		mint_EntityID = 0
		' The text "''" is the SQL literal for an empty string, which matches the setters'
		' quoting, so a field that is never set still gives valid insert or update text.
		mstr_Domain = "''"
		mstr_PathFromRootToEntityPagesFolder = "''"
		mint_DomainTypeID = 0
		mstr_RedirectToDomain = "''"
		mint_AdvancedCMS = 0
		mstr_SettingBatch = "''"
		' The culture is changed on the current thread, so every later culture-sensitive
		' formatting on that thread is affected, not just this object.
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
	End Sub


	''' <summary>
	''' Inserts Entity Domain record
	''' </summary>
	''' <remarks></remarks>
	Public Sub InsertEntityDomains()

		Try
			Dim iGD As New IG_Data("")

			' EntityDomainID is not inserted, and the result of ExecuteInsertCommand is discarded,
			' so this object's EntityDomainID keeps whatever value it had before the insert.
			iGD.ExecuteInsertCommand("Insert Into EntityDomains(EntityID, Domain, PathFromRootToEntityPagesFolder, DomainTypeID, RedirectToDomain, AdvancedCMS, SettingBatch)VALUES(" & mint_EntityID.ToString & ", " & _
			mstr_Domain & ", " & _
			mstr_PathFromRootToEntityPagesFolder & ", " & _
			mint_DomainTypeID.ToString & ", " & _
			mstr_RedirectToDomain & ", " & mint_AdvancedCMS & ", " & mstr_SettingBatch & ")")
			iGD.Dispose()

		Catch ex As System.Exception

			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Updates entity domain record 
	''' </summary>
	''' <remarks></remarks>
	Public Sub UpdateEntityDomains()

		Try
			Dim iGD As New IG_Data("")
			' The update overwrites every column of the matching row with this object's current
			' values. On a new object, EntityDomainID is 0, so the WHERE clause targets ID 0.
			iGD.ExecuteUpdateCommand("Update EntityDomains Set EntityID = " & mint_EntityID.ToString & " , " & _
			"Domain = " & mstr_Domain & " , " & _
			"PathFromRootToEntityPagesFolder = " & mstr_PathFromRootToEntityPagesFolder & ", " & _
			"DomainTypeID = " & mint_DomainTypeID.ToString & ", " & _
			"RedirectToDomain = " & mstr_RedirectToDomain & ", " & _
			"AdvancedCMS = " & mint_AdvancedCMS.ToString & ", " & _
			"SettingBatch = " & mstr_SettingBatch & " " & _
			"Where EntityDomainID = " & mint_EntityDomainID.ToString())

			iGD.Dispose()

		Catch ex As System.Exception

			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Delete EntityDomain record
	''' </summary>
	''' <remarks></remarks>
	Public Sub DeleteEntityDomains()

		' The row is removed by EntityDomainID alone, and the delete statement is sent through
		' ExecuteUpdateCommand.
		Try
			Dim iGD As New IG_Data("")

			'Delete EntityDomain record
			iGD.ExecuteUpdateCommand("Delete From EntityDomains Where EntityDomainID = " & mint_EntityDomainID.ToString)
			iGD.Dispose()


		Catch ex As System.Exception
			Throw ex
		End Try

	End Sub
	''' <summary>
	''' Creates a virtual 'custom DataTable' on the fly containing all the different Domain Types depending on what is desired.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetDomainTypes() As DataTable
		' The table is rebuilt on each call and never read from the database. Rows are filled by
		' column index, so the columns must stay in this order: index 0 is DomainType and index 1
		' is DomainTypeID. The rows are None = 0, Virtual Root = 1 and Domain Redirect = 2, added
		' in that order.
		Dim dt As New DataTable("DomainTypes")
		Try
			Dim dcDomainType As New DataColumn("DomainType", GetType(System.String))
			Dim dcDomainTypeID As New DataColumn("DomainTypeID", GetType(System.Int32))
			dt.Columns.Add(dcDomainType)
			dt.Columns.Add(dcDomainTypeID)
			Dim drNone As DataRow = dt.NewRow()
			drNone(0) = "None"
			drNone(1) = 0
			Dim drVirtualRoot As DataRow = dt.NewRow()
			drVirtualRoot(0) = "Virtual Root"
			drVirtualRoot(1) = 1
			Dim drDomainRedirect As DataRow = dt.NewRow()
			drDomainRedirect(0) = "Domain Redirect"
			drDomainRedirect(1) = 2
			dt.Rows.Add(drNone)
			dt.Rows.Add(drVirtualRoot)
			dt.Rows.Add(drDomainRedirect)

		Catch ex As Exception
			Throw ex
		End Try
		Return dt
	End Function
	Public Shared Function GetValidDomain(ByVal Domain As String) As String
		Dim strDomain As String = Domain.Trim.ToLower()
		Try
			strDomain = strDomain.Replace("http://", "").Replace("https://", "")
		Catch ex As Exception
			Throw ex
		End Try
		Return strDomain 'remove http://
	End Function


#End Region 'Class Procedure Declarations

End Class
