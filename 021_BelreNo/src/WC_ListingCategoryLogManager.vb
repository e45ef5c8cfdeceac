''' <summary>
''' Records one CategoryLog row per call with a category, subcategory, listing count, members-only
''' flag and source, timestamped by the database server's GETDATE().
''' </summary>
Public Class WC_ListingCategoryLogManager

    Public Shared Sub InsertCategoryLog(ByVal CategoryID As Integer,
                                        ByVal SubCategoryID As Integer,
                                        ByVal ListingCount As Integer,
                                        ByVal MembersOnly As Boolean,
                                        ByVal Source As String)
        Try
            ' A positive CategoryID, a positive ListingCount and a non-empty Source are all
            ' required; a Nothing Source compares equal to "" in VB, so it is skipped too.
            If CategoryID > 0 And ListingCount > 0 And Source <> "" Then
                Dim objdata As New WC_Data("")

                ' CInt(True) is -1, so a members-only row stores -1, and False stores 0.
                Dim sqlstmt As String = "Insert Into CategoryLog" &
                                        "(CategoryID, SubCategoryID, DisplayDate, TotalListed, MembersOnly, Source)" &
                                        "VALUES" &
                                        "(" & CategoryID.ToString & ", " & SubCategoryID.ToString & ", GETDATE(), " & ListingCount.ToString & ", " & CStr(CInt(MembersOnly)) & ", " &
                                         objdata.GetSQLReadyString(Source) & ")"

                objdata.ExecuteInsertCommand_Async(sqlstmt)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
