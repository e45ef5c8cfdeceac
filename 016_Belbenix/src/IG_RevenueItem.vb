' Holds one revenue item as a set of fields and writes it to the RevenueItems table, and also
' returns item and group lists as DataTables. Each text setter stores its value already wrapped in
' single quotes, with embedded quotes doubled, so InsertCode, UpdateCode and DeleteCode splice the
' stored fields straight into the statement text. Numeric fields are turned into text only when
' that SQL is built. Callers set the properties first, then call InsertCode, which fills ItemNum
' from the new identity, or set ItemNum and call UpdateCode or DeleteCode. The write methods
' report their outcome as a returned message string instead of throwing, while the list methods
' let errors propagate.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports BelreNo

''' <summary>
''' Derives from Component so a designer can host it. SqlCommand1 and SqlConnection1 are shared by
''' InsertCode and DeleteCode, which only swap the command text between runs.
''' </summary>
Public Class IG_RevenueItem
	Inherits System.ComponentModel.Component
	
#Region " Component Designer generated code "
	
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		' Runs the parameterless constructor, and so InitializeComponent, before registering with
		' the container, so the container's disposal also disposes this component.
		MyClass.New()
		
		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub
	
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Component Designer.
		InitializeComponent()
		
	End Sub
	
	'Component overrides dispose to clean up the component list.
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
	''' <summary>
	''' Bound to SqlConnection1 in InitializeComponent and reused for the insert, the identity query
	''' and the delete.
	''' </summary>
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	
	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
		'
		'SqlCommand1
		'
		Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance().ConnectionString

    End Sub
#End Region
	
	''' <summary>
	''' Text fields hold SQL literals rather than raw text. The default "''" is the literal for an
	''' empty string, and InsertCode treats an ItemName still equal to it as missing.
	''' </summary>
	Private mstr_ItemName As String = "''"
	Private mstr_Descr As String = "''"
	
	Private mdec_UnitPrice As Decimal = 0.0
	Private mdec_BasePrice As Decimal = 0.0
	Private mdec_FlatFee As Decimal = 0.0
	
	Private mint_Taxable As Integer = 0
	Private mint_DuesType As Integer = 0
	Private mstr_GLAccountNum As String = "''"
	''' <summary>
	''' These two fields and mstr_NormalBalance start as Nothing rather than the "''" literal the
	''' other text fields use.
	''' </summary>
	Private mstr_DateCreated As String
	Private mstr_DateChanged As String
	
	Private mstr_NormalBalance As String
	''' <summary>
	''' Key used by UpdateCode and DeleteCode. The value 0 means no saved row, and InsertCode
	''' overwrites it with the identity of the inserted row.
	''' </summary>
	Private mint_ItemNum As Integer = 0
	Private mint_DeferredRevenue As Integer = 0
	Private mstr_DebitAccount As String = "''"
	
	Private mstr_CreditAccount As String = "''"
	
	Private mint_CashBasis As Integer = 0
	Private mint_TaxType As Integer = 0
	
	Private mdec_TaxPercent As Decimal = 0.0
	Private mdec_TaxFlatAmount As Decimal = 0.0
	
	Private mint_Pledge As Integer = 0
	Private mint_Inactive As Integer = 0
    Private mstr_ProposalDescr As String = "''"
    Private mstr_ProposalPriceFormula As String = "''"
    Private mstr_ProposalRenewalFormula As String = "''"
    Private mstr_AgreementDescr As String = "''"
    Private mstr_ProposalURL As String = "''"
    Private mstr_AgreementURL As String = "''"
    Private mint_AccountingPackageID As Integer = 0
    ''' <summary>
    ''' Kept as Double while the other amounts are Decimal. Both kinds are written with ToString
    ''' under the thread's en-US culture.
    ''' </summary>
    Private mdbl_PercentNotToDefer As Double = 0.0
    Private mint_RevenueGroupID As Integer = 0
	''' <summary>
	''' Stored without quoting because it is spliced into SQL as a number.
	''' </summary>
	Public Property ItemNum() As Integer
		Get
			Return mint_ItemNum
		End Get
		Set(ByVal Value As Integer)
			mint_ItemNum = Value
		End Set
	End Property
	
	Public Property ItemName() As String
		Get
			Return mstr_ItemName
		End Get
		Set(ByVal Value As String)
			' For example, O'Brien Dues is stored as 'O''Brien Dues'. The getter returns that
			' quoted form, so reading the property back does not give the text that was set.
			mstr_ItemName = "'" & Replace(Value, "'", "''") & "'"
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
	
	Public Property GLAccountNumber() As String
		Get
			Return mstr_GLAccountNum
		End Get
		Set(ByVal Value As String)
			mstr_GLAccountNum = "'" & Replace(Value, "'", "''") & "'"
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
	
	Public Property BasePrice() As Decimal
		Get
			Return mdec_BasePrice
		End Get
		Set(ByVal Value As Decimal)
			mdec_BasePrice = Value
		End Set
	End Property
	
	Public Property UnitPrice() As Decimal
		Get
			Return mdec_UnitPrice
		End Get
		Set(ByVal Value As Decimal)
			mdec_UnitPrice = Value
		End Set
	End Property
	
	Public Property FlatFee() As Decimal
		Get
			Return mdec_FlatFee
		End Get
		Set(ByVal Value As Decimal)
			mdec_FlatFee = Value
		End Set
	End Property
	
	Public Property Taxable() As Integer
		Get
			Return mint_Taxable
		End Get
		Set(ByVal Value As Integer)
			mint_Taxable = Value
		End Set
	End Property
	
	Public Property DuesType() As Integer
		Get
			Return mint_DuesType
		End Get
		Set(ByVal Value As Integer)
			mint_DuesType = Value
		End Set
	End Property
	Public Property NormalBalance() As String
		Get
			Return mstr_NormalBalance
		End Get
		Set(ByVal Value As String)
			mstr_NormalBalance = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
    Public Property Deferredrevenue() As Integer
        Get
            Return mint_DeferredRevenue
        End Get
        Set(ByVal Value As Integer)
            mint_DeferredRevenue = Value
        End Set
    End Property
    Public Property DebitAccount() As String
        Get
            Return mstr_DebitAccount
        End Get
        Set(ByVal Value As String)
            mstr_DebitAccount = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CreditAccount() As String
        Get
            Return mstr_CreditAccount
        End Get
        Set(ByVal Value As String)
            mstr_CreditAccount = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CashBasis() As Integer
        Get
            Return mint_CashBasis
        End Get
        Set(ByVal Value As Integer)
            mint_CashBasis = Value
        End Set
    End Property
    Public Property TaxType() As Integer
        Get
            Return mint_TaxType
        End Get
        Set(ByVal Value As Integer)
            mint_TaxType = Value
        End Set
    End Property

    Public Property TaxPercent() As Decimal
        Get
            Return mdec_TaxPercent
        End Get
        Set(ByVal Value As Decimal)
            mdec_TaxPercent = Value
        End Set
    End Property
    Public Property TaxFlatAmount() As Decimal
        Get
            Return mdec_TaxFlatAmount
        End Get
        Set(ByVal Value As Decimal)
            mdec_TaxFlatAmount = Value
        End Set
    End Property
    Public Property Pledge() As Integer
        Get
            Return mint_Pledge
        End Get
        Set(ByVal Value As Integer)
            mint_Pledge = Value
        End Set
    End Property
    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property
    Public Property ProposalDescr() As String
        Get
            Return mstr_ProposalDescr
        End Get
        Set(ByVal Value As String)
            mstr_ProposalDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProposalPriceFormula() As String
        Get
            Return mstr_ProposalPriceFormula
        End Get
        Set(ByVal Value As String)
            mstr_ProposalPriceFormula = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProposalRenewalFormula() As String
        Get
            Return mstr_ProposalRenewalFormula
        End Get
        Set(ByVal Value As String)
            mstr_ProposalRenewalFormula = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property AgreementDescr() As String
        Get
            Return mstr_AgreementDescr
        End Get
        Set(ByVal Value As String)
            mstr_AgreementDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ProposalURL() As String
        Get
            Return mstr_ProposalURL
        End Get
        Set(ByVal Value As String)
            mstr_ProposalURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AgreementURL() As String
        Get
            Return mstr_AgreementURL
        End Get
        Set(ByVal Value As String)
            mstr_AgreementURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property
    Public Property PercentNotToDefer() As Double
        Get
            Return mdbl_PercentNotToDefer
        End Get
        Set(ByVal Value As Double)
            mdbl_PercentNotToDefer = Value
        End Set
    End Property
    Public Property RevenueGroupID() As Integer
        Get
            Return mint_RevenueGroupID
        End Get
        Set(ByVal Value As Integer)
            mint_RevenueGroupID = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds one INSERT from the stored fields, runs it, then reads the new identity into ItemNum.
    ''' Numbers go in through ToString, which uses the en-US culture set on the thread by
    ''' InitializeComponent, so decimals keep a dot separator: 12.5 is written as 12.5.
    ''' </summary>
    Public Function InsertCode() As String
        Dim iSQL As String
		Try 
            ' Catches both an ItemName that was never set and one set to an empty string, since
            ' both leave the stored literal as ''.
            If mstr_ItemName = "''" Then
                Return "Please have a valid code to insert"
            End If
            ' The column list and the Values list must stay in the same order, because values are
            ' matched to columns by position.
            iSQL = " Insert Into RevenueItems(ItemName, Descr, UnitPrice, BasePrice, FlatFee, " & _
            "Taxable, DuesType, GLAccountNum, DateCreated, DateChanged, NormalBalance, DeferredRevenue, DebitAccount, CreditAccount, " & _
            "CashBasis, TaxType, TaxPercent, TaxFlatAmount, Pledge, Inactive, ProposalDescr, " & _
            "ProposalPriceFormula, ProposalRenewalFormula, AgreementDescr, ProposalURL, " & _
            "AgreementURL, AccountingPackageID, PercentNotToDefer, RevenueGroupID)" & _
            "Values(" & mstr_ItemName & ", " & mstr_Descr & ", " & _
            mdec_UnitPrice.ToString & ", " & mdec_BasePrice.ToString & ", " & _
            mdec_FlatFee.ToString & ", " & mint_Taxable.ToString & ", " & _
            mint_DuesType.ToString & ", " & mstr_GLAccountNum & ", " & _
            mstr_DateCreated & ", " & mstr_DateChanged & ", " & _
            mstr_NormalBalance & ", " & mint_DeferredRevenue.ToString & ", " & mstr_DebitAccount & ", " & _
            mstr_CreditAccount & ", " & mint_CashBasis.ToString & ", " & _
            mint_TaxType.ToString & ", " & mdec_TaxPercent.ToString & ", " & _
            mdec_TaxFlatAmount.ToString & ", " & mint_Pledge.ToString & ", " & _
            mint_Inactive.ToString & ", " & mstr_ProposalDescr & ", " & _
            mstr_ProposalPriceFormula & ", " & mstr_ProposalRenewalFormula & ", " & _
            mstr_AgreementDescr & ", " & _
          mstr_ProposalURL & ", " & _
          mstr_AgreementURL & ", " & _
          mint_AccountingPackageID.ToString & ", " & mdbl_PercentNotToDefer.ToString & ", " & mint_RevenueGroupID.ToString & ")"
            SqlCommand1.CommandText = iSQL
            ' Opening an already open connection throws, so any earlier open state is closed
            ' first.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            ' SQL Server's @@Identity gives the last identity value made in this session. It runs
            ' on the same connection that is still open from the insert.
            SqlCommand1.CommandText = "Select @@Identity"
            ' With Option Strict Off, the scalar's text form is converted to Integer on
            ' assignment.
            mint_ItemNum = SqlCommand1.ExecuteScalar.ToString
            Return "Revenue Item Saved"
        Catch ex As Exception
            ' Errors come back as the message text rather than an exception, so callers must
            ' examine the returned string to tell success from failure.
            Return ex.Message
        Finally
            ' Runs on every path, including the early return and any error, so the shared
            ' connection is not left open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of the row whose ItemNum matches, through an IG_Data helper instead of
    ''' SqlCommand1. DateCreated is not in the SET list, so the stored creation date is kept.
    ''' </summary>
    Public Function UpdateCode() As String
        Dim iSQL As String
		Try 
            If mint_ItemNum = 0 Then
                Return "Please have a valid Item Num to update"
            End If
            Dim objData As New IG_Data("")
            ' The Decimal fields here are joined with & rather than ToString, which converts them
            ' under the same thread culture and gives the same dot-separated text.
            iSQL = " Update RevenueItems set ItemName = " & mstr_ItemName & " , Descr = " & mstr_Descr & " , " & _
            "UnitPrice =" & mdec_UnitPrice & " , BasePrice = " & mdec_BasePrice & " , " & _
            "FlatFee = " & mdec_FlatFee & " , Taxable = " & mint_Taxable & " , " & _
            "DuesType = " & mint_DuesType & " , GLAccountNum = " & mstr_GLAccountNum & " , " & _
            "DateChanged = " & mstr_DateChanged & " , " & _
            "NormalBalance = " & mstr_NormalBalance & ", DeferredRevenue = " & mint_DeferredRevenue.ToString & _
            ", DebitAccount = " & mstr_DebitAccount & ", CreditAccount = " & mstr_CreditAccount & _
            ", CashBasis = " & mint_CashBasis.ToString & _
            ", TaxType = " & mint_TaxType.ToString & ", TaxPercent = " & mdec_TaxPercent.ToString & _
            ", TaxFlatAmount = " & TaxFlatAmount.ToString & ", Pledge = " & mint_Pledge.ToString & _
            ", Inactive = " & mint_Inactive.ToString & ", ProposalDescr = " & mstr_ProposalDescr & _
            ", ProposalPriceFormula = " & mstr_ProposalPriceFormula & ", ProposalRenewalFormula = " & mstr_ProposalRenewalFormula & _
            ", AgreementDescr = " & mstr_AgreementDescr & _
          ", ProposalURL = " & mstr_ProposalURL & ", AgreementURL = " & mstr_AgreementURL & _
          ", AccountingPackageID = " & mint_AccountingPackageID.ToString & _
          ", PercentNotToDefer = " & mdbl_PercentNotToDefer.ToString & _
          ", RevenueGroupID = " & mint_RevenueGroupID.ToString & _
          " WHERE ItemNum = " & mint_ItemNum.ToString

            ' Like InsertCode, any error is caught below and returned as its message.
            objData.ExecuteUpdateCommand(iSQL, Nothing, Nothing)
            objData.Dispose()
            Return "Revenue Item Saved"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Deletes the related objects first, then the revenue item row itself, and returns a status
    ''' message like the other write methods.
    ''' </summary>
    Public Function DeleteCode() As String
		Dim iSQL As String
		Try
            If mint_ItemNum = 0 Then
                Return "Please have a valid Item Num to update"
            End If
            'delete all associated object first 
            Dim objMngr As New WC_RevenueItemManager
            ' Must run before the row delete, while mint_ItemNum still identifies the item whose
            ' related objects are removed.
            objMngr.DeleteObjectsRelatedToRevenueItemNum(mint_ItemNum)

            iSQL = " Delete From RevenueItems Where ItemNum = " & mint_ItemNum.ToString
            SqlCommand1.CommandText = iSQL
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Revenue Item Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            ' Closing a SqlConnection that is already closed does not throw, so this runs
            ' unconditionally.
            SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads a single item name by number through IG_Data, and rethrows any error to the caller.
    ''' </summary>
    Public Function GetRevenueItemName(ByVal iItemNum As Integer) As String
        Try
            Dim iSQL As String
            Dim iResults As String
            Dim objData As New IG_Data("")
            iSQL = "Select top 1 ItemName From RevenueItems Where ItemNum = " & iItemNum.ToString
            ' The scalar is converted with ToString before being returned as the name.
            iResults = objData.ExecuteScalarCommand(iSQL, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            objData.Dispose()
            Return iResults
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns name and number pairs for items with Inactive = 0, sorted by name, optionally
    ''' limited to one accounting package.
    ''' </summary>
    Public Function GetActiveRevenueItems(ByVal IncludeBlankRow As Boolean, Optional ByVal AccountingPackageID As Integer = 0) As DataTable
        Dim DT As New DataTable
        Try
            ' Columns are created before Fill, so the adapter maps the query's ItemName and
            ' ItemNum columns into them by name.
            Dim StringCol As New DataColumn("ItemName", GetType(System.String))
            Dim NumCol As New DataColumn("ItemNum", GetType(System.Int32))
            DT.Columns.Add(StringCol)
            DT.Columns.Add(NumCol)
            ' The "None" row uses 0, the same value that marks an unsaved ItemNum. It is added
            ' before Fill appends the query rows, so it stays first.
            If IncludeBlankRow Then
                Dim Dr As System.Data.DataRow = DT.NewRow
                Dr("ItemName") = "None"
                Dr("ItemNum") = 0
                DT.Rows.Add(Dr)
            End If
            Dim objData As New IG_Data("")
            Dim AccPackageString As String = ""
            ' With 5 the filter becomes " AND AccountingPackageID = 5". Zero or a negative value
            ' adds no filter, so every package is returned.
            If AccountingPackageID > 0 Then AccPackageString = " AND AccountingPackageID = " & AccountingPackageID.ToString()
            Dim DataAdapter As SqlClient.SqlDataAdapter = _
            objData.GetDataAdapter("Select ItemName, ItemNum From RevenueItems Where Inactive = 0 " & AccPackageString & " Order By ItemName ASC", Nothing, Nothing, CommandType.Text, Nothing)
            DataAdapter.Fill(DT)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Same as GetActiveRevenueItems, but only items with TaxType = 0 are returned.
    ''' </summary>
    Public Function GetActiveNonTaxRevenueItems(ByVal IncludeBlankRow As Boolean, Optional ByVal AccountingPackageID As Integer = 0) As DataTable
        Dim DT As New DataTable
        Try
            Dim StringCol As New DataColumn("ItemName", GetType(System.String))
            Dim NumCol As New DataColumn("ItemNum", GetType(System.Int32))
            DT.Columns.Add(StringCol)
            DT.Columns.Add(NumCol)
            If IncludeBlankRow Then
                Dim Dr As System.Data.DataRow = DT.NewRow
                Dr("ItemName") = "None"
                Dr("ItemNum") = 0
                DT.Rows.Add(Dr)
            End If
            Dim objData As New IG_Data("")
            Dim AccPackageString As String = ""
            If AccountingPackageID > 0 Then AccPackageString = " AND AccountingPackageID = " & AccountingPackageID.ToString()
            Dim DataAdapter As SqlClient.SqlDataAdapter = _
            objData.GetDataAdapter("Select ItemName, ItemNum From RevenueItems Where TaxType = 0 And Inactive = 0 " & AccPackageString & " Order By ItemName ASC", Nothing, Nothing, CommandType.Text, Nothing)
            DataAdapter.Fill(DT)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Same list limited to TaxType = 1. An item whose TaxType is neither 0 nor 1 appears in
    ''' neither this list nor the non-tax one.
    ''' </summary>
    Public Function GetActiveTaxRevenueItems(ByVal IncludeBlankRow As Boolean, Optional ByVal AccountingPackageID As Integer = 0) As DataTable

        Dim DT As New DataTable
        Try
            Dim StringCol As New DataColumn("ItemName", GetType(System.String))
            Dim NumCol As New DataColumn("ItemNum", GetType(System.Int32))
            DT.Columns.Add(StringCol)
            DT.Columns.Add(NumCol)
            If IncludeBlankRow Then
                Dim Dr As System.Data.DataRow = DT.NewRow
                Dr("ItemName") = "None"
                Dr("ItemNum") = 0
                DT.Rows.Add(Dr)
            End If
            Dim objData As New IG_Data("")
            Dim AccPackageString As String = ""
            If AccountingPackageID > 0 Then AccPackageString = " AND AccountingPackageID = " & AccountingPackageID.ToString()
            Dim DataAdapter As SqlClient.SqlDataAdapter = _
            objData.GetDataAdapter("Select ItemName, ItemNum From RevenueItems Where TaxType = 1 And Inactive = 0 " & AccPackageString & " Order By ItemName ASC", Nothing, Nothing, CommandType.Text, Nothing)
            DataAdapter.Fill(DT)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Returns every revenue group sorted by name, always preceded by a "None" row with ID 0.
    ''' </summary>
    Public Function GetRevenueGroupList() As DataTable
        Dim DT As New DataTable
        Try
            Dim objData As New IG_Data("")
            Dim StringCol As New DataColumn("RevenueGroup", GetType(System.String))
            Dim NumCol As New DataColumn("RevenueGroupID", GetType(System.Int32))
            DT.Columns.Add(StringCol)
            DT.Columns.Add(NumCol)
            Dim Dr As System.Data.DataRow = DT.NewRow
            ' Filled by position, which matches the order the two columns were added in.
            Dr(0) = "None"
            Dr(1) = 0
            DT.Rows.Add(Dr)
            Dim DataAdapter As SqlClient.SqlDataAdapter = _
            objData.GetDataAdapter("Select RevenueGroup, RevenueGroupID From RevenueGroup Order By RevenueGroup", Nothing, Nothing, CommandType.Text, Nothing)
            DataAdapter.Fill(DT)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return DT
    End Function
End Class
