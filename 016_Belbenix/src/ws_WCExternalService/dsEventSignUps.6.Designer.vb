Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_State' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Zip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_ZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_ZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_ZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ZipExt' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_ZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_OrgEvent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_OrgEventColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_OrgEvent' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_OrgEventColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_IsPublic' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_IsPublicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_MembersOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_MembersOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MembersOnly' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_MembersOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Internal() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_InternalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Internal' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_InternalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProfileID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Closed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_ClosedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Closed' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_ClosedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AssignedTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AssignedToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AssignedTo' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AssignedToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_DisableRegistration() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_DisableRegistrationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DisableRegistration' in table 'EventSignUps' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_DisableRegistrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_SendQuestionsToEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_SendQuestionsToEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SendQuestionsToEmail' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_SendQuestionsToEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_SpecialRegistrationURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_SpecialRegistrationURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SpecialRegistrationURL' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_SpecialRegistrationURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_ProjectID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_ProjectIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProjectID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_ProjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_FreeEvent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_FreeEventColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_FreeEvent' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_FreeEventColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptAmex() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AcceptAmexColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptAmex' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AcceptAmexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptMasterCard() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AcceptMasterCardColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptMasterCard' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AcceptMasterCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptVisa() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AcceptVisaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptVisa' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AcceptVisaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptDiscover() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AcceptDiscoverColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptDiscover' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AcceptDiscoverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptBillSignUp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AcceptBillSignUpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptBillSignUp' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AcceptBillSignUpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptPayAtDoor() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_AcceptPayAtDoorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptPayAtDoor' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_AcceptPayAtDoorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_MapLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_MapLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MapLink' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_MapLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_WeatherLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_WeatherLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_WeatherLink' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_WeatherLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EntityID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventList_EntityIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EntityID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventList_EntityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_LineItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_LineItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_LineItemID' in table 'EventSignUps' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_LineItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_InvoiceNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_InvoiceNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_InvoiceNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_InvoiceNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_Item() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Item' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_ItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ItemNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_ItemNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_UnitPrice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_Quantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_QuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Quantity' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_BasePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_BasePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_BasePrice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_BasePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_FlatFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_FlatFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_FlatFee' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_FlatFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Descr' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Amount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_Taxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Taxable' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_TaxableColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
