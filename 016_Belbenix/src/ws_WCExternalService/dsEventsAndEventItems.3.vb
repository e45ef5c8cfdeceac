' Wraps one row of the EventListAndEventItems table in typed properties, one per column. It is a
' partial DataRow class nested in the dsEventsAndEventItems DataSet. Every getter reads the
' untyped DataRow indexer using a column object held by the tableEventListAndEventItems field. It
' then casts the result to Integer, String, Date or Boolean, and rethrows any InvalidCastException
' as StrongTypingException. Every setter writes through the same indexer, so DataRow change
' tracking, column events and column constraints apply unchanged. No getter returns a default for
' a null cell, so callers must test the row's IsNull on the matching column before reading a
' column that may hold DBNull. The tableEventListAndEventItems field must be set before any
' property is used.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventsAndEventItems
        Inherits Global.System.Data.DataSet
        
        Partial Public Class EventListAndEventItemsRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' Integer view of the event id column. The getter casts the boxed cell value to
            ''' Integer. A DBNull cell cannot become Integer, so the cast throws and the Catch
            ''' rethrows a StrongTypingException with the original kept as InnerException. This
            ''' property does no range or uniqueness check.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EventId() As Integer
                Get
                    Try 
                        ' Me(column) is DataRow's indexer with DataRowVersion.Default. During an
                        ' edit opened by BeginEdit it returns the proposed value, otherwise the
                        ' current one. A deleted row throws DeletedRowInaccessibleException here,
                        ' which this Catch does not handle, so it reaches the caller unwrapped.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EventIdColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        ' Any InvalidCastException ends up here, not only one caused by DBNull. A
                        ' cell holding something VB cannot convert to Integer gets the same DBNull
                        ' wording, so read InnerException when diagnosing a failure.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventId' in table 'EventListAndEventItems' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writes through the DataRow indexer, which raises ColumnChanging and
                    ' ColumnChanged on the table. Outside BeginEdit, it also moves an Unchanged
                    ' row to Modified. Because value is typed Integer, this setter can never store
                    ' DBNull; clearing the cell needs the untyped indexer.
                    Me(Me.tableEventListAndEventItems.EventList_EventIdColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Start time kept as text rather than as a Date. No format is enforced by this
            ''' property, so whatever string is written is read back exactly as stored.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EventTime() As String
                Get
                    Try 
                        ' For a String target, VB's CType on a boxed DBNull throws
                        ' InvalidCastException rather than returning Nothing or an empty string.
                        ' That is what sends null cells into the Catch below.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EventTimeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventTime' in table 'EventListAndEventItems' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    ' No trimming or validation happens before the write. Any length limit comes
                    ' from the column's MaxLength, which the row enforces by throwing, not from
                    ' this setter.
                    Me(Me.tableEventListAndEventItems.EventList_EventTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' End time is also free text, like EventList_EventTime. Nothing here relates the two,
            ''' so ordering or duration checks require the caller to parse both strings.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EndTime() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EndTimeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The message is built from two literals split mid-word. At run time they
                        ' join into one sentence naming the column and the table.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EndTime' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_EndTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Date is a value type, so the getter has no Nothing to return for a missing date,
            ''' which is why a null cell surfaces as an exception. Check the row's IsNull on
            ''' EventList_EventDateColumn first when the date may be absent.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EventDate() As Date
                Get
                    Try 
                        ' Under Option Strict Off, CType to Date follows VB conversion rules. A
                        ' boxed Date passes straight through with its time-of-day part intact.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EventDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventDate' in table 'EventListAndEventItems' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    ' A Date carries a time of day, and nothing here truncates it to midnight. A
                    ' value with a nonzero time is stored as given.
                    Me(Me.tableEventListAndEventItems.EventList_EventDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' No check keeps this end date on or after EventList_EventDate. The two columns are
            ''' written independently, so a caller that needs that ordering must enforce it before
            ''' assigning.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EventEndDate() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EventEndDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventEndDate' in table 'EventListAndEventItems' is"& _ 
                                " DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_EventEndDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Event type kept as free text. No list of allowed values is checked here, so any
            ''' string written is stored and read back unchanged.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EventType() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EventTypeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventType' in table 'EventListAndEventItems' is D"& _ 
                                "BNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_EventTypeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Descr() As String
                Get
                    Try 
                        ' Returns the cell as stored. An empty description therefore comes back as
                        ' an empty String, which is distinct from a DBNull cell; a DBNull cell
                        ' throws instead.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_DescrColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Descr' in table 'EventListAndEventItems' is DBNu"& _ 
                                "ll.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_DescrColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' This property does not stamp the creation date itself. It holds whatever value was
            ''' loaded into the row or last assigned through the setter.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_DateCreated() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_DateCreatedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateCreated' in table 'EventListAndEventItems' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning here is an ordinary column change. On a row whose changes were
                    ' accepted earlier, RowState becomes Modified, so a later DataAdapter update
                    ' treats the row as changed like any other edit.
                    Me(Me.tableEventListAndEventItems.EventList_DateCreatedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' No setter in this class updates this column when another column changes. A caller
            ''' that wants it to track edits must assign it explicitly alongside the other changes.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_DateChanged() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_DateChangedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateChanged' in table 'EventListAndEventItems' is D"& _ 
                                "BNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_DateChangedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Location as free text, held apart from the structured address columns
            ''' EventList_Address1 through EventList_ZipExt. No setter keeps these columns
            ''' consistent with one another.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Location() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_LocationColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Location' in table 'EventListAndEventItems' is DB"& _ 
                                "Null.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_LocationColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Phone is kept as a String, so leading zeros, punctuation and extensions survive
            ''' round trips. No format is checked on read or write.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Phone() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_PhoneColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Phone' in table 'EventListAndEventItems' is DBNul"& _ 
                                "l.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_PhoneColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The address is stored as given, with no syntax validation before the write.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Email() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EmailColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Email' in table 'EventListAndEventItems' is DBNul"& _ 
                                "l.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_EmailColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_RelatedWebsite() As String
                Get
                    Try 
                        ' Returns the stored text without parsing it as a URI, so a malformed
                        ' value reads back without error.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_RelatedWebsiteColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_RelatedWebsite' in table 'EventListAndEventItems' "& _ 
                                "is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_RelatedWebsiteColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_EventName() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_EventNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' StrongTypingException derives from System.Data.DataException. Handlers
                        ' that catch DataException will see it, while handlers that catch only
                        ' InvalidCastException will not.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventName' in table 'EventListAndEventItems' is DB"& _ 
                                "Null.", e)
                    End Try
                End Get
                Set
                    ' The setter does not trim the name or reject an empty one; an empty String is
                    ' stored as a real value, not as null.
                    Me(Me.tableEventListAndEventItems.EventList_EventNameColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' No range check here, so zero or negative limits are stored as given. Nothing in this
            ''' class compares the limit with any count of attendees.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_MaxAttendees() As Integer
                Get
                    Try 
                        ' A null limit throws rather than reading as 0. Callers therefore cannot
                        ' mistake a missing limit for zero capacity unless they catch and
                        ' substitute a default themselves.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_MaxAttendeesColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MaxAttendees' in table 'EventListAndEventItems' is D"& _ 
                                "BNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_MaxAttendeesColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' First address line. Like the other text columns, a blank string reads back normally,
            ''' while a null cell throws on read.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Address1() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_Address1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address1' in table 'EventListAndEventItems' is DBNu"& _ 
                                "ll.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_Address1Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Address2() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_Address2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address2' in table 'EventListAndEventItems' is DBNu"& _ 
                                "ll.", e)
                    End Try
                End Get
                Set
                    ' Written independently of EventList_Address1, so a second line can be set
                    ' while the first is empty.
                    Me(Me.tableEventListAndEventItems.EventList_Address2Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_City() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_CityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_City' in table 'EventListAndEventItems' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Stored as plain text, with no lookup against any list of places.
                    Me(Me.tableEventListAndEventItems.EventList_CityColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' State kept as a String with no length or code check. Abbreviations and full names
            ''' are accepted alike by this setter.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_State() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_StateColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_State' in table 'EventListAndEventItems' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_StateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Keeping the postal code as a String preserves leading zeros that a numeric column
            ''' would lose. The extension is stored separately in EventList_ZipExt.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Zip() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_ZipColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Zip' in table 'EventListAndEventItems' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_ZipColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_ZipExt() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_ZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ZipExt' in table 'EventListAndEventItems' is DBNu"& _ 
                                "ll.", e)
                    End Try
                End Get
                Set
                    ' Written independently of EventList_Zip, so this setter does not prevent
                    ' setting an extension while the main code is null or empty.
                    Me(Me.tableEventListAndEventItems.EventList_ZipExtColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A DBNull cell throws on read instead of reading as False. A third "unknown" state
            ''' must therefore be detected with IsNull before this getter is called.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_OrgEvent() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_OrgEventColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_OrgEvent' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_OrgEventColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_IsPublic() As Boolean
                Get
                    Try 
                        ' VB's CType to Boolean would also convert a numeric value or
                        ' "True"/"False" text if such a value sat in the cell. A boxed Boolean is
                        ' returned directly.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_IsPublicColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_IsPublic' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_IsPublicColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Stored independently of EventList_IsPublic and EventList_Internal. Nothing in this
            ''' class stops several of these flags from being True at once.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_MembersOnly() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_MembersOnlyColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MembersOnly' in table 'EventListAndEventItems' is D"& _ 
                                "BNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_MembersOnlyColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Internal() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_InternalColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Internal' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    ' Writing the flag affects only this column. No other property value is
                    ' recomputed from it.
                    Me(Me.tableEventListAndEventItems.EventList_InternalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The setter accepts any Integer, including 0 and negative values. No lookup confirms
            ''' that the id refers to an existing record.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_ProfileID() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_ProfileIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProfileID' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_ProfileIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Setting this flag does not lock the row: every other setter in this class still
            ''' writes, whatever this flag holds.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_Closed() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_ClosedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Closed' in table 'EventListAndEventItems' is DBNul"& _ 
                                "l.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_ClosedColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_AssignedTo() As Integer
                Get
                    Try 
                        ' Same cast-and-wrap pattern as the other Integer columns. A null assignee
                        ' throws here rather than reading as 0.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_AssignedToColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AssignedTo' in table 'EventListAndEventItems' is DB"& _ 
                                "Null.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_AssignedToColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' No property in this class consults this flag, including
            ''' EventList_SpecialRegistrationURL and EventList_MaxAttendees. Each setter writes only
            ''' its own column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_DisableRegistration() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_DisableRegistrationColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DisableRegistration' in table 'EventListAndEventItem"& _ 
                                "s' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_DisableRegistrationColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_SendQuestionsToEmail() As String
                Get
                    Try 
                        ' Returns the address as stored. There is no fallback to EventList_Email
                        ' when this cell is empty or null.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_SendQuestionsToEmailColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SendQuestionsToEmail' in table 'EventListAndEventItem"& _ 
                                "s' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_SendQuestionsToEmailColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Kept as plain text; the value is neither parsed nor checked as a URI on read or
            ''' write.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_SpecialRegistrationURL() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_SpecialRegistrationURLColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SpecialRegistrationURL' in table 'EventListAndEventIt"& _ 
                                "ems' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_SpecialRegistrationURLColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_ProjectID() As Integer
                Get
                    Try 
                        ' A DBNull project id throws here, so rows with no project must be
                        ' filtered with IsNull before this getter is read.
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_ProjectIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProjectID' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_ProjectIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Not tied to the card acceptance flags that follow. A free event can still have
            ''' EventList_AcceptAmex, EventList_AcceptMasterCard or EventList_AcceptVisa set to
            ''' True, because each setter writes only its own column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_FreeEvent() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_FreeEventColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_FreeEvent' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_FreeEventColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_AcceptAmex() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptAmexColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptAmex' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    ' Each card flag is set on its own. Enabling one card type leaves the other
                    ' two card columns unchanged.
                    Me(Me.tableEventListAndEventItems.EventList_AcceptAmexColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_AcceptMasterCard() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptMasterCardColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        ' The message literal is split before "is DBNull."; the joined text still
                        ' names this column and the table in full.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptMasterCard' in table 'EventListAndEventItems' "& _ 
                                "is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventListAndEventItems.EventList_AcceptMasterCardColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventList_AcceptVisa() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptVisaColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptVisa' in table 'EventListAndEventItems' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    ' Like every setter here, this one writes a single column and returns.
                    ' Committing or undoing the change with AcceptChanges or RejectChanges is left
                    ' to whoever owns the row or dataset.
                    Me(Me.tableEventListAndEventItems.EventList_AcceptVisaColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
