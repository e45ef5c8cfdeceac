Option Strict Off
Option Explicit On

Partial Public Class dsAttendeesAndProfiles
    Inherits Global.System.Data.DataSet

    Partial Public Class CommitteeMeetingAttendeeRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Mi() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.MiColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mi' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.MiColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Prefix() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.PrefixColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Prefix' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.PrefixColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Suffix() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.SuffixColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suffix' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.SuffixColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.TitleColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.Address1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.Address1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.Address2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.Address2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.CityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.StateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ZipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property ZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipExt' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ZipExtColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property County() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.CountyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'County' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.CountyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Country() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.CountryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Country' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.CountryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property WorkPhone() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.WorkPhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkPhone' in table 'CommitteeMeetingAttendee' is DBNull.",
                                                                       e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.WorkPhoneColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property PhoneDefault() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.PhoneDefaultColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneDefault' in table 'CommitteeMeetingAttendee' is DBNull.",
                                                                       e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.PhoneDefaultColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property HomePhone() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.HomePhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HomePhone' in table 'CommitteeMeetingAttendee' is DBNull.",
                                                                       e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.HomePhoneColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property CellPhone() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.CellPhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CellPhone' in table 'CommitteeMeetingAttendee' is DBNull.",
                                                                       e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.CellPhoneColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Ext() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Ext' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ExtColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Fax() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.FaxColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Fax' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.FaxColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Email' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.EmailColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Website() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.WebsiteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Website' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.WebsiteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Member() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.MemberColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Member' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.MemberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Prospect() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ProspectColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Prospect' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ProspectColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Employee() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.EmployeeColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Employee' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.EmployeeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Vendor() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.VendorColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Vendor' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.VendorColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property ReportName() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ReportNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'ReportName' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ReportNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property ASF() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ASFColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'ASF' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ASFColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property EmployeesFT() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.EmployeesFTColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'EmployeesFT' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.EmployeesFTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property EmployeesPT() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.EmployeesPTColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'EmployeesPT' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.EmployeesPTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property NAICSCode() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.NAICSCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'NAICSCode' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.NAICSCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property SicCode() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.SicCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'SicCode' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.SicCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Referredby() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.ReferredbyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Referredby' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.ReferredbyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property SalFormal() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.SalFormalColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'SalFormal' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.SalFormalColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property SalInformal() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.SalInformalColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'SalInformal' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.SalInformalColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property SalMailLabel() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.SalMailLabelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'SalMailLabel' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.SalMailLabelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Sal4() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.Sal4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Sal4' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.Sal4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Sal5() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.Sal5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Sal5' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.Sal5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property Sal6() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeetingAttendee.Sal6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(
                        "The value for column 'Sal6' in table 'CommitteeMeetingAttendee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeetingAttendee.Sal6Column) = value
            End Set
        End Property

    End Class

End Class
