' Gives each row of the EventSignUps table in the dsEventSignUps dataset typed String and Boolean
' properties over a run of its profile, contact and address columns. Every property fetches its
' DataColumn from the row's tableEventSignUps field and goes through the DataRow indexer. These
' accessors therefore share the row's values, version handling, change tracking and events with
' untyped access to the same row. Getters cast the stored Object and turn the InvalidCastException
' raised for a DBNull cell into a StrongTypingException that names the column. Setters pass the
' value straight to the indexer, leaving type, length and constraint checks to the DataColumn and
' table.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventSignUps
        Inherits Global.System.Data.DataSet
        
        Partial Public Class EventSignUpsRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' Indexing by the DataColumn object instead of its name skips a name lookup, and the
            ''' DataRow indexer throws ArgumentException if that column does not belong to this
            ''' row's table. DebuggerNonUserCode makes a debugger with Just My Code enabled step
            ''' over the body, so a StrongTypingException thrown here shows up at the calling line.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Profile_AssignedToUserName() As String
                Get
                    ' Only a DBNull cell fails the cast. A stored empty string is returned as an
                    ' empty string, so a blank value and a missing one take different paths here.
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToUserNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The cast failure is kept as InnerException. Code that may meet a null
                        ' cell should test IsNull with the same DataColumn before reading rather
                        ' than catch this.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_AssignedToUserName' in tabl"& _ 
                                "e 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing through the indexer raises the table's ColumnChanging and
                    ' ColumnChanged events. Outside BeginEdit it also moves an Unchanged row to
                    ' Modified, which is what a later AcceptChanges or data adapter update acts
                    ' on.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToUserNameColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Profile_SoldByUserName() As String
                Get
                    ' With Option Strict Off, CType from Object uses the Visual Basic runtime
                    ' conversion, so a non-string value in the cell is turned into its text rather
                    ' than rejected. For example, a stored Integer 5 reads back as "5".
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByUserNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The message is fixed text naming the column and table, so it still shows
                        ' these names if the DataColumn's ColumnName is changed at run time. The &
                        ' only joins the two literal halves.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SoldByUserName' in table '"& _ 
                                "EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The setter takes a String, so clearing the cell to a database null has to go
                    ' through the row indexer with this same DataColumn and DBNull.Value.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByUserNameColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_ReportName() As String
                Get
                    ' The single-argument indexer reads the Default version: the proposed value
                    ' while BeginEdit is active, otherwise the current one. The value as loaded
                    ' needs the overload taking DataRowVersion.Original.
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ReportNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' Only InvalidCastException is wrapped. Reading a row whose RowState is
                        ' Deleted makes the indexer throw DeletedRowInaccessibleException, which
                        ' passes through this getter unchanged.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_ReportName' in table 'EventSign"& _ 
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Any String, including an empty one, is accepted here, and empty text stays
                    ' distinct from DBNull when read back.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ReportNameColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_FirstName() As String
                Get
                    Try 
                        ' StrongTypingException derives from DataException, so callers that
                        ' already catch DataException around dataset work also catch a null read
                        ' from here.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FirstNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_FirstName' in table 'EventSignUp"& _ 
                                "s' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' When the column's MaxLength is set, the DataColumn refuses a longer string
                    ' with ArgumentException and the cell keeps its previous value.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FirstNameColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_LastName() As String
                Get
                    Try 
                        ' No trimming happens on read or write, so surrounding spaces stored in
                        ' the cell come back exactly as stored.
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_MI() As String
                Get
                    Try 
                        ' Whatever length of string the column holds is returned whole, and
                        ' neither accessor checks the content.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MIColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_MI' in table 'EventSignUps' is"& _ 
                                " DBNull.", e)
                    End Try
                End Get
                Set
                    ' If the column is ReadOnly, the DataRow throws ReadOnlyException on this
                    ' assignment, since the setter adds no check of its own.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MIColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Prefix() As String
                Get
                    ' The Try covers just the indexer read and the cast, so a
                    ' StrongTypingException from here points at this one cell failing to become a
                    ' String.
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PrefixColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Prefix' in table 'EventSignUps' "& _ 
                                "is DBNull.", e)
                    End Try
                End Get
                Set
                    ' While the row is inside BeginEdit, this write lands in the proposed version
                    ' and constraint checks wait until EndEdit.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_PrefixColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Suffix() As String
                Get
                    Try 
                        ' A DBNull passed to the runtime String conversion raises
                        ' InvalidCastException, which is the exception the Catch below depends on
                        ' to detect a null cell.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_SuffixColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Suffix' in table 'EventSignUps' "& _ 
                                "is DBNull.", e)
                    End Try
                End Get
                Set
                    ' If the column is covered by a unique constraint and the dataset's
                    ' EnforceConstraints is on, writing a value already held by another row raises
                    ' ConstraintException.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_SuffixColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Address1() As String
                Get
                    Try 
                        ' Each address line is its own cell, so reading or writing this one never
                        ' touches Address2 or the mailing address columns.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Address1' in table 'EventSignUps'"& _ 
                                " is DBNull.", e)
                    End Try
                End Get
                Set
                    ' A string containing line breaks is stored as given, and the setter does not
                    ' split or join address lines.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address1Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Address2() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Address2' in table 'EventSignUps'"& _ 
                                " is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Leaving this property unset keeps the cell's previous value, including
                    ' DBNull, and reading it afterwards then throws.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_Address2Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_State() As String
                Get
                    Try 
                        ' Stored as text with no length or code check in either accessor, so any
                        ' string the column accepts, such as a full name or an abbreviation,
                        ' round-trips unchanged.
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Zip() As String
                Get
                    Try 
                        ' Held as a String, so leading zeros survive a round trip: assigning
                        ' "00123" reads back "00123", where a numeric type would have dropped
                        ' them.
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_ZipExt() As String
                Get
                    Try 
                        ' Kept in a column apart from the Zip value. Writing one leaves the other
                        ' as it was, so the two can be null independently.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_ZipExt' in table 'EventSignUps' is"& _ 
                                " DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ZipExtColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_County() As String
                Get
                    Try 
                        ' A DBNull County raises the exception even when Country is filled, since
                        ' each getter checks only its own cell.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountyColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_County' in table 'EventSignUps' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountyColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Country() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountryColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Country' in table 'EventSignUps' i"& _ 
                                "s DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CountryColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_RelationTitle() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_RelationTitleColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_RelationTitle' in table 'EventSign"& _ 
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The assignment boxes the String into the Object the indexer expects. The
                    ' DataColumn then converts it to its DataType and throws ArgumentException if
                    ' that fails.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_RelationTitleColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_WorkPhone() As String
                Get
                    Try 
                        ' Phone text is stored verbatim, with no digits stripped and no formatting
                        ' applied, so "555-0100" and "5550100" are different values to any
                        ' comparison on this column.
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_CellPhone() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CellPhoneColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_CellPhone' in table 'EventSignUps"& _ 
                                "' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_CellPhoneColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Ext() As String
                Get
                    Try 
                        ' Held apart from WorkPhone and HomePhone, and none of the phone setters
                        ' updates another phone column.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Ext' in table 'EventSignUps' is DB"& _ 
                                "Null.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ExtColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Fax() As String
                Get
                    Try 
                        ' On a row just created with NewRow and never assigned here, the read sees
                        ' the column's DefaultValue, which is DBNull unless the table sets
                        ' another, so it throws.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FaxColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Fax' in table 'EventSignUps' is D"& _ 
                                "BNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_FaxColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Email() As String
                Get
                    Try 
                        ' No address format is checked here, and any string reaching the setter is
                        ' handed to the DataColumn as is.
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
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Website() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_WebsiteColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Website' in table 'EventSignUps' i"& _ 
                                "s DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_WebsiteColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Unlike the String properties, this Boolean one has no null-friendly reading: a
            ''' DBNull cell raises StrongTypingException rather than reading as False.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Member() As Boolean
                Get
                    Try 
                        ' The runtime Boolean conversion also accepts numbers and text, so a cell
                        ' holding 0 reads False, any other number reads True, and the text "True"
                        ' reads True. DBNull and text it cannot parse fail.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MemberColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Member' in table 'EventSignUps' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Boolean is boxed before the indexer stores it. A DBNull can only be
                    ' written through the indexer directly, since a Boolean cannot hold it.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_MemberColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_Prospect() As Boolean
                Get
                    Try 
                        ' Read independently of Member. Both can be True, both False, or either
                        ' null, as the getters place no rule between them.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ProspectColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MC_Prospect' in table 'EventSignUps' i"& _ 
                                "s DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MC_ProspectColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MC_PhoneDefault() As String
                Get
                    Try 
                        ' Returns the stored text only, without resolving it against WorkPhone,
                        ' HomePhone or CellPhone, so any link between them is left to callers.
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
            
            ''' <summary>
            ''' The mailing address properties use their own DataColumns from tableEventSignUps,
            ''' distinct from the MC address ones above, so writing a mailing line leaves the MC
            ''' address unchanged.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_MailingAddress1() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingAddress1' in ta"& _ 
                                "ble 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress1Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_MailingAddress2() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingAddress2' in ta"& _ 
                                "ble 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingAddress2Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_MailingCity() As String
                Get
                    Try 
                        ' As with the other columns, a DBNull mailing city surfaces as
                        ' StrongTypingException, so test IsNull first when a row may have no
                        ' mailing address.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingCityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingCity' in table "& _ 
                                "'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingCityColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
                    ' This write goes through the same DataColumn checks as the MC state write,
                    ' but the two columns never share a value automatically.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingStateColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
