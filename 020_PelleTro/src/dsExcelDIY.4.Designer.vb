Option Strict Off
Option Explicit On

Partial Public Class dsExcelDIY
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProfilesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2First() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Contact2FirstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2First' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2FirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2MI() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact2MIColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2MI' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2MIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2Last() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Contact2LastColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2Last' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2LastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2Suffix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact2SuffixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2Suffix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2Title() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Contact2TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2Title' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2EMail() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Contact2EMailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2EMail' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2EMailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2WorkPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Contact2WorkPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2WorkPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2CellPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact2CellPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2CellPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3Prefix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3PrefixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3Prefix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3PrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3First() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3FirstColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3First' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3FirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3MI() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3MIColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3MI' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3MIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3Last() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3LastColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3Last' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3LastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3Suffix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3SuffixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3Suffix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3Title() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3TitleColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3Title' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3EMail() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3EMailColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3EMail' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3EMailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3WorkPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3WorkPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3WorkPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact3CellPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact3CellPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact3CellPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact3CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4Prefix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4PrefixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4Prefix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4PrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4First() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4FirstColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4First' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4FirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4MI() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4MIColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4MI' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4MIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4Last() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4LastColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4Last' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4LastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4Suffix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4SuffixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4Suffix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4Title() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4TitleColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4Title' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4EMail() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4EMailColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4EMail' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4EMailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4WorkPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4WorkPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4WorkPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact4CellPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact4CellPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact4CellPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact4CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5Prefix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5PrefixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5Prefix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5PrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5First() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5FirstColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5First' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5FirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5MI() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5MIColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5MI' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5MIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5Last() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5LastColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5Last' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5LastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5Suffix() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5SuffixColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5Suffix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5Title() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5TitleColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5Title' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5EMail() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5EMailColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5EMail' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5EMailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5WorkPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5WorkPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5WorkPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact5CellPhone() As Object
            Get
                Try 
                    Return Me(Me.tableProfiles.Contact5CellPhoneColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact5CellPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact5CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Billing1BaseFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Billing1BaseFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Billing1BaseFee' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Billing1BaseFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Invoice1Number() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Invoice1NumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice1Number' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Invoice1NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Invoice1Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Invoice1DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice1Description' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Invoice1DescriptionColumn) = value
            End Set
        End Property
        
    End Class
End Class
