Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DateCreated' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateCreatedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DateChanged' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateChangedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC1' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC2' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC3() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC3' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC4() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC4' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC5() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC5' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC6() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC6' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC7() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC7' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC8() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC8' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC9() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC9' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC9Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UC10() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC10' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC10Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UserName' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UserNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Password() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Password' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PasswordColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_PreferedContact() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferedContactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PreferedContact' in table 'Ev"& _ 
                            "entSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferedContactColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_Inactive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InactiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Inactive' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InactiveColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_DateInactive() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateInactiveColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DateInactive' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateInactiveColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_CustStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CustStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_CustStatus' in table 'EventSig"& _ 
                            "nUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CustStatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_SoldBy() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SoldBy' in table 'EventSignUp"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_AssignedTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_AssignedTo' in table 'EventSi"& _ 
                            "gnUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_BillManually() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_BillManuallyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_BillManually' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_BillManuallyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_PreferredPaymentMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredPaymentMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PreferredPaymentMethod' in tab"& _ 
                            "le 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredPaymentMethodColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_CreditRating() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CreditRatingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_CreditRating' in table 'Event"& _ 
                            "SignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CreditRatingColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_DBA() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DBAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DBA' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DBAColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_NoEmail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoEmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NoEmail' in table 'EventSignU"& _ 
                            "ps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoEmailColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_ImageURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ImageURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_ImageURL' in table 'EventSign"& _ 
                            "Ups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ImageURLColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_NoFax() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoFaxColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NoFax' in table 'EventSignUps"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoFaxColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_InheritAddressFrom() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritAddressFromColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_InheritAddressFrom' in table"& _ 
                            " 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritAddressFromColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_PreferredEmailType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredEmailTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PreferredEmailType' in table '"& _ 
                            "EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredEmailTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_InheritPhoneFrom() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritPhoneFromColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_InheritPhoneFrom' in table 'E"& _ 
                            "ventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritPhoneFromColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_NextContactDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NextContactDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NextContactDate' in table 'Eve"& _ 
                            "ntSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NextContactDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventSignUps_Profile_View_Profile_FD_RotateOrder() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FD_RotateOrderColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_FD_RotateOrder' in table 'Eve"& _ 
                            "ntSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FD_RotateOrderColumn) = value
            End Set
        End Property

    End Class

End Class
End Namespace
