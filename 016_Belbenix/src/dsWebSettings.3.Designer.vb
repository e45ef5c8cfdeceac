Option Strict Off
Option Explicit On


Partial Public Class dsWebSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebSettingsRow
        Inherits Global.System.Data.DataRow 
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_InfoURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_InfoURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_InfoURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_InfoURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_PaymentNotifyEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_PaymentNotifyEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_PaymentNotifyEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_PaymentNotifyEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_LogoURLGoodMembers() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_LogoURLGoodMembersColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_LogoURLGoodMembers' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_LogoURLGoodMembersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_LogoURLBadMembers() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_LogoURLBadMembersColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_LogoURLBadMembers' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_LogoURLBadMembersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_KeepLoginCookieDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_KeepLoginCookieDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_KeepLoginCookieDays' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_KeepLoginCookieDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_EnableWhosWho() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_EnableWhosWhoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_EnableWhosWho' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_EnableWhosWhoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_EnableMOCalendar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_EnableMOCalendarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_EnableMOCalendar' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_EnableMOCalendarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_EnableNews() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_EnableNewsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_EnableNews' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_EnableNewsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_AllowProfileUpdate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_AllowProfileUpdateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_AllowProfileUpdate' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_AllowProfileUpdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_AllowCouponUpdate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_AllowCouponUpdateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_AllowCouponUpdate' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_AllowCouponUpdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_AllowDuesPayOnline() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_AllowDuesPayOnlineColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_AllowDuesPayOnline' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_AllowDuesPayOnlineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_PortalMessage() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_PortalMessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_PortalMessage' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_PortalMessageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPN_ModuleName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPN_ModuleNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPN_ModuleName' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPN_ModuleNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPN_AdminEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPN_AdminEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPN_AdminEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPN_AdminEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPN_AdminPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPN_AdminPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPN_AdminPhone' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPN_AdminPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPN_InfoURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPN_InfoURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPN_InfoURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPN_InfoURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPN_ApprovalRequired() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPN_ApprovalRequiredColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPN_ApprovalRequired' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPN_ApprovalRequiredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPN_Icon() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPN_IconColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPN_Icon' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPN_IconColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_AdminEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_AdminEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_AdminEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_AdminEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_AdminPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_AdminPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_AdminPhone' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_AdminPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_InfoURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_InfoURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_InfoURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_InfoURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_AllowEventCategorySelect() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_AllowEventCategorySelectColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_AllowEventCategorySelect' in table 'WebSettings' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_AllowEventCategorySelectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_AllowEventSponsorSelect() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_AllowEventSponsorSelectColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_AllowEventSponsorSelect' in table 'WebSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_AllowEventSponsorSelectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_AllowUsersToAcceptReg() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_AllowUsersToAcceptRegColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_AllowUsersToAcceptReg' in table 'WebSettings' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_AllowUsersToAcceptRegColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_AllowUsersToSetRelLink() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_AllowUsersToSetRelLinkColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_AllowUsersToSetRelLink' in table 'WebSettings' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_AllowUsersToSetRelLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_SendUserEventApprovalEmail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_SendUserEventApprovalEmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_SendUserEventApprovalEmail' in table 'WebSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_SendUserEventApprovalEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_NotifyCalAdminOnSubmit() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_NotifyCalAdminOnSubmitColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_NotifyCalAdminOnSubmit' in table 'WebSettings' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_NotifyCalAdminOnSubmitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMCAL_SubmitLoginsForApproval() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.COMCAL_SubmitLoginsForApprovalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMCAL_SubmitLoginsForApproval' in table 'WebSettings' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.COMCAL_SubmitLoginsForApprovalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AdminEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AdminEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AdminEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AdminEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AdminPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AdminPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AdminPhone' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AdminPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_InfoURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_InfoURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_InfoURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_InfoURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_Password() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_Password' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_CCEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_CCEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_CCEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_CCEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AllowCanadaShipping() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AllowCanadaShippingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AllowCanadaShipping' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AllowCanadaShippingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AllowUSMBShipping() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AllowUSMBShippingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AllowUSMBShipping' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AllowUSMBShippingColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
