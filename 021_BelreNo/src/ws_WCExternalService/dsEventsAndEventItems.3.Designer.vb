Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventsAndEventItems
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventListAndEventItemsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventListAndEventItems = CType(Me.Table,EventListAndEventItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EventId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EventIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventId' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EventIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EventTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EventTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventTime' in table 'EventListAndEventItems' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EventTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EndTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EndTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EndTime' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EndTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EventDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EventDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventDate' in table 'EventListAndEventItems' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EventDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EventEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EventEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventEndDate' in table 'EventListAndEventItems' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EventEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EventType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EventTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventType' in table 'EventListAndEventItems' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EventTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Descr' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateCreated' in table 'EventListAndEventItems' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateChanged' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Location() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Location' in table 'EventListAndEventItems' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Phone' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Email' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_RelatedWebsite() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_RelatedWebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_RelatedWebsite' in table 'EventListAndEventItems' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_RelatedWebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_EventName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_EventNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventName' in table 'EventListAndEventItems' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_EventNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_MaxAttendees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_MaxAttendeesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MaxAttendees' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_MaxAttendeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address1' in table 'EventListAndEventItems' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address2' in table 'EventListAndEventItems' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_City' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_State' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_ZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_ZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ZipExt' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_ZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_OrgEvent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_OrgEventColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_OrgEvent' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_OrgEventColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_IsPublic' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_IsPublicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_MembersOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_MembersOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MembersOnly' in table 'EventListAndEventItems' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_MembersOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Internal() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_InternalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Internal' in table 'EventListAndEventItems' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_InternalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProfileID' in table 'EventListAndEventItems' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_Closed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_ClosedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Closed' in table 'EventListAndEventItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_ClosedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AssignedTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AssignedToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AssignedTo' in table 'EventListAndEventItems' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AssignedToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_DisableRegistration() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_DisableRegistrationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DisableRegistration' in table 'EventListAndEventItems"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_DisableRegistrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_SendQuestionsToEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_SendQuestionsToEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SendQuestionsToEmail' in table 'EventListAndEventItems"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_SendQuestionsToEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_SpecialRegistrationURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_SpecialRegistrationURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SpecialRegistrationURL' in table 'EventListAndEventIte"& _ 
                            "ms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_SpecialRegistrationURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_ProjectID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_ProjectIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProjectID' in table 'EventListAndEventItems' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_ProjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_FreeEvent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_FreeEventColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_FreeEvent' in table 'EventListAndEventItems' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_FreeEventColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AcceptAmex() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptAmexColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptAmex' in table 'EventListAndEventItems' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AcceptAmexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property EventList_AcceptMasterCard() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventListAndEventItems.EventList_AcceptMasterCardColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptMasterCard' in table 'EventListAndEventItems' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventListAndEventItems.EventList_AcceptMasterCardColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
