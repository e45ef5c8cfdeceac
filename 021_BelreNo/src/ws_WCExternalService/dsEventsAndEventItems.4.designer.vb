Namespace ws_WCExternalService
Partial Public Class dsEventsAndEventItems
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventListAndEventItemsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AcceptVisa() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptVisaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptVisa' in table 'EventListAndEventItems' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AcceptVisaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AcceptDiscover() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptDiscoverColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptDiscover' in table 'EventListAndEventItem"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AcceptDiscoverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AcceptBillSignUp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptBillSignUpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptBillSignUp' in table 'EventListAndEventItem"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AcceptBillSignUpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AcceptPayAtDoor() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptPayAtDoorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptPayAtDoor' in table 'EventListAndEventItems"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AcceptPayAtDoorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_MapLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_MapLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MapLink' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_MapLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_WeatherLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_WeatherLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_WeatherLink' in table 'EventListAndEventItems' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_WeatherLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EntityID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EntityIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EntityID' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EntityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_EventPriceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_EventPriceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_EventPriceID' in table 'EventListAndEventItems' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_EventPriceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_EventID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_EventIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_EventID' in table 'EventListAndEventItems' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_EventIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_DateCreated' in table 'EventListAndEventItems' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_DateChanged' in table 'EventListAndEventItems' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_ItemNum' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_ItemNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_UnitPrice' in table 'EventListAndEventItems' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_BasePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_BasePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_BasePrice' in table 'EventListAndEventItems' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_BasePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_FlatFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_FlatFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_FlatFee' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_FlatFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_Descr' in table 'EventListAndEventItems' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_AttendeesForItem() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_AttendeesForItemColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_AttendeesForItem' in table 'EventListAndEventItem"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_AttendeesForItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_Taxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_Taxable' in table 'EventListAndEventItems' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_TaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_IsPublic' in table 'EventListAndEventItems' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_IsPublicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_IsSponsorShip() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_IsSponsorShipColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_IsSponsorShip' in table 'EventListAndEventItems' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_IsSponsorShipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_MaxItemsAvail() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_MaxItemsAvailColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_MaxItemsAvail' in table 'EventListAndEventItems' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_MaxItemsAvailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_InvoiceDateDue() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_InvoiceDateDueColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_InvoiceDateDue' in table 'EventListAndEventItems' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_InvoiceDateDueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_ItemNum' in table 'EventListAndEventIt"& _ 
                            "ems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_ItemNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_ItemName' in table 'EventListAndEventIt"& _ 
                            "ems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_Descr' in table 'EventListAndEventItem"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_UnitPrice' in table 'EventListAndEventIt"& _ 
                            "ems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_Taxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_Taxable' in table 'EventListAndEventIte"& _ 
                            "ms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_TaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_BasePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_BasePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_BasePrice' in table 'EventListAndEventIt"& _ 
                            "ems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_BasePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_FlatFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_FlatFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_FlatFee' in table 'EventListAndEventIte"& _ 
                            "ms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_FlatFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_GLAccountNum() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_GLAccountNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_GLAccountNum' in table 'EventListAndEve"& _ 
                            "ntItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_GLAccountNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_NormalBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_NormalBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_NormalBalance' in table 'EventListAndEve"& _ 
                            "ntItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_NormalBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_DuesType() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DuesTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_DuesType' in table 'EventListAndEventIte"& _ 
                            "ms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DuesTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_DateCreated' in table 'EventListAndEve"& _ 
                            "ntItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventPrice_RevenueItem_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_DateChanged' in table 'EventListAndEven"& _ 
                            "tItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventPrice_RevenueItem_DateChangedColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
