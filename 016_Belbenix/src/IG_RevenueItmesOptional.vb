' Holds one row of RevenueItemsOptional, keyed by ID and linked to a revenue item through ItemNum,
' and inserts, updates or deletes that row with statements built from its fields. As in the
' revenue item class, text setters store single-quoted literals with embedded quotes doubled. The
' en-US culture set in InitializeComponent keeps decimal output dot-separated. Each write opens
' SqlConnection1, runs one command and closes it, and any error is rethrown to the caller.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Xceed.Grid

Public Class IG_RevenueItmesOptional
	Inherits System.ComponentModel.Component
	
#Region " Component Designer generated code "
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyClass.New()
		
		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Component Designer.
		InitializeComponent()
		
        ' Set after InitializeComponent because that method is what creates SqlConnection1.
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub
	
	'Component overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
	
	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub
#End Region
	
	
	
	''' <summary>
	''' The caller supplies ID. The insert writes it explicitly, and the update and delete both
	''' select the row by it.
	''' </summary>
	Private mint_ID As Integer = 0
	Private mint_ItemNum As Integer = 0
	''' <summary>
	''' Text fields default to the SQL empty-string literal '' so a statement stays well formed when
	''' they are never set.
	''' </summary>
	Private mstr_Descr As String = "''"
	Private mdec_FlatAmount As Decimal = 0.0
	Private mdec_PercentOfLineItemAmount As Decimal = 0.0
	
	Private mstr_DateCreated As String = "''"
	Private mstr_DateChanged As String = "''"
	Private mstr_ChangedBy As String = "''"
	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(ByVal Value As Integer)
			mint_ID = Value
		End Set
	End Property
	
	Public Property ItemNum() As Integer
		Get
			Return mint_ItemNum
		End Get
		Set(ByVal Value As Integer)
			mint_ItemNum = Value
		End Set
	End Property
	
	Public Property Descr() As String
		Get
			Return mstr_Descr
		End Get
		Set(ByVal Value As String)
			' For example, a value of Late fee's is stored as 'Late fee''s', and the getter
			' returns that quoted form.
			mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	
	Public Property FlatAmount() As Decimal
		Get
			Return mdec_FlatAmount
		End Get
		Set(ByVal Value As Decimal)
			mdec_FlatAmount = Value
		End Set
	End Property
	
	Public Property PercentOfLineItemAmount() As Decimal
		Get
			Return mdec_PercentOfLineItemAmount
		End Get
		Set(ByVal Value As Decimal)
			mdec_PercentOfLineItemAmount = Value
		End Set
	End Property
	
	Public Property DateCreated() As String
		Get
			Return mstr_DateCreated
		End Get
		Set(ByVal Value As String)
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
	
	Public Sub InsertRevenueItemsOptional()
		Dim iSQL As String
		Try 
			' The column list and the VALUES list must stay in the same order.
			iSQL = "Insert Into RevenueItemsOptional(ID, ItemNum, Descr, FlatAmount, PercentOfLineItemAmount, DateCreated, DateChanged, ChangedBy)VALUES(" & mint_ID.ToString & ", " & mint_ItemNum.ToString & ", " & mstr_Descr & ", " & mdec_FlatAmount.ToString & ", " & mdec_PercentOfLineItemAmount.ToString & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")"
			SqlCommand1.CommandText = iSQL
			SqlConnection1.Open()
			SqlCommand1.ExecuteNonQuery()
			SqlConnection1.Close()
		Catch ex As Exception
			Throw ex
		Finally
			' Reached with the connection still open only when the command threw before the Close
			' in the Try block.
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Sub
	
	Public Sub UpdateRevenueItemsOptional()
		Dim iSQL As String
		Try 
			' ID is set to the same value the WHERE clause matches on, so the key does not change.
			' DateCreated is rewritten from its field, so it must hold the row's current value or
			' it becomes the '' default.
			iSQL = "Update RevenueItemsOptional Set ID = " & mint_ID.ToString & " , ItemNum = " & mint_ItemNum.ToString & " , Descr = " & mstr_Descr & " , FlatAmount = " & mdec_FlatAmount.ToString & " , PercentOfLineItemAmount = " & mdec_PercentOfLineItemAmount.ToString & " , DateCreated = " & mstr_DateCreated & " , DateChanged = " & mstr_DateChanged & " , ChangedBy = " & mstr_ChangedBy & " Where ID = " & mint_ID.ToString
			SqlCommand1.CommandText = iSQL
			SqlConnection1.Open()
			SqlCommand1.ExecuteNonQuery()
			SqlConnection1.Close()
		Catch ex As Exception
			Throw ex
		Finally
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Sub
	
	Public Sub DeleteRevenueItemsOptional()
		Dim iSQL As String
		Try 
			' Removes only the row whose ID matches. ItemNum plays no part in the delete.
			iSQL = "Delete From RevenueItemsOptional Where ID = " & mint_ID.ToString
			SqlCommand1.CommandText = iSQL
			SqlConnection1.Open()
			SqlCommand1.ExecuteNonQuery()
			SqlConnection1.Close()
		Catch ex As Exception
			Throw ex
		Finally
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Sub
	
End Class
