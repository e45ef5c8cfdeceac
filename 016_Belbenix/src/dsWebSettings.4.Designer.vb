Option Strict Off
Option Explicit On

Partial Public Class dsWebSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebSettingsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AcceptVisa() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AcceptVisaColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AcceptVisa' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AcceptVisaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AcceptMastercard() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AcceptMastercardColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AcceptMastercard' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AcceptMastercardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AcceptAmex() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AcceptAmexColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AcceptAmex' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AcceptAmexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_AcceptJapaneseCC() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_AcceptJapaneseCCColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_AcceptJapaneseCC' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_AcceptJapaneseCCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECOM_TPNClientCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.ECOM_TPNClientCodeColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECOM_TPNClientCode' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.ECOM_TPNClientCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_AdminEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_AdminEmailColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_AdminEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_AdminEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_AdminPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_AdminPhoneColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_AdminPhone' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_AdminPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_InfoURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_InfoURLColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_InfoURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_InfoURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_ModuleName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_ModuleNameColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_ModuleName' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_ModuleNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_RequireApprovalOnSubmit() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_RequireApprovalOnSubmitColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_RequireApprovalOnSubmit' in table 'WebSettings' is DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_RequireApprovalOnSubmitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_RequireApprovalOnAllResponses() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_RequireApprovalOnAllResponsesColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_RequireApprovalOnAllResponses' in table 'WebSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_RequireApprovalOnAllResponsesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_AllowDocUpload() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_AllowDocUploadColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_AllowDocUpload' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_AllowDocUploadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_CategoryFreeForm() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_CategoryFreeFormColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_CategoryFreeForm' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_CategoryFreeFormColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BC_URL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BC_URLColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BC_URL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BC_URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EMAIL_UnsubscribeEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.EMAIL_UnsubscribeEmailColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMAIL_UnsubscribeEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.EMAIL_UnsubscribeEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FD_EmailMessage() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.FD_EmailMessageColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FD_EmailMessage' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.FD_EmailMessageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FD_MemberEmailMessage() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.FD_MemberEmailMessageColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FD_MemberEmailMessage' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.FD_MemberEmailMessageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BANNER_EnableRandomRotate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.BANNER_EnableRandomRotateColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANNER_EnableRandomRotate' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.BANNER_EnableRandomRotateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_EmailImage() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_EmailImageColumn),String)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_EmailImage' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_EmailImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_EmailForm() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_EmailFormColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_EmailForm' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_EmailFormColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_IncludeListingDescrInSearch() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_IncludeListingDescrInSearchColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_IncludeListingDescrInSearch' in table 'WebSettings' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_IncludeListingDescrInSearchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_AllowAnyActiveListingInDirectory() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_AllowAnyActiveListingInDirectoryColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_AllowAnyActiveListingInDirectory' in table 'WebSettings' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_AllowAnyActiveListingInDirectoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_IncludeBusinessListingInCategoryKeywordSearch() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_IncludeBusinessListingInCategoryKeywordSearchColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_IncludeBusinessListingInCategoryKeywordSearch' in table 'We"& _ 
                            "bSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_IncludeBusinessListingInCategoryKeywordSearchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPNShowCategory() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.CPNShowCategoryColumn),Boolean)
                Catch e as Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPNShowCategory' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.CPNShowCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSettingsTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.SettingsTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSettingsTypeNull()
            Me(Me.tableWebSettings.SettingsTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_HighlightBoxColorNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_HighlightBoxColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_HighlightBoxColorNull()
            Me(Me.tableWebSettings.DIR_HighlightBoxColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_FormatNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_FormatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_FormatNull()
            Me(Me.tableWebSettings.DIR_FormatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_MessageFontNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MessageFontColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_MessageFontNull()
            Me(Me.tableWebSettings.DIR_MessageFontColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_IRReportCodeNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_IRReportCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_IRReportCodeNull()
            Me(Me.tableWebSettings.DIR_IRReportCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_GenericAdBannerNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_GenericAdBannerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_GenericAdBannerNull()
            Me(Me.tableWebSettings.DIR_GenericAdBannerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_BorderNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_BorderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_BorderNull()
            Me(Me.tableWebSettings.DIR_BorderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_EmailFooterNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_EmailFooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_EmailFooterNull()
            Me(Me.tableWebSettings.DIR_EmailFooterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIR_MessagFontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MessagFontSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIR_MessagFontSizeNull()
            Me(Me.tableWebSettings.DIR_MessagFontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIRShowURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowURLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIRShowURLNull()
            Me(Me.tableWebSettings.DIRShowURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIRShowMessageNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowMessageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIRShowMessageNull()
            Me(Me.tableWebSettings.DIRShowMessageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIRShowEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIRShowEmailNull()
            Me(Me.tableWebSettings.DIRShowEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIRShowFaxNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIRShowFaxNull()
            Me(Me.tableWebSettings.DIRShowFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIRShowAllRepNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowAllRepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIRShowAllRepNull()
            Me(Me.tableWebSettings.DIRShowAllRepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIRShowRepPersonalEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowRepPersonalEmailColumn)
        End Function
        
    End Class
    
End Class
