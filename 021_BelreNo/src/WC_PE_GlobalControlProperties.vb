' Wraps the PE_GlobalControlproperties table, both as a single row held in fields and as a cached
' DataTable. The field-based Insert, Update and Delete build SQL text from pre-quoted string
' fields and run it through WC_Data, inside the caller's transaction when a connection is given.
' SavePE_GlobalControlProperties replays a DataTable's pending row changes one row at a time
' through those same methods, reusing this instance's fields. The lookup functions each refill the
' cached table and then filter its shared DefaultView by control name and property name.
Imports System.Data.SqlClient

Public Class WC_PE_GlobalControlProperties
	Private mint_ID As Integer = 0
	Private mstr_ControlType As String = "''"
	Private mstr_ControlName As String = "''"
	Private mstr_PropertyType As String = "''"
	Private mstr_PropertyValue As String = "''"
	Private mstr_PropertyValue_LargeText As String = "''"
	Private mstr_PropertyName As String = "''"
	''' <summary>
	''' Created once and then refilled on each GetPE_GlobalControlProperties call; its DefaultView
	''' is shared by every lookup method on this instance.
	''' </summary>
	Private mobj_PE_GlobalControlProperties As DataTable
	Private mlst_ControlsWithGlobalProperties As List(Of String)

	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
		End Set
	End Property

	Public Property ControlType() As String
		Get
			Return mstr_ControlType
		End Get
		Set(value As String)
			' Uses String.Replace, so a Nothing value throws NullReferenceException; otherwise a'b
			' is stored as 'a''b', and the getter returns the quoted form. The other string
			' setters here work the same way.
			mstr_ControlType = "'" & value.Replace("'", "''") & "'"
		End Set
	End Property

	Public Property ControlName() As String
		Get
			Return mstr_ControlName
		End Get
		Set(value As String)
			mstr_ControlName = "'" & value.Replace("'", "''") & "'"
		End Set
	End Property

	Public Property PropertyType() As String
		Get
			Return mstr_PropertyType
		End Get
		Set(value As String)
			mstr_PropertyType = "'" & value.Replace("'", "''") & "'"
		End Set
	End Property

	Public Property PropertyValue() As String
		Get
			Return mstr_PropertyValue
		End Get
		Set(value As String)
			mstr_PropertyValue = "'" & value.Replace("'", "''") & "'"
		End Set
	End Property

	Public Property PropertyValue_LargeText() As String
		Get
			Return mstr_PropertyValue_LargeText
		End Get
		Set(value As String)
			mstr_PropertyValue_LargeText = "'" & value.Replace("'", "''") & "'"
		End Set
	End Property

	Public Property PropertyName() As String
		Get
			Return mstr_PropertyName
		End Get
		Set(value As String)
			mstr_PropertyName = "'" & value.Replace("'", "''") & "'"
		End Set
	End Property

	Public Sub InsertPE_GlobalControlproperties(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim cmd_String As String
			Dim objData As WC_Data

			cmd_String = "Insert Into " &
			 "PE_GlobalControlproperties" &
			 "(" &
			 "ControlType, " &
			 "ControlName, " &
			 "PropertyType, " &
			 "PropertyValue, " &
			 "PropertyValue_LargeText, " &
			 "PropertyName" &
			 ")" &
			 "VALUES(" &
			 mstr_ControlType & ", " &
			 mstr_ControlName & ", " &
			 mstr_PropertyType & ", " &
			 mstr_PropertyValue & ", " &
			 mstr_PropertyValue_LargeText & ", " &
			mstr_PropertyName & ")"
			objData = New WC_Data("")
			' When no connection is given, both arguments go to WC_Data as Nothing, so a
			' transaction passed without its connection is not used.
			If TransactionConnection IsNot Nothing Then
				' The insert call's return value becomes ID, which Update and the parameterless
				' Delete use in their Where clause.
				mint_ID = objData.ExecuteInsertCommand(cmd_String, TransactionConnection, TransactionObject)
			Else
				mint_ID = objData.ExecuteInsertCommand(cmd_String, Nothing, Nothing)
			End If
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub UpdatePE_GlobalControlproperties(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim cmd_String As String
			Dim objData As WC_Data

			cmd_String = "Update PE_GlobalControlproperties Set " &
			 "ControlType = " & mstr_ControlType & " , " &
			 "ControlName = " & mstr_ControlName & " , " &
			 "PropertyType = " & mstr_PropertyType & " , " &
			 "PropertyValue = " & mstr_PropertyValue & " , " &
			 "PropertyValue_LargeText = " & mstr_PropertyValue_LargeText & " , " &
			 "PropertyName = " & mstr_PropertyName & " " &
		   "Where ID = " & mint_ID.ToString
			objData = New WC_Data("")
			If TransactionConnection IsNot Nothing Then
				objData.ExecuteUpdateCommand(cmd_String, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteUpdateCommand(cmd_String, Nothing, Nothing)
			End If
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub DeletePE_GlobalControlproperties(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim cmd_String As String
			Dim objData As WC_Data

			cmd_String = "Delete From PE_GlobalControlproperties " &
			 "Where ID = " & mint_ID.ToString
			objData = New WC_Data("")
			If TransactionConnection IsNot Nothing Then
				objData.ExecuteDeleteCommand(cmd_String, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteDeleteCommand(cmd_String, Nothing, Nothing)
			End If
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Deletes by the ID passed in and leaves the ID field unchanged.
	''' </summary>
	Public Sub DeletePE_GlobalControlproperties(ByVal ID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim cmd_String As String
			Dim objData As WC_Data

			cmd_String = "Delete From PE_GlobalControlproperties " &
			 "Where ID = " & ID.ToString
			objData = New WC_Data("")
			If TransactionConnection IsNot Nothing Then
				objData.ExecuteDeleteCommand(cmd_String, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteDeleteCommand(cmd_String, Nothing, Nothing)
			End If
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Skips Unchanged rows. Row states are not reset afterwards, so a second call with the same
	''' table sends the same statements again. The copied columns need non-null values, because each
	''' one is converted to String or Integer when assigned.
	''' </summary>
	Public Sub SavePE_GlobalControlProperties(ByVal Table As DataTable)
		For Each Row As DataRow In Table.Rows
			If Row.RowState <> DataRowState.Unchanged Then
				Dim Version As DataRowVersion = DataRowVersion.Default
				' A deleted row has no Default version, so its values come from the Original
				' version; reading current values from a deleted row throws.
				If Row.RowState = DataRowState.Deleted Then Version = DataRowVersion.Original
				Me.ID = Row("ID", Version)
				Me.ControlType = Row("ControlType", Version)
				Me.ControlName = Row("ControlName", Version)
				Me.PropertyType = Row("PropertyType", Version)
				Me.PropertyValue = Row("PropertyValue", Version)
				Me.PropertyValue_LargeText = Row("PropertyValue_LargeText", Version)
				Me.PropertyName = Row("PropertyName", Version)
				Select Case Row.RowState
					' The row's ID is replaced by the value the insert returns, and that new ID is
					' kept only in this instance's field, not written back to the row.
					Case DataRowState.Added
						Me.InsertPE_GlobalControlproperties()
					Case DataRowState.Deleted
						Me.ID = Row("ID", Version)
						Me.DeletePE_GlobalControlproperties()
					Case DataRowState.Modified
						' For a modified row the current ID is used, so a row whose ID was edited
						' updates the database row with the new ID, not the original one.
						Me.ID = Row("ID")
						Me.UpdatePE_GlobalControlproperties()
				End Select
			End If
		Next
	End Sub

	''' <summary>
	''' Each call appends the same entry to the cached list again, so after two calls the returned
	''' list holds two copies.
	''' </summary>
	Public Function ControlsWithGlobalProperties() As List(Of String)
		If mlst_ControlsWithGlobalProperties Is Nothing Then
			mlst_ControlsWithGlobalProperties = New List(Of String)()
		End If

		mlst_ControlsWithGlobalProperties.Add("External_WCControls_WCBanners_Banner")

		Return mlst_ControlsWithGlobalProperties
	End Function

	Public Function GetPE_GlobalControlProperties() As DataTable
		Dim sbSQL As String
		Dim objData As WC_Data

		If mobj_PE_GlobalControlProperties Is Nothing Then
			mobj_PE_GlobalControlProperties = New DataTable("PE_GlobalControlproperties")
		End If
		objData = New WC_Data("")
		sbSQL = "Select PE_GlobalControlproperties.* " &
		 "From PE_GlobalControlproperties"
		' Fill runs against the same table instance on every call, so each lookup method reruns
		' this select.
		objData.GetDataAdapter(sbSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_PE_GlobalControlProperties)
		objData.Dispose()

		Return mobj_PE_GlobalControlProperties
	End Function

	Public Function GetGlobalPropertyIDIfExists(ByVal ControlName As String, ByVal PropertyName As String) As Integer
		Dim intID As Integer = 0
		Dim dv As DataView

		dv = Me.GetPE_GlobalControlProperties.DefaultView
		' The row filter uses DataColumn expression syntax, in which a quote inside a literal is
		' also doubled. Only the first matching row is read.
		dv.RowFilter = "ControlName = '" & ControlName.Replace("'", "''") & "' And PropertyName = '" & PropertyName.Replace("'", "''") & "'"

		If dv.Count > 0 Then
			intID = dv(0)("ID")
		End If

		Return intID
	End Function

	Public Function GetGlobalPropertyValue(ByVal ControlName As String, ByVal PropertyName As String) As String
		Dim strPropertyValue As String = ""
		Dim dv As DataView

		dv = Me.GetPE_GlobalControlProperties.DefaultView
		dv.RowFilter = "ControlName = '" & ControlName.Replace("'", "''") & "' And PropertyName = '" & PropertyName.Replace("'", "''") & "'"

		If dv.Count > 0 Then
			' The large-text column is used unless it is blank after trimming. A DBNull large text
			' gives an empty string through ToString, so PropertyValue is used instead. If no row
			' matches, the result stays empty.
			strPropertyValue = dv(0)("PropertyValue_LargeText").ToString
			If strPropertyValue.Trim = "" Then
				strPropertyValue = dv(0)("PropertyValue").ToString
			End If
		End If

		Return strPropertyValue
	End Function

	Public Function GetGlobalPropertyValues(ByVal ControlName As String) As DataView
		Dim dv As DataView

		dv = Me.GetPE_GlobalControlProperties.DefaultView
		' Returns the table's shared DefaultView itself, so a later lookup on this instance
		' replaces this filter and changes what the caller's view shows.
		dv.RowFilter = "ControlName = '" & ControlName.Replace("'", "''") & "'"

		Return dv
	End Function

	Public Function HasGlobalPropertyValue(ByVal ControlName As String, ByVal PropertyName As String) As Boolean
		Dim blnHas As Boolean = False
		Dim dv As DataView

		dv = Me.GetPE_GlobalControlProperties.DefaultView
		dv.RowFilter = "ControlName = '" & ControlName.Replace("'", "''") & "' And PropertyName = '" & PropertyName.Replace("'", "''") & "'"

		If dv.Count > 0 Then
			blnHas = True
		End If

		Return blnHas
	End Function

	''' <summary>
	''' ControlName and PropertyName are left for the caller to set. The insert leaves ID out of its
	''' column list, so the 0 placed here is not written.
	''' </summary>
	Public Sub SetDefaultRowValues(ByVal Row As DataRow)
		Row("ID") = 0
		Row("ControlType") = ""
		Row("PropertyType") = ""
		Row("PropertyValue") = ""
		Row("PropertyValue_LargeText") = ""
	End Sub

End Class
