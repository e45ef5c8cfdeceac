''' <summary>
''' Links web profiles with community user records by sending SQL text through a new IG_Data
''' instance in each method. Assigning a profile to a community user also copies the affiliation
''' codes of that user's community groups onto the profile through IG_ProfileAffCode. Unassigning
''' deletes those codes again. Each method passes any failure on to its caller by rethrowing it.
''' </summary>
Public Class WC_Community

    Public Sub New()
        'Set the current culture of thsi service to the standard US Culture so numbers a worked on consistently in all stacks
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' The result is the initial 0 set below. The caller learns about a failure only through the
    ''' rethrown exception.
    ''' </summary>
    Public Function AddProfileToCommunity(ByVal ProfileID As Integer) As Integer

        Dim intCommunityID As Integer = 0
        Try
            ' The SQL text is the stored procedure name followed by the profile ID. For example,
            ' ProfileID 42 gives "WC_Community_SP_UserMaster_CreateFromProfileID 42".
            Dim strSQL As String = "WC_Community_SP_UserMaster_CreateFromProfileID " & ProfileID.ToString

            Dim objIGData As New IG_Data("")
            objIGData.ExecuteInsertCommand(strSQL, Nothing, Nothing)

            objIGData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return intCommunityID

    End Function


    ''' <summary>
    ''' Requires that no community user already has ProfileID in WC_ProfileID, so one profile maps
    ''' to at most one community user. The count query runs before the update, and on a match the
    ''' method throws without writing anything.
    ''' </summary>
    Public Sub AssignCommunityUserProfileID(ByVal CommunityID As Integer, ByVal ProfileID As Integer)

        Try

            Dim strSQLCheckCommunityProfileID As String = "Select Count(*) From Community_UserMaster Where WC_ProfileID = " & ProfileID.ToString
            Dim strSQL As String = "Update Community_UserMaster Set Community_UserMaster.WC_ProfileID = " & ProfileID.ToString & " Where Community_UserMaster.ProfileID = " & CommunityID.ToString

            Dim objIGData As New IG_Data("")
            If CType(objIGData.ExecuteScalarCommand(strSQLCheckCommunityProfileID, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer) = 0 Then
                objIGData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

                'assign new community account to related Groups in Community
                Dim strSQLCommand_GetGroupAffCodes As String = "Select Community_GroupAffCode.AffCode From Community_GroupMember Inner Join Community_GroupAffCode on Community_GroupMember.GroupID = Community_GroupAffCode.GroupID  Where UserProfileID = " & CommunityID.ToString
                ' Groups are found by the community ID, but the codes are written against
                ' ProfileID, with one InsertAffCode call for each non-blank code. For example,
                ' membership in groups with codes "A1" and "B2" gives two inserts, and a code
                ' shared by two groups is inserted twice.
                objIGData.OpenDataReader(strSQLCommand_GetGroupAffCodes)
                While objIGData.DataReader.Read
                    Dim strAffCode As String = objIGData.DataReader.GetString(0).Trim
                    If strAffCode.Trim <> "" Then
                        Dim objIGProfileAffCode As New IG_ProfileAffCode
                        objIGProfileAffCode.ProfileID = ProfileID
                        objIGProfileAffCode.AffCode = strAffCode
                        objIGProfileAffCode.InsertAffCode(Nothing, Nothing)
                    End If
                End While
                objIGData.CloseDataReader()

                objIGData.Dispose()
            Else
                objIGData.Dispose()
                ' The caller receives this exception, whose message names the conflicting profile
                ' ID.
                Throw New Exception("There is already a Community User assigned with ProfileID " & ProfileID.ToString)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Sets WC_ProfileID back to 0 and deletes, for ProfileID, each non-blank code of the groups
    ''' the community user belongs to now. ProfileID is not compared with the value that was stored.
    ''' </summary>
    Public Sub UnssignCommunityUserProfileID(ByVal CommunityID As Integer, ByVal ProfileID As Integer)

        Try
            Dim strSQL As String = "Update Community_UserMaster Set Community_UserMaster.WC_ProfileID = 0 Where Community_UserMaster.ProfileID = " & CommunityID.ToString

            Dim objIGData As New IG_Data("")
            objIGData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            Dim strSQLCommand_GetGroupAffCodes As String = "Select Community_GroupAffCode.AffCode From Community_GroupMember Inner Join Community_GroupAffCode on Community_GroupMember.GroupID = Community_GroupAffCode.GroupID  Where UserProfileID = " & CommunityID.ToString
            objIGData.OpenDataReader(strSQLCommand_GetGroupAffCodes)
            While objIGData.DataReader.Read
                Dim strAffCode As String = objIGData.DataReader.GetString(0).Trim
                If strAffCode.Trim <> "" Then
                    Dim objIGProfileAffCode As New IG_ProfileAffCode
                    objIGProfileAffCode.ProfileID = ProfileID
                    objIGProfileAffCode.AffCode = strAffCode
                    objIGProfileAffCode.DeleteAffCode(Nothing, Nothing)
                End If
            End While
            objIGData.CloseDataReader()

            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub DeleteUserFromCommunity(ByVal CommunityID As Integer)

        Try
            Dim strSQL As String = "Delete From Community_UserMaster Where Community_UserMaster.ProfileID = " & CommunityID.ToString

            ' Both DELETE statements travel as one batch in a single call. For example, ID 7 gives
            ' "Delete From Community_UserMaster Where Community_UserMaster.ProfileID = 7 Delete
            ' From Community_LatestActivity Where ActivityByUserID = 7".
            strSQL = strSQL & " Delete From Community_LatestActivity Where ActivityByUserID = " & CommunityID.ToString

            Dim objIGData As New IG_Data("")
            objIGData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)

            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


End Class
