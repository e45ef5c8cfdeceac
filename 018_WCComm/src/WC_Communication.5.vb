' Provides helpers for sending communications: it filters a prepared profile dataset against the
' communication queue, resolves a profile's email address, builds an affiliation update link and
' adds an empty profile row. The database helpers share the class's conClientDB connection and
' open and close it around each query, so none of them may run while that connection is already
' open. GetMainContactEmail sets the connection string itself, while the queue filter uses
' whatever was set before. The public helpers log failures and return an empty or partial result
' instead of throwing.
Imports WC_Comm.com.syvatix.ws

Partial Public Class WC_Communication
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Signature for handlers that receive one typed row of the communication queue dataset at a
    ''' time.
    ''' </summary>
    Public Delegate Sub OnNextCommunicationRecordEventHandler(ByVal CommunicationRow As dsCommunicationQueue.COM_CommunicationQueueRow)

#Region " Partial Private Functions/Subs "
    ''' <summary>
    ''' Deletes every row in the first table of the given dataset whose ProfileID already appears in
    ''' COM_CommunicationQueue for MessageID, so a message is not queued twice for the same profile.
    ''' The same dataset object is changed in place and returned, and errors propagate to the
    ''' caller.
    ''' </summary>
    Private Function RemovePreviouslySentCommunicationProfilesFromPreDeterminedDataViewMessage(ByVal MessageID As Integer, ByVal GenericDataSet As Data.DataSet) As Data.DataSet

        Dim dsCurrent As Data.DataSet = GenericDataSet
        Dim arrList As ArrayList
        Dim intProfileID As Integer
        Dim sqlCMD As SqlClient.SqlCommand
        Dim sqlReader As SqlClient.SqlDataReader
        Dim strCommandText As String
        Dim intRecords As Integer
        Dim intRowIndex As Integer

        Try

            arrList = New ArrayList

            strCommandText = "Select ProfileID from COM_CommunicationQueue Where MessageID = " & MessageID.ToString()
            sqlCMD = New Data.SqlClient.SqlCommand(strCommandText, conClientDB)

            ' All queued profile IDs are read into a list first, so the connection is closed
            ' before the dataset is edited.
            conClientDB.Open()
            sqlReader = sqlCMD.ExecuteReader

            Do While sqlReader.Read
                arrList.Add(sqlReader.GetInt32(0))
            Loop

            sqlReader.Close()
            conClientDB.Close()

            For Each intProfileID In arrList
                intRowIndex = 0
                intRecords = dsCurrent.Tables(0).Rows.Count
                Do While intRowIndex <= intRecords - 1

                    ' Rows already deleted for an earlier profile ID are skipped, because reading
                    ' a field of a deleted row throws.
                    If dsCurrent.Tables(0).Rows(intRowIndex).RowState <> Data.DataRowState.Deleted Then
                        If CInt(dsCurrent.Tables(0).Rows(intRowIndex)("ProfileID")) = intProfileID Then
                            dsCurrent.Tables(0).Rows(intRowIndex).Delete()
                            intRecords = intRecords - 1
                        End If

                    End If


                    intRowIndex = intRowIndex + 1

                Loop
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return dsCurrent

    End Function
#End Region


#Region "       Other Class Functions and Subs "

    ''' <summary>
    ''' Returns the email of the first profile related to CurrentProfileID as main contact, or the
    ''' profile's own email if there is none. Example: profile 42 with no MainContact relation
    ''' returns no rows, so strEmail stays empty and the second query returns profile 42's Email. A
    ''' null email or a database error is logged and gives an empty string.
    ''' </summary>
    Public Function GetMainContactEmail(ByVal CurrentProfileID As Integer, ByVal ConnectionString As String) As String

        Dim strEmail As String = ""
        Dim sqlReader As SqlClient.SqlDataReader

        Try

            ' Overwrites the shared connection string, and later users of conClientDB inherit it.
            conClientDB.ConnectionString = ConnectionString
            SqlCommand1.CommandText = "Select Top 1 Profile.Email " & _
                                      "From ProfileRelations " & _
                                      "Inner Join Profile on ProfileRelations.RelProfileID = Profile.ProfileID " & _
                                      "Left Outer Join RelationType on ProfileRelations.InvRelationType = RelationType.relationType " & _
                                      "Where ProfileRelations.ProfileID = " & CurrentProfileID.ToString() & " and MainContact = 1"
            SqlCommand1.Connection = conClientDB
            conClientDB.Open()
            sqlReader = SqlCommand1.ExecuteReader

            While sqlReader.Read
                strEmail = sqlReader.GetString(0)
            End While
            sqlReader.Close()

            conClientDB.Close()

            If strEmail = "" Then
                SqlCommand1.CommandText = "Select Profile.Email " & _
                                          "From Profile " & _
                                          "Where ProfileID = " & CurrentProfileID.ToString()
                SqlCommand1.Connection = conClientDB
                conClientDB.Open()
                sqlReader = SqlCommand1.ExecuteReader

                While sqlReader.Read
                    strEmail = sqlReader.GetString(0)
                End While
                sqlReader.Close()

                conClientDB.Close()

            End If


        Catch ex As Exception
            Dim log As New WC_EventLog(Me.ServiceName)
            log.WriteToEventLog(ex.GetBaseException.ToString(), WC_EventLog.EventType.EventError)
        Finally
            ' Closes the connection when an exception left it open after Open succeeded.
            If conClientDB.State = Data.ConnectionState.Open Then
                conClientDB.Close()
            End If
        End Try
        Return strEmail

    End Function

    ''' <summary>
    ''' Builds the Stay Informed link to the affiliation update page under the web root returned by
    ''' the login web service, with the encrypted profile ID as the ProfileID query value. Any
    ''' failure, including the web service call, is logged and returns an empty string.
    ''' </summary>
    Public Function GetAffiliationUpdateLink(ByVal ProfileID As Integer, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String

        Dim strString As String = ""

        Try

            Dim encrypt As New WC_Encryption
            Dim wsLogin As New WC_Comm.com.syvatix.ws.EVRATORLogin
            Dim strPath As String = wsLogin.GetWebRoot(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
            Dim strEncrypted As String
            Dim strEncryptedProfileID As String

            strEncryptedProfileID = encrypt.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileID.ToString)
            strEncrypted = (encrypt.Encrypt("REQUEST_KEY_PLACEHOLDER", LicenseKey))

            Dim strLink As String = strPath & "/CALLANIX/External/WCPages/WCPortal/PortalUpdateAffiliations.aspx?ProfileID=" & strEncryptedProfileID

            If IsHTML Then
                ' The caret placeholders are replaced with Chr(34), so a link X becomes <a
                ' href="X">Stay Informed</a>.
                strString = "<a " & Replace("href=^" & strLink & "^", "^", Chr(34)) & ">" & "Stay Informed" & "</a>"
            Else
                strString = "Stay Informed:  " & strLink
            End If

        Catch ex As Exception
            Dim log As New WC_EventLog(Me.ServiceName)
            log.WriteToEventLog(ex.GetBaseException.ToString(), WC_EventLog.EventType.EventError)
        End Try

        Return strString
    End Function

    ''' <summary>
    ''' Appends a new row to DsProfile1.Profile with empty text and a zero main contact ID, so its
    ''' typed properties can be read without hitting DBNull.
    ''' </summary>
    Public Sub CreateBlankProfileDataRow()
        Try

            Dim ProfileRows As dsProfile.ProfileRow
            ProfileRows = Me.DsProfile1.Profile.NewProfileRow

            ProfileRows.Address1 = ""
            ProfileRows.Address2 = ""
            ProfileRows.ASF = ""
            ProfileRows.City = ""
            ProfileRows.State = ""
            ProfileRows.Zip = ""
            ProfileRows.HomePhone = ""
            ProfileRows.WorkPhone = ""
            ProfileRows.Fax = ""
            ProfileRows.Website = ""
            ProfileRows.UserName = ""
            ProfileRows.Password = ""
            ProfileRows.MainContactEmail = ""
            ProfileRows.MainContactFirstName = ""
            ProfileRows.MainContactLastName = ""
            ProfileRows.MainContactProfileID = 0

            Me.DsProfile1.Profile.Rows.Add(ProfileRows)

        Catch ex As Exception
            Dim log As New WC_EventLog(Me.ServiceName)
            log.WriteToEventLog(ex.GetBaseException.ToString(), WC_EventLog.EventType.EventError)
        End Try

    End Sub


#End Region

End Class
