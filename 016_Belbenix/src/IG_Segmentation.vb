''' <summary>
''' Maps a fixed set of membership segments to columns of the Segmentation_View database view and
''' runs grouped aggregate queries over that view. A caller can turn a text name into a Segment with
''' ConvertSegmentNameToSegmentEnum. Each GetSegmentationDataFor... method turns the Segment into a
''' column name, builds a GROUP BY query on that column and fills a DataTable through an IG_Data
''' adapter. The three query methods differ only in what they total and sort by: row count, summed
''' AnnualDuesBilling or summed FTE.
''' </summary>
Public Class IG_Segmentation

    ''' <summary>
    ''' Each member name, uppercased, is exactly the text ConvertSegmentNameToSegmentEnum accepts,
    ''' so Segment.ToString() round-trips through it; a new member needs a matching case in both
    ''' conversion methods.
    ''' </summary>
    Public Enum Segment
        NumberOfFTEs
        LengthOfTimeAsMember
        NAICSCode
        AmountOfDues
        PrimaryCategory
        ZipCode
        City
    End Enum

    Public Sub New()
        ' The culture is set on the whole calling thread and stays in effect after this object is
        ' gone, so later code on the same thread formats numbers and dates as en-US too.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US") 'Added for conversion problem with PM Tool
    End Sub

    ''' <summary>
    ''' The returned column name is pasted straight into the query text built below, and only these
    ''' seven fixed names can come back.
    ''' </summary>
    Public Function ConvertSegmentToSegmentationSQLViewFieldName(Segment As Segment) As String
        Dim SQLViewFieldName As String = ""
        Try

            Select Case Segment
                Case IG_Segmentation.Segment.AmountOfDues
                    SQLViewFieldName = "AnnualDues_Range"
                Case IG_Segmentation.Segment.City
                    SQLViewFieldName = "Profile_City"
                Case IG_Segmentation.Segment.LengthOfTimeAsMember
                    SQLViewFieldName = "MembershipLength_Range"
                Case IG_Segmentation.Segment.NAICSCode
                    SQLViewFieldName = "NAICS_DESCR"
                Case IG_Segmentation.Segment.NumberOfFTEs
                    SQLViewFieldName = "FTE_Range"
                Case IG_Segmentation.Segment.PrimaryCategory
                    SQLViewFieldName = "PrimaryListingCategory"
                Case IG_Segmentation.Segment.ZipCode
                    SQLViewFieldName = "Profile_Zip"
                ' Reached only when an integer outside the seven defined values has been cast to
                ' Segment.
                Case Else
                    Throw New Exception("Segement not found.")
            End Select
            Return SQLViewFieldName
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function ConvertSegmentNameToSegmentEnum(ByVal SegmentName As String) As Segment
        Dim t_Segment As Segment
        Dim t_SegmentName As String
        Try
            ' Trimming and uppercasing make the match forgiving, so " zipCode " yields
            ' Segment.ZipCode; a Nothing argument fails here with a NullReferenceException before
            ' any case is tested.
            t_SegmentName = SegmentName.ToUpper().Trim()
            Select Case t_SegmentName
                Case "AMOUNTOFDUES"
                    t_Segment = IG_Segmentation.Segment.AmountOfDues
                Case "CITY"
                    t_Segment = IG_Segmentation.Segment.City
                Case "LENGTHOFTIMEASMEMBER"
                    t_Segment = IG_Segmentation.Segment.LengthOfTimeAsMember
                Case "NAICSCODE"
                    t_Segment = IG_Segmentation.Segment.NAICSCode
                Case "NUMBEROFFTES"
                    t_Segment = IG_Segmentation.Segment.NumberOfFTEs
                Case "PRIMARYCATEGORY"
                    t_Segment = IG_Segmentation.Segment.PrimaryCategory
                Case "ZIPCODE"
                    t_Segment = IG_Segmentation.Segment.ZipCode
                Case Else
                    Throw New Exception("Segment not found.")
            End Select
            Return t_Segment
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetSegmentationDataForMemberCount(ByVal Segment As IG_Segmentation.Segment, _
                                                      Optional ByVal TopN As Integer = 0) As System.Data.DataTable
        Dim t_DataTable As New System.Data.DataTable
        Try
            Dim t_IG_Data As New IG_Data("")
            Dim t_SegmentationSQLViewFieldName As String = Me.ConvertSegmentToSegmentationSQLViewFieldName(Segment)
            Dim t_ModifierForTopNRows As String = ""
            ' Zero or a negative TopN leaves the modifier empty, so every group is returned.
            If TopN > 0 Then
                t_ModifierForTopNRows = " Top " & TopN.ToString & " "
            End If
            ' Example: Segment.City with TopN 5 gives "Select  Top 5 Profile_City, Count(*) as
            ' MemberCount From Segmentation_View Group By  Profile_City Order By Count(*) DESC",
            ' which returns the five cities with the most rows, largest first.
            Dim SQLStatement As String = "Select " & _
                                         t_ModifierForTopNRows & _
                                         t_SegmentationSQLViewFieldName & _
                                         ", Count(*) as MemberCount From Segmentation_View Group By  " & _
                                         t_SegmentationSQLViewFieldName & _
                                         " Order By Count(*) DESC"
            Dim t_SQLDataAdapter As System.Data.SqlClient.SqlDataAdapter = t_IG_Data.GetDataAdapter(SQLStatement, Nothing, Nothing, System.Data.CommandType.Text, Nothing)
            ' Fill builds the columns from the result set, so the first column carries the view
            ' field's name and the second is MemberCount.
            t_SQLDataAdapter.Fill(t_DataTable)
            t_IG_Data.Dispose()
            Return t_DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetSegmentationDataForAnnualDues(ByVal Segment As IG_Segmentation.Segment, _
                                                      Optional ByVal TopN As Integer = 0) As System.Data.DataTable
        Dim t_DataTable As New System.Data.DataTable
        Try
            Dim t_IG_Data As New IG_Data("")
            Dim t_SegmentationSQLViewFieldName As String = Me.ConvertSegmentToSegmentationSQLViewFieldName(Segment)
            Dim t_ModifierForTopNRows As String = ""
            If TopN > 0 Then
                t_ModifierForTopNRows = " Top " & TopN.ToString & " "
            End If
            ' Same shape as the member-count query, but each group's value is the sum of
            ' AnnualDuesBilling, returned as column AnnualDues and sorted from the largest total
            ' down.
            Dim SQLStatement As String = "Select " & _
                                         t_ModifierForTopNRows & _
                                         t_SegmentationSQLViewFieldName & _
                                         ", Sum(AnnualDuesBilling) as AnnualDues From Segmentation_View Group By  " & _
                                         t_SegmentationSQLViewFieldName & _
                                         " Order By Sum(AnnualDuesBilling) DESC"
            Dim t_SQLDataAdapter As System.Data.SqlClient.SqlDataAdapter = t_IG_Data.GetDataAdapter(SQLStatement, Nothing, Nothing, System.Data.CommandType.Text, Nothing)
            t_SQLDataAdapter.Fill(t_DataTable)
            t_IG_Data.Dispose()
            Return t_DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetSegmentationDataForNumberOfFTEs(ByVal Segment As IG_Segmentation.Segment, _
                                                      Optional ByVal TopN As Integer = 0) As System.Data.DataTable
        Dim t_DataTable As New System.Data.DataTable
        Try
            Dim t_IG_Data As New IG_Data("")
            Dim t_SegmentationSQLViewFieldName As String = Me.ConvertSegmentToSegmentationSQLViewFieldName(Segment)
            Dim t_ModifierForTopNRows As String = ""
            If TopN > 0 Then
                ' The modifier is still empty when it is joined in here, so the result is the same
                ' " Top n " text as in the other methods.
                t_ModifierForTopNRows = " Top " & t_ModifierForTopNRows & TopN.ToString & " "
            End If
            ' Groups are ranked by summed FTE, returned as column NumberOfFTEs; passing
            ' Segment.NumberOfFTEs groups by FTE_Range and totals FTE within each range.
            Dim SQLStatement As String = "Select " & _
                                         t_ModifierForTopNRows & _
                                         t_SegmentationSQLViewFieldName & _
                                         ", Sum(FTE) as NumberOfFTEs From Segmentation_View Group By  " & _
                                         t_SegmentationSQLViewFieldName & _
                                         " Order By Sum(FTE) DESC"
            Dim t_SQLDataAdapter As System.Data.SqlClient.SqlDataAdapter = t_IG_Data.GetDataAdapter(SQLStatement, Nothing, Nothing, System.Data.CommandType.Text, Nothing)
            t_SQLDataAdapter.Fill(t_DataTable)
            t_IG_Data.Dispose()
            Return t_DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
