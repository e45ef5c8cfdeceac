Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        Private tableEventSignUps As EventSignUpsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Amount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Quantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_QuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Quantity' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_OrgInd() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_OrgIndColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_OrgInd' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_OrgIndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_OrgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_OrgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_OrgName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_OrgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Title() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Title' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_NameOnCard() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_NameOnCardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_NameOnCard' in table 'EventSignUps' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_NameOnCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_BillingAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_BillingAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_BillingAddress' in table 'EventSignUps' is DBN"& _
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_BillingAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_City' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_State' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_Zip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_ZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_CardNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_CardNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_CardNumber' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_CardNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_SecurityCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_SecurityCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_SecurityCode' in table 'EventSignUps' is DBNul"& _
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_SecurityCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_MonthExpire() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_MonthExpireColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_MonthExpire' in table 'EventSignUps' is DBNull"& _
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_MonthExpireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_YearExpire() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_YearExpireColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_YearExpire' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_YearExpireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CC_TypeOfCard() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CC_TypeOfCardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CC_TypeOfCard' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CC_TypeOfCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_PaymentOption() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_PaymentOptionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_PaymentOption' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_PaymentOptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_PaymentTypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_PaymentTypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_PaymentTypeID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_PaymentTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_CheckNum() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_CheckNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_CheckNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_CheckNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_RefNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_RefNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_RefNo' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_RefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_SignUpDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_SignUpDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_SignUpDate' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_SignUpDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_ProfileId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ProfileIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_ProfileId' in table 'EventSign"& _
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ProfileIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_OrgInd() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_OrgIndColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_OrgInd' in table 'EventSignUps'"& _
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_OrgIndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_OrgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_OrgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_OrgName' in table 'EventSignUp"& _
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_OrgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_FirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_FirstName' in table 'EventSignUp"& _
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_LastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_LastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_LastName' in table 'EventSignUp"& _
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Mi() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_MiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Mi' in table 'EventSignUps' is"& _
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_MiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Prefix() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PrefixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Prefix' in table 'EventSignUps' "& _
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Suffix() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SuffixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Suffix' in table 'EventSignUps' "& _
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Title() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Title' in table 'EventSignUps' is"& _
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Address1' in table 'EventSignUp"& _
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Address2' in table 'EventSignUp"& _
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_City' in table 'EventSignUps' i"& _
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_State' in table 'EventSignUps' i"& _
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Zip' in table 'EventSignUps' is "& _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ZipColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
