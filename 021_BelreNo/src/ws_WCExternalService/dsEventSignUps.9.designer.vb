Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_Options() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_OptionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Options' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_OptionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_DateCreated' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_DateChanged' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_ChangedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ChangedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ChangedBy' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_ChangedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_SoldBy() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_SoldByColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_SoldBy' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_SoldByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_ApplyDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ApplyDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ApplyDate' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_ApplyDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_ServicePeriod_StartPeriod() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_StartPeriodColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ServicePeriod_StartPeriod' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_StartPeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_ServicePeriod_EndPeriod() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_EndPeriodColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ServicePeriod_EndPeriod' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_EndPeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_CommissionPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_CommissionPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_CommissionPercent' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_CommissionPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_CommissionAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_CommissionAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_CommissionAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_CommissionAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_EventSignUpID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_EventSignUpIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_EventSignUpID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_EventSignUpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_BillingID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_BillingIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_BillingID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_BillingIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_PledgeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_PledgeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_PledgeID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_PledgeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PaymentAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PaymentAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PaymentAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LineItemAdjustmentAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.LineItemAdjustmentAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineItemAdjustmentAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.LineItemAdjustmentAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PaymentAdjustmentAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PaymentAdjustmentAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentAdjustmentAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PaymentAdjustmentAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AdjustedLineItemAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.AdjustedLineItemAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedLineItemAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.AdjustedLineItemAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AdjustedPaymentAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.AdjustedPaymentAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedPaymentAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.AdjustedPaymentAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AdjustedAmountDue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.AdjustedAmountDueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedAmountDue' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.AdjustedAmountDueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_InvoiceNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_InvoiceNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_InvoiceNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_InvoiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_InvoiceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceDate' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_InvoiceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_AmountPaid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_AmountPaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_AmountPaid' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_AmountPaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ProfileID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToAddress1' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToAddress2' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToCity' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToState() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToState' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToZip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_BillToZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_BillToZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToZipExt' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_BillToZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToAddress1' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToAddress2' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToCity' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToState() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToState' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToStateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
