' Holds one PE_Controls row and writes it with hand-built Insert, Update and Delete statements
' that run through WC_Data. String setters store values pre-quoted, with inner quotes doubled, so
' they go straight into the SQL text. InsertPE_Controls sets ControlID from the insert call's
' return value, and Update and Delete find the row by that ControlID, so the row must be inserted
' or ControlID set first.
Imports System.Data.SqlClient

Public Class WC_PE_Controls
	Private mint_ControlID As Integer = 0
	Private mint_PageID As Integer = 0
	Private mint_LayoutContainerID As Integer = 0
	''' <summary>
	''' Defaults to the SQL empty-string literal. The setter below stores the quoted, escaped form,
	''' so x'y becomes 'x''y', and the getter returns that form.
	''' </summary>
	Private mstr_ControlName As String = "''"
	Private mstr_DisplayName As String = "''"
	Private mstr_Description As String = "''"
	Private mstr_ControlType As String = "''"

	Public Property ControlID() As Integer
		Get
			Return mint_ControlID
		End Get
		Set(value As Integer)
			mint_ControlID = value
		End Set
	End Property

	Public Property PageID() As Integer
		Get
			Return mint_PageID
		End Get
		Set(value As Integer)
			mint_PageID = value
		End Set
	End Property

	Public Property LayoutContainerID() As Integer
		Get
			Return mint_LayoutContainerID
		End Get
		Set(value As Integer)
			mint_LayoutContainerID = value
		End Set
	End Property

	Public Property ControlName() As String
		Get
			Return mstr_ControlName
		End Get
		Set(value As String)
			mstr_ControlName = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property DisplayName() As String
		Get
			Return mstr_DisplayName
		End Get
		Set(value As String)
			mstr_DisplayName = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property Description() As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property ControlType() As String
		Get
			Return mstr_ControlType
		End Get
		Set(value As String)
			mstr_ControlType = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Sub InsertPE_Controls(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
		Try
			Dim cmd_String As String
			Dim objData As New WC_Data("")

			' ControlID is left out of the column list and is then assigned from the insert call's
			' return value. PageID and LayoutContainerID are written as unquoted numbers.
			cmd_String = "Insert Into " &
			"PE_Controls" &
			"(" &
			"PageID, " &
			"LayoutContainerID, " &
			"ControlName, " &
			"DisplayName, " &
			"Description, " &
			"ControlType" &
			")" &
			"VALUES(" &
			mint_PageID.ToString & ", " &
			mint_LayoutContainerID.ToString & ", " &
			mstr_ControlName & ", " &
			mstr_DisplayName & ", " &
			mstr_Description & ", " &
			mstr_ControlType & ")"
			mint_ControlID = objData.ExecuteInsertCommand(cmd_String, TransactionConnection, TransactionObject)
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub UpdatePE_Controls(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
		Try
			Dim cmd_String As String
			Dim objData As New WC_Data("")

			' Writes all six columns from the fields to the row whose ControlID matches. If
			' ControlID still holds its default of 0, the Where clause targets ID 0.
			cmd_String = "Update PE_Controls Set " &
			 "PageID = " & mint_PageID.ToString & ", " &
			 "LayoutContainerID = " & mint_LayoutContainerID.ToString & " , " &
			 "ControlName = " & mstr_ControlName & " , " &
			 "DisplayName = " & mstr_DisplayName & " , " &
			 "Description = " & mstr_Description & " , " &
			 "ControlType = " & mstr_ControlType & " " &
			"Where ControlID = " & mint_ControlID.ToString
			objData.ExecuteUpdateCommand(cmd_String, TransactionConnection, TransactionObject)
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub DeletePE_Controls()
		Try
			Dim cmd_String As String
			Dim objData As New WC_Data("")

			cmd_String = "Delete From PE_Controls " &
			 "Where ControlID = " & mint_ControlID.ToString
			' No connection or transaction is passed, so this delete is not tied to the
			' transaction used for Insert and Update.
			objData.ExecuteDeleteCommand(cmd_String, Nothing, Nothing)
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub
End Class
