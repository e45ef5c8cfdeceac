Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_AssignedToUserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToUserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_AssignedToUserName' in t"& _ 
                            "able 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToUserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SoldByUserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByUserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SoldByUserName' in table "& _ 
                            "'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByUserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_ReportName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_ReportName' in table 'EventSig"& _ 
                            "nUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ReportNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_FirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_FirstName' in table 'EventSignU"& _ 
                            "ps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_LastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_LastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_LastName' in table 'EventSignUp"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_MI() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_MI' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Prefix() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PrefixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Prefix' in table 'EventSignUps'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Suffix() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_SuffixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Suffix' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Address1' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Address2' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_City' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_State' in table 'EventSignUps' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Zip' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_ZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_ZipExt' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_County() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_County' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Country() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Country' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_RelationTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_RelationTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_RelationTitle' in table 'EventSig"& _ 
                            "nUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_RelationTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_PersonalTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PersonalTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_PersonalTitle' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PersonalTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_WorkPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_WorkPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_WorkPhone' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_HomePhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_HomePhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_HomePhone' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_HomePhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_CellPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CellPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_CellPhone' in table 'EventSignUp"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Ext() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Ext' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Fax' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Email' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Website() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_WebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Website' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_WebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Member() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MemberColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Member' in table 'EventSignUps' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MemberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_Prospect() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ProspectColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Prospect' in table 'EventSignUps'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ProspectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_MC_PhoneDefault() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PhoneDefaultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_PhoneDefault' in table 'EventSignU"& _ 
                            "ps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PhoneDefaultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_ProfileAddress_MailingAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingAddress1' in t"& _ 
                            "able 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_ProfileAddress_MailingAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingAddress2' in t"& _ 
                            "able 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_ProfileAddress_MailingCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingCity' in table '"& _ 
                            "EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_ProfileAddress_MailingState() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingState' in table "& _ 
                            "'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingStateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
