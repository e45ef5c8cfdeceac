' Gives typed access to a DataSet table of event sign-up records: it creates rows, removes them,
' re-raises row change notifications as typed events, and reads and writes each column as a CLR
' type. The table builds its rows through NewRowFromBuilder, so every row it holds is an
' EventSignUpsRow. Each row caches its owning typed table and reaches that table's column objects
' from its property accessors. Property setters write through the DataRow indexer, which leads to
' the base table's change notifications; the overrides here forward those as typed events carrying
' the row and the action. GetTypedTableSchema builds the XML schema type for the table and adds
' the dataset's schema to a schema set unless a matching one is already there.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventSignUps
        Inherits Global.System.Data.DataSet
        
        Partial Public Class EventSignUpsDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable
            
            ''' <summary>
            ''' Returns a detached row with the table's column defaults already filled in. The row
            ''' is not in Rows until a caller adds it, for example through Rows.Add.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function NewEventSignUpsRow() As EventSignUpsRow
                ' The base NewRow builds the row through the NewRowFromBuilder override below, so
                ' this cast holds. If that override returned a different row type, this cast would
                ' throw InvalidCastException.
                Return CType(Me.NewRow,EventSignUpsRow)
            End Function
            
            ''' <summary>
            ''' The base DataTable calls this hook whenever it creates a row, including from NewRow
            ''' and while loading data. That makes it the single place that decides the runtime type
            ''' of every row in the table.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                ' The builder carries the table and record slot the base class has allocated. The
                ' row constructor further down passes it to DataRow and then caches the owning
                ' typed table.
                Return New EventSignUpsRow(builder)
            End Function
            
            ''' <summary>
            ''' Arrays the base table builds for its rows, such as the result of Select, are created
            ''' with this element type. They can therefore be cast to an EventSignUpsRow array.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(EventSignUpsRow)
            End Function
            
            ''' <summary>
            ''' Runs after a row has been added, changed, committed or rolled back; e.Action tells
            ''' which.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                ' The base call comes first, so handlers of the untyped RowChanged event run
                ' before handlers of the typed event below.
                MyBase.OnRowChanged(e)
                ' EventSignUpsRowChangedEvent is the hidden delegate field VB keeps for the
                ' EventSignUpsRowChanged event. Testing it skips allocating the event-args object
                ' when nobody has subscribed.
                If (Not (Me.EventSignUpsRowChangedEvent) Is Nothing) Then
                    ' The row cast cannot fail for rows made by NewRowFromBuilder. The action is
                    ' passed on unchanged, so handlers can tell Add, Change, Commit and Rollback
                    ' apart.
                    RaiseEvent EventSignUpsRowChanged(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Runs before a row change is final, so handlers see the row while the change is still
            ''' pending.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                ' Same order as OnRowChanged: the untyped RowChanging handlers run first, then the
                ' typed ones.
                MyBase.OnRowChanging(e)
                ' The same null-delegate test as above, so no event-args object is created when
                ' the typed event has no handlers.
                If (Not (Me.EventSignUpsRowChangingEvent) Is Nothing) Then
                    RaiseEvent EventSignUpsRowChanging(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Runs after a row has been marked deleted. Handlers that read the typed properties of
            ''' that row get DeletedRowInaccessibleException, because a deleted row no longer has a
            ''' current version.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                ' The base deleted notification goes out before the typed one.
                MyBase.OnRowDeleted(e)
                If (Not (Me.EventSignUpsRowDeletedEvent) Is Nothing) Then
                    RaiseEvent EventSignUpsRowDeleted(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Runs before the deletion takes effect, so handlers can still read the row's current
            ''' values through its typed properties.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                ' The base deleting notification goes out before the typed one, matching the other
                ' overrides.
                MyBase.OnRowDeleting(e)
                If (Not (Me.EventSignUpsRowDeletingEvent) Is Nothing) Then
                    RaiseEvent EventSignUpsRowDeleting(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Takes the row out of the table completely, unlike DataRow.Delete, which leaves it in
            ''' Rows marked Deleted. A removed row therefore leaves no pending delete for a later
            ''' data adapter update.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub RemoveEventSignUpsRow(ByVal row As EventSignUpsRow)
                ' Rows.Remove behaves like Delete followed by AcceptChanges on that row, so the
                ' deleting and deleted overrides above still run.
                Me.Rows.Remove(row)
            End Sub
            
            ''' <summary>
            ''' Builds a complex type whose content is a sequence of two wildcards and whose two
            ''' attributes have fixed values, then makes sure xs holds the dataset's schema. The
            ''' returned type describes no columns itself; the column layout lives in the dataset
            ''' schema that ends up in xs.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
                ' This fresh dataset is used only for its namespace and its serializable schema.
                ' Nothing in it is returned.
                Dim ds As dsEventSignUps = New dsEventSignUps()
                Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                ' The first wildcard accepts elements from the XML Schema namespace zero or more
                ' times; Decimal.MaxValue means unbounded in the schema object model.
                any1.Namespace = "http://www.w3.org/2001/XMLSchema"
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                ' Lax means a validator checks a matched element only when it has a declaration
                ' for it, and otherwise lets it through.
                any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                ' The second wildcard is from the diffgram namespace. It must occur exactly once,
                ' because MinOccurs is 1 and MaxOccurs stays at its default of 1.
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                ' Fixed values mean that any instance carrying these attributes must carry exactly
                ' these values: the dataset namespace and the table class name.
                Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = "namespace"
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = "tableTypeName"
                attribute2.FixedValue = "EventSignUpsDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                ' The dataset's own schema. Its target namespace is the key used to look for an
                ' existing copy in xs.
                Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
                ' The byte comparison is needed only when xs already holds one or more schemas for
                ' that namespace. Otherwise control goes straight to Add.
                If xs.Contains(dsSchema.TargetNamespace) Then
                    ' s1 holds the dataset schema serialized once; s2 is reused for each candidate
                    ' schema found in xs.
                    Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                    Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                    Try 
                        Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                        ' Written once, before the loop, as the reference bytes for every
                        ' comparison.
                        dsSchema.Write(s1)
                        Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                        Do While schemas.MoveNext
                            schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                            ' Truncates s2 before each write. Without this, a shorter candidate
                            ' would leave trailing bytes from a longer earlier one, and the length
                            ' test would be wrong.
                            s2.SetLength(0)
                            schema.Write(s2)
                            ' A cheap filter: a 2048-byte reference and a 2050-byte candidate are
                            ' skipped without reading a single byte.
                            If (s1.Length = s2.Length) Then
                                ' Rewinds both streams because Write left each one positioned at
                                ' its end.
                                s1.Position = 0
                                s2.Position = 0
                                
                                ' Each pass reads one byte from each stream and continues while s1
                                ' is not at its end and the two bytes are equal. The body is empty
                                ' because all the work happens in the condition.
                                Do While ((s1.Position <> s1.Length)  _
                                            AndAlso (s1.ReadByte = s2.ReadByte))
                                    
                                    
                                Loop
                                ' When the loop has left s1 at its end, the existing schema is
                                ' taken as already present. The type is returned without touching
                                ' xs, so repeated calls do not add the schema again.
                                If (s1.Position = s1.Length) Then
                                    Return type
                                End If
                            End If
                            
                        Loop
                    Finally
                        ' The Finally block also runs on the early return above and on exceptions
                        ' from Write, so both streams are closed on every path out.
                        If (Not (s1) Is Nothing) Then
                            s1.Close
                        End If
                        If (Not (s2) Is Nothing) Then
                            s2.Close
                        End If
                    End Try
                End If
                ' Reached when xs has no schema for the namespace, or has some but none passed the
                ' comparison. In the second case xs ends up holding more than one schema for that
                ' namespace.
                xs.Add(dsSchema)
                ' Both return paths give back the same type object; they differ only in whether xs
                ' was changed.
                Return type
            End Function
        End Class
        
        '''<summary>
        '''Represents strongly named DataRow class.
        '''</summary>
        Partial Public Class EventSignUpsRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' Friend, so only code in this assembly can construct rows directly, as
            ''' NewRowFromBuilder does. Other callers get rows through NewEventSignUpsRow or NewRow.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                ' The base constructor sets Table from the builder. Caching it as the typed table
                ' lets every property below reach its column object without casting each time. The
                ' cast throws if the builder belongs to a different table type.
                Me.tableEventSignUps = CType(Me.Table,EventSignUpsDataTable)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_EventSignUpID() As Integer
                Get
                    ' This getter has no Try. A DBNull in this column throws a plain
                    ' InvalidCastException rather than StrongTypingException, unlike every other
                    ' getter here.
                    Return CType(Me(Me.tableEventSignUps.EventSignUps_EventSignUpIDColumn),Integer)
                End Get
                Set
                    ' For a row already in the table and not inside BeginEdit, each assignment
                    ' through the indexer fires OnRowChanging and OnRowChanged above with the
                    ' Change action.
                    Me(Me.tableEventSignUps.EventSignUps_EventSignUpIDColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_EventID() As Integer
                Get
                    Try 
                        ' A boxed Integer converts directly. DBNull.Value cannot convert to
                        ' Integer, so it throws InvalidCastException, which is caught below.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_EventIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        ' Wraps the cast failure, keeping it as the inner exception. Callers that
                        ' want to avoid this exception can test the column with DataRow.IsNull
                        ' before reading.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_EventID' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The typed setter cannot store DBNull. To clear the column, a caller must
                    ' assign DBNull.Value through the base indexer with the same column object.
                    Me(Me.tableEventSignUps.EventSignUps_EventIDColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_ProfileID() As Integer
                Get
                    Try 
                        ' Same conversion as the event ID: a stored number is returned, and DBNull
                        ' leads to the StrongTypingException below.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_ProfileIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_ProfileID' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Only the profile column changes here; nothing in this setter checks that the
                    ' number refers to an existing profile.
                    Me(Me.tableEventSignUps.EventSignUps_ProfileIDColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_FName() As String
                Get
                    Try 
                        ' Under VB conversion rules, CType of DBNull.Value to String throws. A
                        ' null first name therefore raises StrongTypingException instead of
                        ' returning Nothing or an empty string.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_FNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_FName' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' An empty string is stored as a value distinct from DBNull, and reading it
                    ' back returns "" rather than throwing.
                    Me(Me.tableEventSignUps.EventSignUps_FNameColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_LName() As String
                Get
                    Try 
                        ' Same String conversion as the first name: text comes back unchanged, and
                        ' DBNull throws.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_LNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_LName' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_LNameColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Phone() As String
                Get
                    Try 
                        ' Phone text is kept as a string, so leading zeros and punctuation
                        ' survive; no format check is made here.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_PhoneColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Phone' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_PhoneColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Ext() As String
                Get
                    Try 
                        ' The extension is also text, so a value such as "007" keeps its leading
                        ' zeros.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_ExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Ext' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_ExtColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Email() As String
                Get
                    Try 
                        ' Returned exactly as stored; this getter neither trims nor validates the
                        ' address.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_EmailColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Email' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_EmailColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Address1() As String
                Get
                    Try 
                        ' The first address line follows the same DBNull rule as the other text
                        ' columns.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Address1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Address1' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Address1Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Address2() As String
                Get
                    Try 
                        ' A blank second address line is common, but reading one stored as DBNull
                        ' still throws. Test with IsNull first when the line is optional.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Address2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Address2' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Address2Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_City() As String
                Get
                    Try 
                        ' The city is read as stored text, and DBNull raises
                        ' StrongTypingException.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_CityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_City' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_CityColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_State() As String
                Get
                    Try 
                        ' The state is stored as free text; its length and allowed values are not
                        ' checked here.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_StateColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_State' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_StateColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Zip() As String
                Get
                    Try 
                        ' Held as String rather than a number, so a code such as "02134" keeps its
                        ' leading zero.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_ZipColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Zip' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_ZipColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_ZipExt() As String
                Get
                    Try 
                        ' The ZIP extension is separate text from the ZIP code; this getter and
                        ' its setter never combine the two.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_ZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_ZipExt' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_ZipExtColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Comments() As String
                Get
                    Try 
                        ' The exception message is split across two lines only by VB line
                        ' continuation and reads like the others.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_CommentsColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Comments' in table 'EventSignUps' is DBNu"& _ 
                                "ll.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_CommentsColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_DateCreated() As Date
                Get
                    Try 
                        ' A boxed DateTime converts directly. DBNull throws here rather than
                        ' falling back to Date.MinValue.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_DateCreatedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_DateCreated' in table 'EventSignUps' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    ' The date is stored as given. No setter in this class updates the change date
                    ' when other columns are written.
                    Me(Me.tableEventSignUps.EventSignUps_DateCreatedColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_DateChanged() As Date
                Get
                    Try 
                        ' Reading a never-set change date throws StrongTypingException just as the
                        ' creation date does.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_DateChangedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_DateChanged' in table 'EventSignUps' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_DateChangedColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_ReminderType() As String
                Get
                    Try 
                        ' Returned as stored text; no set of allowed reminder values is enforced
                        ' here.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_ReminderTypeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_ReminderType' in table 'EventSignUps' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_ReminderTypeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Prefix() As String
                Get
                    Try 
                        ' The prefix follows the same DBNull-to-StrongTypingException rule as the
                        ' other text columns.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_PrefixColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Prefix' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_PrefixColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Suffix() As String
                Get
                    Try 
                        ' A missing suffix is only safe to read after an IsNull check, since
                        ' DBNull throws.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_SuffixColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Suffix' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_SuffixColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Attendees() As Integer
                Get
                    Try 
                        ' Integer count. The setter performs no range check, so zero or negative
                        ' values are written as given.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_AttendeesColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Attendees' in table 'EventSignUps' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_AttendeesColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_OrgProfileID() As Integer
                Get
                    Try 
                        ' A null organization profile ID throws on read; nothing here substitutes
                        ' zero.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_OrgProfileIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_OrgProfileID' in table 'EventSignUps' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_OrgProfileIDColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Paid() As Boolean
                Get
                    Try 
                        ' A DBNull flag does not read as False; it throws StrongTypingException,
                        ' so "unknown" stays distinct from False.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_PaidColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Paid' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_PaidColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Attended() As Boolean
                Get
                    Try 
                        ' Same Boolean rule as Paid: True or False are returned, and DBNull
                        ' throws.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_AttendedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Attended' in table 'EventSignUps' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_AttendedColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_Comp() As Boolean
                Get
                    Try 
                        ' The Boolean conversion of the stored value is returned, and a null value
                        ' throws as with the other flags.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_CompColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Comp' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_CompColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_DoNotInvoice() As Boolean
                Get
                    Try 
                        ' Another Boolean flag. Callers that want a default of False for null must
                        ' check IsNull themselves.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_DoNotInvoiceColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_DoNotInvoice' in table 'EventSignUps' is DB"& _ 
                                "Null.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_DoNotInvoiceColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property EventSignUps_EventPriceID() As Integer
                Get
                    Try 
                        ' Integer ID, read like the other ID columns: DBNull raises
                        ' StrongTypingException with the cast error as its inner exception.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_EventPriceIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_EventPriceID' in table 'EventSignUps' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    ' The last typed setter. Like the others, it writes through the indexer, so
                    ' the row change overrides on the table run for rows already in it.
                    Me(Me.tableEventSignUps.EventSignUps_EventPriceIDColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
