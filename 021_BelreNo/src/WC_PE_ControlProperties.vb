' Holds one PE_ControlProperties row in fields and writes it to the database by building SQL text
' and passing it to WC_Data. The string setters store each value already wrapped in quotes with
' inner quotes doubled, so Insert and Update splice the fields straight into the statement. Insert
' sets PropertyID from the value ExecuteInsertCommand returns, and Update and Delete use
' PropertyID in their Where clause, so a row must be inserted or PropertyID assigned first.
' GetCustomPropertyID reads instead, finding one property's ID by joining pages, layout
' containers, controls and properties.
Imports System.Data.SqlClient
Imports System.Xml.Linq

Public Class WC_PE_ControlProperties
	Private mint_PropertyID As Integer = 0
	Private mint_ControlID As Integer = 0
	''' <summary>
	''' String fields start as the two-character SQL literal '' so that a field never set still
	''' gives a quoted value in the generated statement.
	''' </summary>
	Private mstr_PropertyName As String = "''"
	Private mstr_DisplayName As String = "''"
	Private mstr_Description As String = "''"
	Private mstr_PropertyType As String = "''"
	Private mstr_PropertyValue As String = "''"
	Private mstr_PropertyValue_LargeText As String = "''"
	Private mstr_DateChanged As String = "''"
	Private mstr_ChangedBy As String = "''"
	Private mint_LayoutContainerID As Integer = 0
	Private mint_PageID As Integer = 0

	Public Property PropertyID() As Integer
		Get
			Return mint_PropertyID
		End Get
		Set(value As Integer)
			mint_PropertyID = value
		End Set
	End Property

	Public Property ControlID() As Integer
		Get
			Return mint_ControlID
		End Get
		Set(value As Integer)
			mint_ControlID = value
		End Set
	End Property

	Public Property PropertyName() As String
		Get
			Return mstr_PropertyName
		End Get
		Set(value As String)
			' Stores the SQL literal, not the raw text: it's becomes 'it''s' with outer quotes.
			' The getter returns that quoted form, so passing one instance's getter result into a
			' setter quotes it a second time; the other string setters behave the same way.
			mstr_PropertyName = "'" & Replace(value, "'", "''") & "'"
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

	Public Property PropertyType() As String
		Get
			Return mstr_PropertyType
		End Get
		Set(value As String)
			mstr_PropertyType = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property PropertyValue() As String
		Get
			Return mstr_PropertyValue
		End Get
		Set(value As String)
			mstr_PropertyValue = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property PropertyValue_LargeText() As String
		Get
			Return mstr_PropertyValue_LargeText
		End Get
		Set(value As String)
			mstr_PropertyValue_LargeText = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property DateChanged() As String
		Get
			Return mstr_DateChanged
		End Get
		Set(value As String)
			mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Public Property ChangedBy() As String
		Get
			Return mstr_ChangedBy
		End Get
		Set(value As String)
			mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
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

	Public Property PageID() As Integer
		Get
			Return mint_PageID
		End Get
		Set(value As Integer)
			mint_PageID = value
		End Set
	End Property

	Public Sub InsertPE_ControlProperties(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
		Try
			Dim cmd_String As String
			Dim objData As New WC_Data("")

			' Column order here must match the order of the values in VALUES. PropertyID is left
			' out of the column list, and the field is assigned from the insert call's return
			' value below.
			cmd_String = "Insert Into " &
			"PE_ControlProperties" &
			"(" &
			"ControlID, " &
			"PropertyName, " &
			"DisplayName, " &
			"Description, " &
			"PropertyType, " &
			"PropertyValue, " &
			"PropertyValue_LargeText, " &
			"DateChanged, " &
			"ChangedBy, " &
			"LayoutContainerID, " &
			"PageID" &
			")" &
			"VALUES(" &
			mint_ControlID.ToString & ", " &
			mstr_PropertyName & ", " &
			mstr_DisplayName & ", " &
			mstr_Description & ", " &
			mstr_PropertyType & ", " &
			mstr_PropertyValue & ", " &
			mstr_PropertyValue_LargeText & ", " &
			mstr_DateChanged & ", " &
			mstr_ChangedBy & ", " &
			mint_LayoutContainerID.ToString & ", " &
			mint_PageID.ToString & ")"
			mint_PropertyID = objData.ExecuteInsertCommand(cmd_String, TransactionConnection, TransactionObject)
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub UpdatePE_ControlProperties(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
		Try
			Dim cmd_String As String
			Dim objData As New WC_Data("")

			' Rewrites every column from the current fields, so a field that was never set is
			' written as its default (0 or an empty literal), not left as it was in the row.
			cmd_String = "Update PE_ControlProperties Set " &
			 "ControlID = " & mint_ControlID.ToString & " , " &
			 "PropertyName = " & mstr_PropertyName & " , " &
			 "DisplayName = " & mstr_DisplayName & " , " &
			 "Description = " & mstr_Description & " , " &
			 "PropertyType = " & mstr_PropertyType & " , " &
			 "PropertyValue = " & mstr_PropertyValue & " , " &
			 "PropertyValue_LargeText = " & mstr_PropertyValue_LargeText & " , " &
			 "DateChanged = " & mstr_DateChanged & " , " &
			 "ChangedBy = " & mstr_ChangedBy & " , " &
			 "LayoutContainerID = " & mint_LayoutContainerID.ToString & " , " &
			 "PageID = " & mint_PageID.ToString & " " &
			"Where PropertyID = " & mint_PropertyID.ToString
			objData.ExecuteUpdateCommand(cmd_String, TransactionConnection, TransactionObject)
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub DeletePE_ControlProperties()
		Try
			Dim cmd_String As String
			Dim objData As New WC_Data("")

			cmd_String = "Delete From PE_ControlProperties " &
			 "Where " &
			 "PropertyID = " & mint_PropertyID.ToString
			' Passes no connection or transaction, so unlike Insert and Update this delete is not
			' handed the caller's transaction.
			objData.ExecuteDeleteCommand(cmd_String, Nothing, Nothing)
			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Looks up the PropertyID of one named property on one named control, located by page virtual
	''' path and layout file name through the page, layout container and control joins.
	''' </summary>
	Public Function GetCustomPropertyID(ByVal PageVirtualPath As String, ByVal LayoutFileName As String, ByVal ControlName As String, ByVal PropertyName As String) As Integer
		Dim objXDoc As New XElement("xml")
		Dim sbSQL As String
		Dim objData As WC_Data

		' The query text is stored as the text content of an XElement and read back through Value;
		' [[WhereClause]] is a placeholder that is filled in below.
		objXDoc.Add(vbLf & vbLf & "Select" & vbLf & vbLf &
		"PE_ControlProperties.PropertyID" & vbLf & vbLf &
		"From " & vbLf &
		"PE_Pages Inner Join PE_LayoutContainers On PE_Pages.PageID = PE_LayoutContainers.PageID" & vbLf &
		"Inner Join PE_Controls On PE_LayoutContainers.LayoutContainerID = PE_Controls.LayoutContainerID" & vbLf &
		"Inner Join PE_ControlProperties On PE_ControlProperties.ControlID = PE_Controls.ControlID" & vbLf & vbLf &
		"Where [[WhereClause]]" & vbLf & vbLf & vbLf &
		"                                               ")

		sbSQL = objXDoc.Value
		' Each argument has its quotes doubled and is wrapped in quotes, so a ControlName of a'b
		' becomes 'a''b' in the filter; all four conditions must match.
		sbSQL = sbSQL.Replace("[[WhereClause]]", "VirtualPath ='" & PageVirtualPath.Replace("'", "''") & "' And LayoutFileName = '" & LayoutFileName.Replace("'", "''") & "' And ControlName = '" & ControlName.Replace("'", "''") & "' And PropertyName = '" & PropertyName.Replace("'", "''") & "'")

		objData = New WC_Data("")

		' The NumberType hint and the Nothing connection and transaction are passed to WC_Data,
		' and the scalar it returns is converted to Integer on return.
		Return objData.ExecuteScalarCommand(sbSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
	End Function
End Class
