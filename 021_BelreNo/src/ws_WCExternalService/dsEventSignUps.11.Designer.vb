Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_GLAccountNum() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_GLAccountNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_GLAccountNum' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_GLAccountNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_NormalBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_NormalBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_NormalBalance' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_NormalBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DuesType() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DuesTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DuesType' in table 'EventSignUp"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DuesTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DateCreated' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DateChanged' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DeferredRevenue() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DeferredRevenueColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DeferredRevenue' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DeferredRevenueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DebitAccount() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DebitAccountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DebitAccount' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DebitAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_CreditAccount() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CreditAccountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_CreditAccount' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CreditAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_CashBasis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CashBasisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_CashBasis' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CashBasisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_TaxType() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_TaxType' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_TaxPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_TaxPercent' in table 'EventSignUp"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_TaxFlatAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxFlatAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_TaxFlatAmount' in table 'EventSi"& _ 
                            "gnUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxFlatAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_Inactive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_InactiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Inactive' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_InactiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_Pledge() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_PledgeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Pledge' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_PledgeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_EventPriceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_EventPriceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_EventPriceID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_EventPriceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_EventID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_EventIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_EventID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_EventIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_DateCreated' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_DateChanged' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_ItemNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_ItemNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_UnitPrice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_BasePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_BasePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_BasePrice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_BasePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_FlatFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_FlatFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_FlatFee' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_FlatFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_Descr' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_AttendeesForItem() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_AttendeesForItemColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_AttendeesForItem' in table 'EventSignUps' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_AttendeesForItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_Taxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_Taxable' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_TaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_IsPublic' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_IsPublicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_IsSponsorShip() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_IsSponsorShipColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_IsSponsorShip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_IsSponsorShipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_MaxItemsAvail() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_MaxItemsAvailColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_MaxItemsAvail' in table 'EventSignUps' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_MaxItemsAvailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_InvoiceDateDue() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_InvoiceDateDueColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_InvoiceDateDue' in table 'EventSignUps' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_InvoiceDateDueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_ItemNum' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_ItemName' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_Descr' in table 'EventSignUps' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_UnitPrice' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_UnitPriceColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
