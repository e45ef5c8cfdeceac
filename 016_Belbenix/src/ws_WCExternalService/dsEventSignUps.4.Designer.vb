Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_ZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_ZipExt' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_County() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CountyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_County' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CountyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Country() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Country' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_WorkPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_WorkPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_WorkPhone' in table 'EventSignUps' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_PhoneDefault() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PhoneDefaultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PhoneDefault' in table 'EventSignUp"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PhoneDefaultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_HomePhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_HomePhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_HomePhone' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_HomePhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_CellPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CellPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_CellPhone' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Ext() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Ext' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Fax' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Email' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Website() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_WebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Website' in table 'EventSignUps' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_WebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Member() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_MemberColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Member' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_MemberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Prospect() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ProspectColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Prospect' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ProspectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Employee() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmployeeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Employee' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmployeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Vendor() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_VendorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Vendor' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_VendorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_ReportName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_ReportName' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ReportNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_ASF() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ASFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_ASF' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ASFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_EmployeesFT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmployeesFTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_EmployeesFT' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmployeesFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_EmployeesPT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmployeesPTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_EmployeesPT' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_EmployeesPTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_NAICSCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NAICSCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NAICSCode' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NAICSCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SicCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SicCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SicCode' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SicCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Referredby() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ReferredbyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Referredby' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ReferredbyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SalFormal() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SalFormalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SalFormal' in table 'EventSignUps' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SalFormalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SalInformal() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SalInformalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SalInformal' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SalInformalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SalMailLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SalMailLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SalMailLabel' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SalMailLabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Sal4() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Sal4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Sal4' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Sal4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Sal5() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Sal5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Sal5' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Sal5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Sal6() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Sal6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Sal6' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Sal6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Gender() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Gender' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SSN() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SSNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SSN' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SSNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_TaxID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_TaxIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_TaxID' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_TaxIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_BirthDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_BirthDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_BirthDate' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_BirthDateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
