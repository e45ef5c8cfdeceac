' Holds one row of the AdCampaignOrderImplementation table in memory and writes it back with SQL
' text built by string concatenation. Callers set the properties and then call
' InsertAdCampaignOrderImplementation. That method stores the integer returned by the data layer
' in mint_OrderImplementationID, so a later UpdateAdCampaignOrderImplementation on the same object
' targets that row. Integer fields go into the SQL as bare numbers, while the string setters keep
' their values already quoted as SQL literals, so both builders paste every field straight into
' the statement. The two Get functions read back by OrderDetailsID, and each method creates its
' own IG_Data for its single command.
Imports System.Data.SqlClient
Imports System.Data


Public Class IG_AdCampaignOrderImplementation
    ''' <summary>
    ''' Key of the row; it stays 0 until a caller sets it or InsertAdCampaignOrderImplementation
    ''' fills it. It appears only in the WHERE clause of the update and never in the insert column
    ''' list.
    ''' </summary>
    Dim mint_OrderImplementationID As Integer = 0
    ''' <summary>
    ''' The integer status fields from here down are emitted unquoted, so each one is written into
    ''' the SQL as its decimal text.
    ''' </summary>
    Dim mint_MemberContact As Integer = 0
    Dim mint_WaitingOnCreative As Integer = 0
    Dim mint_CreativeDevelopment As Integer = 0
    Dim mint_WaitingOnApproval As Integer = 0
    Dim mint_AdLive As Integer = 0
    Dim mint_WaitingOnTechSupport As Integer = 0
    ''' <summary>
    ''' Dates are held as SQL literal text, not as Date values. The default two-quote text is an
    ''' empty SQL string literal, so an unset date still fills its slot in the INSERT and UPDATE
    ''' text.
    ''' </summary>
    Dim mstr_DateCompleted As String = "''"
    Dim mint_CompletedBy As Integer = 0
    Dim mstr_DateLastFollowedUp As String = "''"
    Dim mint_FollowUpCount As Integer = 0
    Dim mstr_Notes As String = ""
    Dim mint_OrderDetailsID As Integer = 0
    Dim mint_Completed As Integer = 0

    Public Property OrderImplementationID() As Integer
        Get
            Return mint_OrderImplementationID
        End Get
        Set(value As Integer)
            mint_OrderImplementationID = value
        End Set
    End Property

    Public Property MemberContact() As Integer
        Get
            Return mint_MemberContact
        End Get
        Set(value As Integer)
            mint_MemberContact = value
        End Set
    End Property

    Public Property WaitingOnCreative() As Integer
        Get
            Return mint_WaitingOnCreative
        End Get
        Set(value As Integer)
            mint_WaitingOnCreative = value
        End Set
    End Property

    Public Property CreativeDevelopment() As Integer
        Get
            Return mint_CreativeDevelopment
        End Get
        Set(value As Integer)
            mint_CreativeDevelopment = value
        End Set
    End Property

    Public Property WaitingOnApproval() As Integer
        Get
            Return mint_WaitingOnApproval
        End Get
        Set(value As Integer)
            mint_WaitingOnApproval = value
        End Set
    End Property

    Public Property AdLive() As Integer
        Get
            Return mint_AdLive
        End Get
        Set(value As Integer)
            mint_AdLive = value
        End Set
    End Property

    Public Property WaitingOnTechSupport() As Integer
        Get
            Return mint_WaitingOnTechSupport
        End Get
        Set(value As Integer)
            mint_WaitingOnTechSupport = value
        End Set
    End Property

    Public Property DateCompleted() As String
        Get
            Return mstr_DateCompleted
        End Get
        Set(value As String)
            ' Wraps the value in single quotes and doubles any quote inside it, so a'b is stored
            ' as 'a''b'. The getter returns this quoted text, so reading the property and
            ' assigning the result back quotes it a second time.
            mstr_DateCompleted = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property CompletedBy() As Integer
        Get
            Return mint_CompletedBy
        End Get
        Set(value As Integer)
            mint_CompletedBy = value
        End Set
    End Property

    Public Property DateLastFollowedUp() As String
        Get
            Return mstr_DateLastFollowedUp
        End Get
        Set(value As String)
            ' Gets the same quoting as DateCompleted, and the text is not checked as a date here.
            mstr_DateLastFollowedUp = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property FollowUpCount() As Integer
        Get
            Return mint_FollowUpCount
        End Get
        Set(value As Integer)
            mint_FollowUpCount = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(value As String)
            ' A value read back through this getter already carries the outer quotes and doubled
            ' inner quotes.
            mstr_Notes = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property OrderDetailsID() As Integer
        Get
            Return mint_OrderDetailsID
        End Get
        Set(value As Integer)
            mint_OrderDetailsID = value
        End Set
    End Property


    Public Property Completed() As Integer
        Get
            Return mint_Completed
        End Get
        Set(value As Integer)
            mint_Completed = value
        End Set
    End Property


    Public Sub New()
        ' Sets the culture of the whole calling thread, not only of this object. Later
        ' culture-sensitive formatting on that thread, in this class and elsewhere, therefore
        ' follows en-US rules.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub
    
    Sub InsertAdCampaignOrderImplementation()
        Try
            Dim lobj_DataLocal As IG_Data = New IG_Data("")
            ' The column list and the VALUES list must stay in step, with 13 entries each in the
            ' same order. Numeric fields are emitted bare and the three string fields bring their
            ' own quotes, so with default integers the list begins VALUES(0, 0, 0, ...
            Dim lstr_Exec As String = "Insert Into AdCampaignOrderImplementation(" & _
                                                                                     "MemberContact, " & _
                                                                                     "WaitingOnCreative, " & _
                                                                                     "CreativeDevelopment, " & _
                                                                                     "WaitingOnApproval, " & _
                                                                                     "AdLive, " & _
                                                                                     "WaitingOnTechSupport, " & _
                                                                                     "DateCompleted, " & _
                                                                                     "CompletedBy, " & _
                                                                                     "DateLastFollowedUp, " & _
                                                                                     "FollowUpCount, " & _
                                                                                     "Notes, " & _
                                                                                     "OrderDetailsID, " & _
                                                                                     "Completed)" & _
                                                                                  "VALUES(" & _
                                                                                     mint_MemberContact.ToString() & ", " & _
                                                                                     mint_WaitingOnCreative.ToString() & ", " & _
                                                                                     mint_CreativeDevelopment.ToString() & ", " & _
                                                                                     mint_WaitingOnApproval.ToString() & ", " & _
                                                                                     mint_AdLive.ToString() & ", " & _
                                                                                     mint_WaitingOnTechSupport & ", " & _
                                                                                     mstr_DateCompleted & ", " & _
                                                                                     mint_CompletedBy.ToString() & ", " & _
                                                                                     mstr_DateLastFollowedUp & ", " & _
                                                                                     mint_FollowUpCount.ToString() & ", " & _
                                                                                     mstr_Notes & ", " & _
                                                                                     mint_OrderDetailsID.ToString() & ", " & _
                                                                                     mint_Completed.ToString() & ")"
            ' The returned integer becomes this object's key, which the update uses as its WHERE
            ' value. If the update runs before an insert or before the key is set, it targets
            ' OrderImplementationID 0.
            mint_OrderImplementationID = lobj_DataLocal.ExecuteInsertCommand(lstr_Exec, Nothing, Nothing)
            lobj_DataLocal.Dispose()
        Catch ex As Exception
            ' Throw ex hands the same exception to the caller, but its stack trace restarts at
            ' this line.
            Throw ex
        End Try
    End Sub

    Sub UpdateAdCampaignOrderImplementation()
        Try
            Dim lobj_Data As IG_Data = New IG_Data("")
            ' Every column is rewritten from the fields, so any property not set on this object
            ' replaces the stored value with the field's default. For example, a key of 7 ends the
            ' text with Where OrderImplementationID = 7.
            Dim lstr_Exec As String = "Update AdCampaignOrderImplementation Set " & _
                                                                                   "MemberContact = " & mint_MemberContact.ToString() & ", " & _
                                                                                   "WaitingOnCreative = " & mint_WaitingOnCreative.ToString() & ", " & _
                                                                                   "CreativeDevelopment = " & mint_CreativeDevelopment.ToString() & ", " & _
                                                                                   "WaitingOnApproval = " & mint_WaitingOnApproval.ToString() & ", " & _
                                                                                   "AdLive = " & mint_AdLive.ToString() & ", " & _
                                                                                   "WaitingOnTechSupport = " & mint_WaitingOnTechSupport.ToString() & ", " & _
                                                                                   "DateCompleted = " & mstr_DateCompleted & ", " & _
                                                                                   "CompletedBy = " & mint_CompletedBy.ToString() & ", " & _
                                                                                   "DateLastFollowedUp = " & mstr_DateLastFollowedUp & ", " & _
                                                                                   "FollowUpCount = " & mint_FollowUpCount.ToString() & ", " & _
                                                                                   "Notes = " & mstr_Notes & ", " & _
                                                                                   "OrderDetailsID = " & mint_OrderDetailsID.ToString() & ", " & _
                                                                                   "Completed = " & mint_Completed.ToString() & _
                                                                            " Where OrderImplementationID = " & _
                                                                                   mint_OrderImplementationID.ToString()
            lobj_Data.ExecuteUpdateCommand(lstr_Exec, Nothing, Nothing)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Function GetOrderImplementationID(intOrderDetailsID As Integer) As Integer

        Dim objData As New IG_Data("")
        Dim intOrderImplementationID As Integer = 0
        Try
            ' Asks IG_Data for a number-typed scalar and converts it with CInt. If several rows
            ' share the OrderDetailsID, the query does not say which one supplies the value.
            intOrderImplementationID = CInt(objData.ExecuteScalarCommand("Select OrderImplementationID From AdCampaignOrderImplementation Where OrderDetailsID = " & intOrderDetailsID.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return intOrderImplementationID
    End Function

    Function GetOrderImplementationDataTable(intOrderDetailsID As Integer) As DataTable

        Dim objDataTable As New DataTable()
        Dim objData As IG_Data = New IG_Data("")
        Try
            ' Top 1 without an ORDER BY returns at most one matching row, with no defined choice
            ' among several matches. If no row matches, the DataTable is filled with no rows.
            Dim strSql As String = "Select Top 1 * From AdCampaignOrderImplementation Where OrderDetailsID = " & intOrderDetailsID.ToString()
            objData.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing).Fill(objDataTable)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return objDataTable
    End Function
End Class
