Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToZip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipToZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipToZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToZipExt' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipToZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Attention() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_AttentionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Attention' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_AttentionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DateDue() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DateDueColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateDue' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DateDueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Terms() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_TermsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Terms' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_TermsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_PO() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_POColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_PO' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_POColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Rep() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_RepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Rep' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_RepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShipVia() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShipViaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipVia' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShipViaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DiscountType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DiscountTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DiscountType' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DiscountTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DiscountAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DiscountAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DiscountAmount' in table 'EventSignUps' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DiscountAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_TaxType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_TaxTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_TaxType' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_TaxTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_TaxAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_TaxAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_TaxAmount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_TaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ShippingCost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ShippingCostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShippingCost' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ShippingCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_TotalCost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_TotalCostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_TotalCost' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_TotalCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ReferenceNum() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ReferenceNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ReferenceNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ReferenceNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Memo() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_MemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Memo' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_MemoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_CustComments() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_CustCommentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_CustComments' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_CustCommentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateCreated' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateChanged' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_ChangedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_ChangedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ChangedBy' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_ChangedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Posted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_PostedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Posted' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_PostedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DatePosted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DatePostedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DatePosted' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DatePostedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Batch_Creation() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_Batch_CreationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Batch_Creation' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_Batch_CreationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_Batch_Posting() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_Batch_PostingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Batch_Posting' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_Batch_PostingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_InvoiceSent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_InvoiceSentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceSent' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_InvoiceSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_DateSent() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_DateSentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateSent' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_DateSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_SentBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_SentByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_SentBy' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_SentByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invoice_CollectionRep() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Invoice_CollectionRepColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_CollectionRep' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Invoice_CollectionRepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_ItemNum' in table 'EventSignUps'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_ItemName' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Descr' in table 'EventSignUps' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_UnitPrice' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_Taxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Taxable' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_BasePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_BasePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_BasePrice' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_BasePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_FlatFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_FlatFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_FlatFee' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_FlatFeeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
