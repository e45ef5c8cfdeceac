''' <summary>
''' Data-access object for one EntityType row. String fields hold SQL literals that are already
''' quoted.
''' </summary>
Public Class IG_EntityType

#Region "Class Property Declarations"
	Private mint_EntityTypeID As Integer
	Private mstr_EntityType As String
	Private mstr_Descr As String


	Public Property EntityTypeID() As Integer
		Get
			Return mint_EntityTypeID
		End Get
		Set(ByVal Value As Integer)
			mint_EntityTypeID = Value
		End Set
	End Property


	Public Property EntityType() As String
		Get
			Return mstr_EntityType
		End Get
		Set(ByVal Value As String)
			mstr_EntityType = "'" & Replace(Value, "'", "''") & "'"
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

#End Region 'Class Property Declarations
#Region "Class Procedure Declarations"
	Public Sub New()
		mint_EntityTypeID = 0
		mstr_EntityType = "''"
		mstr_Descr = "''"
		' This sets en-US on the whole calling thread.
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
	End Sub

	''' <summary>
	'''This function inserts the field values of the record you choose to add into corresponding columns of the underlying table — 
	'''the ExecuteInsertCommand function is used to submit the database command
	''' </summary>
	''' <remarks></remarks>
	Public Sub InsertEntityType()
		Try
			Dim iGD As New IG_Data("")
			' EntityTypeID takes the value ExecuteInsertCommand returns. Update and Delete key on
			' EntityTypeID, so they act on whatever this leaves in it.
			mint_EntityTypeID = iGD.ExecuteInsertCommand("Insert Into EntityType(EntityType, Descr)VALUES(" & _
			mstr_EntityType & ", " & mstr_Descr & ")")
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
	Public Sub UpdateEntityType()
		Try
			Dim iGD As New IG_Data("")
			iGD.ExecuteUpdateCommand("Update EntityType Set EntityType = " & mstr_EntityType & " , " & _
			"Descr = " & mstr_Descr & " " & _
			"Where EntityTypeID = " & mint_EntityTypeID.ToString())
			iGD.Dispose()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub


	''' <summary>
	'''This function builds a database command and then submits it to the database engine to run the command.  
	''' </summary>
	''' <remarks></remarks>
	Public Sub DeleteEntityType()
		Try
			Dim iGD As New IG_Data("")
			' EntityTypeID must be set first, since it is the only filter.
			iGD.ExecuteDeleteCommand("Delete From EntityType Where EntityTypeID = " & mint_EntityTypeID.ToString)
			iGD.Dispose()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

#End Region 'Class Procedure Declarations

End Class
