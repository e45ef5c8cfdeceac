Option Strict Off
Option Explicit On

Partial Public Class dsExcelDIY
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProfilesRow
        Inherits Global.System.Data.DataRow
        
        Private tableProfiles As ProfilesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Billing1Type() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Billing1TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Billing1Type' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Billing1TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Billing1MonthNumber() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Billing1MonthNumberColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Billing1MonthNumber' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Billing1MonthNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Billing1BillManually() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Billing1BillManuallyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Billing1BillManually' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Billing1BillManuallyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BusinessDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.BusinessDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessDescription' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.BusinessDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PrimaryCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.PrimaryCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryCategory' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.PrimaryCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Category2() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Category2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category2' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Category2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Category3() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Category3Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category3' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Category3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Category4() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Category4Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category4' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Category4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Category5() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Category5Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category5' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Category5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode1() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode1' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode2() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode2' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode3() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode3Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode3' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode4() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode4Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode4' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode5() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode5Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode5' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode6() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode6Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode6' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode7() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode7Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode7' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode8() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode8Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode8' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode9() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode9Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode9' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AffCode10() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.AffCode10Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode10' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.AffCode10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom1() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom1' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom2() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom2Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom2' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom3() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom3Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom3' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom4() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom4Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom4' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom5() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom5Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom5' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom6() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom6Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom6' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom7() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom7Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom7' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom8() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom8Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom8' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom9() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom9Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom9' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Custom10() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Custom10Column),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom10' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Custom10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactPrefix() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactPrefixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactPrefix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactPrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactFirst() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactFirstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactFirst' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactFirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactMI() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactMIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactMI' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactMIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactLast() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactLastColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactLast' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactLastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactSuffix() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactSuffixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactSuffix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactSuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactTitle' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactEMail() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactEMailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactEMail' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactEMailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactWorkPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactWorkPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactWorkPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactWorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MainContactCellPhone() As Object
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.MainContactCellPhoneColumn),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContactCellPhone' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.MainContactCellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Contact2Prefix() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfiles.Contact2PrefixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact2Prefix' in table 'Profiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfiles.Contact2PrefixColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
