Option Strict Off
Option Explicit On

Partial Public Class dsWebSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebSettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tableWebSettings As WebSettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebSettings = CType(Me.Table,WebSettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableWebSettings.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableWebSettings.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SettingsType() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.SettingsTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SettingsType' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.SettingsTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_HighlightBoxColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_HighlightBoxColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_HighlightBoxColor' in table 'WebSettings' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_HighlightBoxColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_Format() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_FormatColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_Format' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_FormatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MessageFont() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MessageFontColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MessageFont' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MessageFontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_IRReportCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_IRReportCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_IRReportCode' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_IRReportCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_GenericAdBanner() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_GenericAdBannerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_GenericAdBanner' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_GenericAdBannerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_Border() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_BorderColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_Border' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_BorderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_EmailFooter() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_EmailFooterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_EmailFooter' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_EmailFooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MessagFontSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MessagFontSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MessagFontSize' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MessagFontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowURL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowURLColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowMessage() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowMessageColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowMessage' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowMessageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowEmail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowEmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowFax() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowFaxColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowFax' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowAllRep() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowAllRepColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowAllRep' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowAllRepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowRepPersonalEmail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowRepPersonalEmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowRepPersonalEmail' in table 'WebSettings' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowRepPersonalEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowMapLink() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowMapLinkColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowMapLink' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowMapLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowMemberSince() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowMemberSinceColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowMemberSince' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowMemberSinceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowNewMemIconDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowNewMemIconDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowNewMemIconDays' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowNewMemIconDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_RotateMembers() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_RotateMembersColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_RotateMembers' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_RotateMembersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowPhone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowPhoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowPhone' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowPhone2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowPhone2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowPhone2' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowPhone2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowAllCategories() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowAllCategoriesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowAllCategories' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowAllCategoriesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIRShowMainRepOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIRShowMainRepOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIRShowMainRepOnly' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIRShowMainRepOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_HyperlinkMainRepEmail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_HyperlinkMainRepEmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_HyperlinkMainRepEmail' in table 'WebSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_HyperlinkMainRepEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_NewForDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_NewForDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_NewForDays' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_NewForDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_NewIconURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_NewIconURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_NewIconURL' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_NewIconURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_NewIconImageName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_NewIconImageNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_NewIconImageName' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_NewIconImageNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MemberWebSiteTarget() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MemberWebSiteTargetColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MemberWebSiteTarget' in table 'WebSettings' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MemberWebSiteTargetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MapImage() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MapImageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MapImage' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MapImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MapFormat() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MapFormatColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MapFormat' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MapFormatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MapFormatLegacyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MapFormatLegacyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MapFormatLegacyCode' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MapFormatLegacyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_MinReferralsForReport() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_MinReferralsForReportColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_MinReferralsForReport' in table 'WebSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_MinReferralsForReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIR_DefaultReferralReportDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.DIR_DefaultReferralReportDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIR_DefaultReferralReportDays' in table 'WebSettings' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.DIR_DefaultReferralReportDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_AdminEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_AdminEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_AdminEmail' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_AdminEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MO_AdminPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebSettings.MO_AdminPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MO_AdminPhone' in table 'WebSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebSettings.MO_AdminPhoneColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
