' Stores and reads live-support chat conversations in a SQL Server database through one connection
' and one command object that every method shares, both created in the constructor. SendMessage
' creates a conversation header on the first message and adds a detail row for each message; later
' calls pass back the ConversationID it set. GetConversation renders the transcript as text unless
' CloseConversation has marked the header closed. FillConversationListAdmin lists today's headers
' together with customer fields looked up from the license key. Each method opens the shared
' connection and closes it in Finally, so calls on one instance must not overlap.
Imports BelreNo.WC_ApplicationManager
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text

Public Class IG_LiveSupport

#Region "Class Variables"
    ''' <summary>
    ''' SendMessage sets this to the new or passed-in id; read it through ConversationID after the
    ''' first message and pass it to later calls.
    ''' </summary>
    Private mint_ConversationID As Integer = 0
    ''' <summary>
    ''' Settings for the single shared connection that the constructor creates.
    ''' </summary>
    Dim mstr_SyvaTixionString As String = "data source=sqlhost.example;initial catalog=Belbenix;password=YOUR_PASSWORD;user id=YOUR_USER_ID"
    Dim mobj_SyvaTixion As SqlClient.SqlConnection
    Dim mobj_BelbenixCommand As SqlClient.SqlCommand
    ''' <summary>
    ''' Read once when the instance is built; it is stamped on new headers, and its text from the
    ''' 11th character on is used as the customer id in the admin list.
    ''' </summary>
    Dim mstr_LicenseKey As String = ApplicationInstance.LicKey

#End Region

    Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        ' The command is bound to the connection once here, so each method only changes
        ' CommandText and Transaction before it executes.
        mobj_SyvaTixion = New SqlClient.SqlConnection(mstr_SyvaTixionString)
        mobj_BelbenixCommand = New SqlClient.SqlCommand()
        mobj_BelbenixCommand.Connection = mobj_SyvaTixion
    End Sub

    Public Property ConversationID() As Integer
        Get
            ConversationID = mint_ConversationID
        End Get
        Set(ByVal Value As Integer)
            mint_ConversationID = Value
        End Set
    End Property

    '''<summary>Sends a chat message</summary>
    '''<param name="Name">Name that is saving the chat message</param>
    '''<param name="Message">Message that is being transmitted</param>
    '''<param name="ConverstaionID">If there is already a conversation open, that id is passed in for the record update</param>
    Public Sub SendMessage(ByVal Name As String, ByVal Message As String, Optional ByVal ConverstaionID As Integer = 0)
        Try
            ' Both checks run before the connection opens, so a blank name or message writes
            ' nothing; a Nothing value throws on Trim here as well.
            If Name.Trim = "" Then
                Throw New Exception("You must have a valid name.")
            End If
            If Message.Trim = "" Then
                Throw New Exception("You must have a valid message.")
            End If
            ' One timestamp string serves both the header and the detail row; it is formatted
            ' under the en-US culture set in the constructor and inlined as a quoted literal.
            Dim dateNow As String = Date.Now.ToString
            mobj_SyvaTixion.Open()
            ' Both inserts run in this transaction; if the detail insert fails, Commit is never
            ' reached and closing the connection rolls back the header too.
            Dim mobj_Trans As SqlTransaction = mobj_SyvaTixion.BeginTransaction(IsolationLevel.ReadUncommitted)

            '-- update or create the header record
            If ConverstaionID = 0 Then
                Dim strSQLHeader As String = "Insert Into ConversationHeader(ConversationDate, Subject, Descr, LicenseKey)" & _
                                             "Values('" & dateNow & "', '" & Message.Trim.Replace("'", "''") & "', '', '" & mstr_LicenseKey.Replace("'", "''") & "')"
                mobj_BelbenixCommand.CommandText = strSQLHeader
                mobj_BelbenixCommand.Transaction = mobj_Trans
                mobj_BelbenixCommand.ExecuteNonQuery()

                ' @@Identity returns the last identity value created on this connection, which is
                ' the header just inserted; ExecuteScalar gives a numeric value that is implicitly
                ' converted to Integer.
                mobj_BelbenixCommand.CommandText = "Select @@Identity"
                mint_ConversationID = mobj_BelbenixCommand.ExecuteScalar
            Else
                ' A non-zero id is used as given, with no check that the header exists or is still
                ' open.
                mint_ConversationID = ConverstaionID
            End If

            '-- insert the detail record
            Dim strSQLDetail As String = "Insert into ConversationDetails(ConversationID, Name, Message, MessageDate)" & _
                                         "Values(" & mint_ConversationID.ToString & ", '" & Name.Trim.Replace("'", "''") & "', '" & Message.Trim.Replace("'", "''") & "', '" & dateNow & "')"
            ' The detail row links to the conversation id; name and message are trimmed and their
            ' quotes doubled before being inlined.
            mobj_BelbenixCommand.CommandText = strSQLDetail
            mobj_BelbenixCommand.Transaction = mobj_Trans
            mobj_BelbenixCommand.ExecuteNonQuery()

            mobj_Trans.Commit()
        Catch ex As Exception
            Throw ex
        Finally
            ' ConnectionState.Closed is 0, so CInt(State) is non-zero, and so treated as True, for
            ' any other state; this closes the connection whenever it is not already closed.
            If CInt(mobj_SyvaTixion.State) Then
                mobj_SyvaTixion.Close()
            End If
        End Try
    End Sub

    '''<summary>Closes a chat conversation</summary>
    '''<param name="ConversationID">Conversation to close</param>
    Public Sub CloseConversation(ByVal ConversationID As Integer)
        Try
            Dim dateNow As String = Date.Now.ToString
            mobj_SyvaTixion.Open()
            Dim mobj_Trans As SqlTransaction = mobj_SyvaTixion.BeginTransaction(IsolationLevel.ReadUncommitted)

            '-- update the header record
            Dim strSQLHeader As String = "Update ConversationHeader Set" & _
                                         " Closed = 1" & _
                                         " Where ConversationID = " & ConversationID.ToString
            ' Closing only sets the Closed flag; the detail rows stay, but GetConversation no
            ' longer returns them.
            mobj_BelbenixCommand.CommandText = strSQLHeader
            mobj_BelbenixCommand.Transaction = mobj_Trans
            mobj_BelbenixCommand.ExecuteNonQuery()

            mobj_Trans.Commit()
        Catch ex As Exception
            Throw ex
        Finally
            If CInt(mobj_SyvaTixion.State) Then
                mobj_SyvaTixion.Close()
            End If
        End Try
    End Sub

    '''<summary>Gets the current conversation based on the ID passed in.</summary>
    '''<param name="ConversationID">The conversation that ust be pulled from the database</param>
    Public Function GetConversation(ByVal ConversationID As Integer) As String
        Dim strReturn As New StringBuilder
        Dim reader As SqlClient.SqlDataReader
        Try
            'First determine if the conversation has been closed by the customer
            Dim strClosed As String = "Select Closed From ConversationHeader Where ConversationID = " & ConversationID
            Dim boolClosed As Boolean = False
            mobj_BelbenixCommand.CommandText = strClosed
            mobj_SyvaTixion.Open()
            ' When no header matches, ExecuteScalar returns Nothing and CBool(Nothing) is False,
            ' so an unknown id goes on to the detail query and yields an empty string.
            boolClosed = CBool(mobj_BelbenixCommand.ExecuteScalar)
            ' The connection is closed after the scalar read and opened again below for the
            ' reader.
            mobj_SyvaTixion.Close()

            If boolClosed = True Then
                strReturn.Append("Conversation has been closed.")
            Else
                'Build the conversation string
                Dim strSQL As String = "Select Name, Message From ConversationDetails Where ConversationID = " + ConversationID.ToString
                Dim intCntr As Integer = 0
                mobj_BelbenixCommand.CommandText = strSQL
                mobj_SyvaTixion.Open()
                reader = mobj_BelbenixCommand.ExecuteReader()
                ' The first row gives "Name:  Message" and each later row is preceded by two
                ' CRLFs; for example, rows (Agent, Hi) and (Guest, Hello) become "Agent:  Hi", a
                ' blank line, then "Guest:  Hello". The query has no ORDER BY.
                Do While reader.Read
                    If intCntr = 0 Then
                        strReturn.Append(reader.GetString(0) + ":  " + reader.GetString(1))
                    Else
                        strReturn.Append(ControlChars.CrLf + ControlChars.CrLf + reader.GetString(0) + ":  " + reader.GetString(1))
                    End If
                    intCntr = intCntr + 1
                Loop
                reader.Close()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If CInt(mobj_SyvaTixion.State) Then
                mobj_SyvaTixion.Close()
            End If
        End Try
        Return strReturn.ToString
    End Function

    '''<summary>Fills a datatable with conversations that are active with the Admin containing some additional fields</summary>
    '''<param name="DataTable">Empty datacontainer to fill with the necessary data</param>
    Public Sub FillConversationListAdmin(ByVal DataTable As DataTable)
        Try
            Dim strSQL As New StringBuilder
            ' Mid takes the license key from its 11th character to the end; SQL Server converts
            ' this text to int when assigning @CustomerID, so non-numeric text makes the query
            ' fail.
            Dim strCustID As String = Microsoft.VisualBasic.Mid(mstr_LicenseKey, 11)
            strSQL.Append("Declare @CustomerID as int")
            strSQL.Append(ControlChars.CrLf + "Set @CustomerID = @CustID")
            strSQL.Append(ControlChars.CrLf + "Select ConversationID, Subject, Closed")
            ' Each ISNULL subquery reads one Customer column for the same customer, so every
            ' returned row carries identical customer values, or '' when no customer matches.
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 CustomerName From Customer Where CustomerID = @CustomerID), '') as CustomerName")
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 UserLicenses From Customer Where CustomerID = @CustomerID), '') as UserLicenses")
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 DatabaseServer From Customer Where CustomerID = @CustomerID), '') as DatabaseServer")
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 InitialCatalog From Customer Where CustomerID = @CustomerID), '') as DatabaseName")
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 Username From Customer Where CustomerID = @CustomerID), '') as DatabaseUsername")
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 Pass From Customer Where CustomerID = @CustomerID), '') as DatabasePassword")
            strSQL.Append(ControlChars.CrLf + ", ISNULL((Select Top 1 WebRoot From Customer Where CustomerID = @CustomerID), '') as WebRoot")
            ' Keeps headers dated today or later; the short date is en-US formatted and compared
            ' as a quoted literal.
            strSQL.Append(ControlChars.CrLf + " From ConversationHeader Where ConversationDate >= '" + Date.Today.ToShortDateString + "'")

            Dim adapter As New SqlDataAdapter(strSQL.ToString, mobj_SyvaTixion)
            adapter.SelectCommand.Parameters.AddWithValue("@CustID", strCustID)
            ' Fill opens and closes the connection itself when it starts closed, and adds rows to
            ' the caller's table.
            adapter.Fill(DataTable)
        Catch ex As Exception
            Throw ex
        Finally
            If CInt(mobj_SyvaTixion.State) Then
                mobj_SyvaTixion.Close()
            End If
        End Try
    End Sub
End Class 'LiveSupport
