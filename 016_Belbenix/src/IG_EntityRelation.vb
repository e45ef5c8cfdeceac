Imports System.Data.SqlClient
''' <summary>
''' Data-access object for one EntityRelation row, which links a profile to an organisation. String
''' fields hold SQL literals that are already quoted.
''' </summary>
Public Class IG_EntityRelation
#Region "Class Property Declarations"
	Private mint_EntityMemberID As Integer
	Private mint_EntityID As Integer
	Private mint_ProfileID As Integer
	Private mstr_DateCreated As String
	Private mstr_DateChanged As String
	Private mstr_ChangedBy As String


	Public Property EntityMemberID() As Integer
		Get
			Return mint_EntityMemberID
		End Get
		Set(ByVal Value As Integer)
			mint_EntityMemberID = Value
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


	Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(ByVal Value As Integer)
			mint_ProfileID = Value
		End Set
	End Property


	Public Property DateCreated() As String
		Get
			Return mstr_DateCreated
		End Get
		Set(ByVal Value As String)
			' Dates are kept as quoted text, so the database converts them from the string the
			' caller passes in.
			mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property


	Public Property DateChanged() As String
		Get
			Return mstr_DateChanged
		End Get
		Set(ByVal Value As String)
			mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property


	Public Property ChangedBy() As String
		Get
			Return mstr_ChangedBy
		End Get
		Set(ByVal Value As String)
			mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

#End Region 'Class Property Declarations
#Region "Class Procedure Declarations"
	Public Sub New()
		mint_EntityMemberID = 0
		mint_EntityID = 0
		mint_ProfileID = 0
		mstr_DateCreated = "''"
		mstr_DateChanged = "''"
		mstr_ChangedBy = "''"
		' This sets en-US on the whole calling thread.
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
	End Sub


	''' <summary>
	'''This function inserts the field values of the record you choose to add into corresponding columns of the underlying table — 
	'''the ExecuteInsertCommand function is used to submit the database command
	''' </summary>
	''' <remarks></remarks>
	Public Sub InsertEntityRelation(Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing)
		Try
			Dim iGD As New IG_Data("")
			Dim strInsert As String = "Insert Into EntityRelation(EntityID, ProfileID, DateCreated, DateChanged, ChangedBy)VALUES(" & mint_EntityID.ToString & ", " & _
			mint_ProfileID.ToString & ", " & _
			mstr_DateCreated & ", " & _
			mstr_DateChanged & ", " & _
			mstr_ChangedBy & ")"

			' The transaction is tested, not the connection. A caller that passes a transaction
			' must also pass its connection, and a connection passed without a transaction is
			' ignored.
			If TransactionObject IsNot Nothing Then
				iGD.ExecuteInsertCommand(strInsert, TransactionConnection, TransactionObject)
			Else
				iGD.ExecuteInsertCommand(strInsert)
			End If


			iGD.Dispose()
		Catch ex As System.Exception
			Throw ex
		End Try

	End Sub

	''' <summary>
	'''This function builds a database command and then submits it to the database engine to run the command.  
	'''This function is used to update values in existing records.   
	''' </summary>
	''' <remarks></remarks>
	Public Sub UpdateEntityRelation(Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing)
		Try
			Dim iGD As New IG_Data("")
			' DateCreated is left as it was. Only DateChanged and ChangedBy record this change.
			Dim strUpdate As String = "Update EntityRelation Set EntityID = " & mint_EntityID.ToString & " , " & _
			"ProfileID = " & mint_ProfileID.ToString & " , " & _
			"DateChanged = " & mstr_DateChanged & " , " & _
			"ChangedBy = " & mstr_ChangedBy & " " & _
			"Where EntityMemberID = " & mint_EntityMemberID.ToString()

			If TransactionObject IsNot Nothing Then
				' After this call, EntityMemberID holds the value ExecuteUpdateCommand returns,
				' not the key that was set. Set it again before a second update.
				mint_EntityMemberID = iGD.ExecuteUpdateCommand(strUpdate, TransactionConnection, TransactionObject)
			Else
				mint_EntityMemberID = iGD.ExecuteUpdateCommand(strUpdate)
			End If

			iGD.Dispose()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub


	''' <summary>
	'''This function builds a database command and then submits it to the database engine to run the command.  
	''' </summary>
	''' <remarks></remarks>
	Public Sub DeleteEntityRelation(iProfileID As Integer, iEntityID As Integer, Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing)
		Try
			Dim iGD As New IG_Data("")
			Dim strDelete As String = "Delete From EntityRelation Where ProfileID = " & iProfileID.ToString() & " AND EntityID = " & iEntityID.ToString()

			If TransactionObject IsNot Nothing Then
				mint_EntityMemberID = iGD.ExecuteDeleteCommand(strDelete, TransactionConnection, TransactionObject)
			Else
				mint_EntityMemberID = iGD.ExecuteDeleteCommand(strDelete)
			End If
			iGD.Dispose()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

#End Region 'Class Procedure Declarations

End Class
