Option Strict Off
Option Explicit On

Namespace dsPaymentSelector2TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Payment_ViewTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Payment_View"
            tableMapping.ColumnMappings.Add("Profile_View_Profile_ReportName", "Profile_View_Profile_ReportName")
            tableMapping.ColumnMappings.Add("InvoicePayments_PaymentDate", "InvoicePayments_PaymentDate")
            tableMapping.ColumnMappings.Add("PaymentTypes_PaymentType", "PaymentTypes_PaymentType")
            tableMapping.ColumnMappings.Add("InvoicePayments_Amount", "InvoicePayments_Amount")
            tableMapping.ColumnMappings.Add("RevenueItems_ItemName", "RevenueItems_ItemName")
            tableMapping.ColumnMappings.Add("InvoicePayments_PaymentSource", "InvoicePayments_PaymentSource")
            tableMapping.ColumnMappings.Add("InvoicePayments_CheckNum", "InvoicePayments_CheckNum")
            tableMapping.ColumnMappings.Add("InvoicePayments_ProfileID", "InvoicePayments_ProfileID")
            tableMapping.ColumnMappings.Add("InvoicePayments_Refno", "InvoicePayments_Refno")
            tableMapping.ColumnMappings.Add("InvoicePayments_Posted", "InvoicePayments_Posted")
            tableMapping.ColumnMappings.Add("InvoicePayments_DatePosted", "InvoicePayments_DatePosted")
            tableMapping.ColumnMappings.Add("InvoicePayments_Batch_Creation", "InvoicePayments_Batch_Creation")
            tableMapping.ColumnMappings.Add("InvoicePayments_Batch_Posting", "InvoicePayments_Batch_Posting")
            tableMapping.ColumnMappings.Add("InvoicePayments_PaymentID", "InvoicePayments_PaymentID")
            tableMapping.ColumnMappings.Add("InvoicePayments_PaymentHeaderID", "InvoicePayments_PaymentHeaderID")
            tableMapping.ColumnMappings.Add("InvoicePayments_InvoiceNumber", "InvoicePayments_InvoiceNumber")
            tableMapping.ColumnMappings.Add("InvoicePayments_InvoiceLineItemID", "InvoicePayments_InvoiceLineItemID")
            tableMapping.ColumnMappings.Add("InvoicePayments_AppliedFromUnappliedPaymentID", "InvoicePayments_AppliedFromUnappliedPaymentID")
            tableMapping.ColumnMappings.Add("InvoicePayments_ApplyDate", "InvoicePayments_ApplyDate")
            tableMapping.ColumnMappings.Add("InvoicePayments_PaymentTypeID", "InvoicePayments_PaymentTypeID")
            tableMapping.ColumnMappings.Add("PaymentTypes_CreditCardType", "PaymentTypes_CreditCardType")
            tableMapping.ColumnMappings.Add("Invoice_InvoiceNum", "Invoice_InvoiceNum")
            tableMapping.ColumnMappings.Add("Invoice_InvoiceDate", "Invoice_InvoiceDate")
            tableMapping.ColumnMappings.Add("InvoiceLineItem_ApplyDate", "InvoiceLineItem_ApplyDate")
            tableMapping.ColumnMappings.Add("InvoicePayments_ChangedBy", "InvoicePayments_ChangedBy")
            tableMapping.ColumnMappings.Add("PaymentHeader_CC_TypeOfCard", "PaymentHeader_CC_TypeOfCard")
            tableMapping.ColumnMappings.Add("ARB", "ARB")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.cwtdbConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Profile_View_Profile_ReportName, InvoicePayments_PaymentDate, PaymentType"& _ 
                "s_PaymentType, InvoicePayments_Amount, RevenueItems_ItemName, InvoicePayments_P"& _ 
                "aymentSource, InvoicePayments_CheckNum, InvoicePayments_ProfileID, InvoicePaymen"& _ 
                "ts_Refno, InvoicePayments_Posted, InvoicePayments_DatePosted, InvoicePayments_B"& _ 
                "atch_Creation, InvoicePayments_Batch_Posting, InvoicePayments_PaymentID, InvoicePa"& _ 
                "yments_PaymentHeaderID, InvoicePayments_InvoiceNumber, InvoicePayments_InvoiceLi"& _ 
                "neItemID, InvoicePayments_AppliedFromUnappliedPaymentID, InvoicePayments_ApplyDa"& _ 
                "te, InvoicePayments_PaymentTypeID, PaymentTypes_CreditCardType, Invoice_InvoiceNu"& _ 
                "m, Invoice_InvoiceDate, InvoiceLineItem_ApplyDate, InvoicePayments_ChangedBy, P"& _ 
                "aymentHeader_CC_TypeOfCard FROM Payment_View"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsPaymentSelector2.Payment_ViewDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsPaymentSelector2.Payment_ViewDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsPaymentSelector2.Payment_ViewDataTable = New dsPaymentSelector2.Payment_ViewDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
