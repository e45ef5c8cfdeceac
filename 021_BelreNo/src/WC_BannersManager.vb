''' <summary>
''' Reads and writes rows of the Banners table for WC_Banners objects and derives the keyword tags
''' used to choose banner ads for a page. Insert, Update and Delete each build an SQL statement from
''' the object's fields and run it through a new WC_Data, either alone or on a connection and
''' transaction the caller supplies. Save drives all three inside one transaction according to each
''' object's collection state. Loaders fill objects through MapDataReaderToObject, and the name
''' lists merge configured banner names with those stored in the table. The keyword helpers turn a
''' page URL and category IDs into tag strings, querying the listing category tables only for
''' directory pages.
''' </summary>
Public Class WC_BannersManager



#Region "Basic CRUD"

    ''' <summary>
    ''' Stamps the audit fields on obj, writes one new Banners row and stores the value
    ''' ExecuteInsertCommand returns in obj.BannerID. When TransactionConnection is given, the
    ''' statement runs on that connection with TransactionObject, which is how Save keeps every
    ''' insert inside its transaction; otherwise WC_Data runs it by itself. Only
    ''' TransactionConnection is tested, so passing a connection without a transaction hands Nothing
    ''' through as the transaction.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_Banners, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' DateCreated, DateChanged and ChangedBY are filled before the query is built because the
        ' query text reads them back from obj; any values the caller set for these fields are
        ' replaced.
        obj.DateCreated = Date.Now.ToString
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBY = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            ' Every value is concatenated into the statement text: numeric IDs through ToString,
            ' and text through WC_Data.GetStringSQLValue with a per-column number (1073741823 for
            ' the image, link and alternate text, 500 for Keyword, 254 for BannerName, 50 for
            ' ChangedBY and Target). Display dates are written without time and audit dates with
            ' time. The column list and the VALUES list must stay in the same order when a column
            ' is added.
            Dim Query As String = "Insert Into Banners(ProfileID, ImageURl, NavigateURL, AlternateText, Keyword, DisplayStartDate, DisplayEndDate, DateCreated, DateChanged, ChangedBY, Target, BannerName, BannerTypeID, BannerFormat)" _
                & "VALUES(" & obj.ProfileID.ToString & ", " & WC_Data.GetStringSQLValue(obj.ImageURl, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.NavigateURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.AlternateText, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.Keyword, 500) & ", " & WC_Data.GetDateSQLValue(obj.DisplayStartDate) & ", " & WC_Data.GetDateSQLValue(obj.DisplayEndDate) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBY, 50) & ", " & WC_Data.GetStringSQLValue(obj.Target, 50) & ", " & WC_Data.GetStringSQLValue(obj.BannerName, 254) & ", " & obj.BannerTypeID.ToString & ", " & obj.BannerFormat.ToString & ")"
            Dim dm As New WC_Data
            If TransactionConnection IsNot Nothing Then
                ' The returned value becomes BannerID, so after a successful insert the object no
                ' longer passes Save's BannerID = 0 test for new items.
                obj.BannerID = dm.ExecuteInsertCommand(Query, TransactionConnection, TransactionObject)
            Else
                obj.BannerID = dm.ExecuteInsertCommand(Query)
            End If
            dm.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose BannerID matches obj.BannerID, so obj must carry
    ''' complete values, not only the changed ones. DateChanged and ChangedBY are refreshed here,
    ''' but DateCreated is written from obj as it stands, so an object whose DateCreated was not
    ''' loaded from the table replaces the stored creation date.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_Banners, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBY = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            ' Uses the same value formatting and per-column numbers as Insert; keep the two in
            ' step when a column changes.
            Dim Query As String = "Update Banners Set ProfileID = " & obj.ProfileID.ToString & ", ImageURl = " & WC_Data.GetStringSQLValue(obj.ImageURl, 1073741823) & ", NavigateURL = " & WC_Data.GetStringSQLValue(obj.NavigateURL, 1073741823) & ", AlternateText = " & WC_Data.GetStringSQLValue(obj.AlternateText, 1073741823) & ", Keyword = " & WC_Data.GetStringSQLValue(obj.Keyword, 500) & ", DisplayStartDate = " & WC_Data.GetDateSQLValue(obj.DisplayStartDate) & ", DisplayEndDate = " & WC_Data.GetDateSQLValue(obj.DisplayEndDate) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBY = " & WC_Data.GetStringSQLValue(obj.ChangedBY, 50) & ", Target = " & WC_Data.GetStringSQLValue(obj.Target, 50) & ", BannerName = " & WC_Data.GetStringSQLValue(obj.BannerName, 254) & ", BannerTypeID = " & obj.BannerTypeID.ToString & ", BannerFormat = " & obj.BannerFormat.ToString & " Where BannerID = " & obj.BannerID.ToString
            Dim dm As New WC_Data
            If TransactionConnection IsNot Nothing Then
                dm.ExecuteUpdateCommand(Query, TransactionConnection, TransactionObject)
            Else
                dm.ExecuteUpdateCommand(Query)
            End If
            dm.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row by BannerID alone; no other field of obj is read. The connection and
    ''' transaction arguments work as in Insert.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_Banners, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Query As String = "Delete From Banners Where BannerID = " & obj.BannerID.ToString
            Dim dm As New WC_Data
            If TransactionConnection IsNot Nothing Then
                dm.ExecuteDeleteCommand(Query, TransactionConnection, TransactionObject)
            Else
                dm.ExecuteDeleteCommand(Query)
            End If
            dm.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Persists a whole list in one transaction: items are inserted, updated or deleted in list
    ''' order according to their ObjectCollectionState. The connection opened here is shared by the
    ''' Insert, Update and Delete calls through their optional arguments, and each of those calls
    ''' creates and disposes its own WC_Data around it.
    ''' </summary>
    Public Sub Save(ByVal objCollection As System.Collections.Generic.List(Of WelviNo.WC_Banners))

        Dim dm As New WC_Data

        'Open a database connection and begin a transaction on that connection
        dm.Connection.Open()
        Dim tx As SqlClient.SqlTransaction
        ' Everything up to Commit runs under this one transaction at ReadUncommitted isolation.
        ' The transaction has to be handed to each call because SqlClient rejects a command on
        ' this connection that is not enlisted in its pending transaction.
        tx = dm.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            For Each o In objCollection

                ' An item with BannerID 0 has never been stored, so it is forced to Added whatever
                ' state it carried. For example, a new item flagged Removed is inserted rather
                ' than skipped.
                If o.BannerID = 0 Then
                    o.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added

                End If

                ' Any state other than Added, Modified and Removed, such as UnChanged, falls
                ' through with no statement run.
                Select Case o.ObjectCollectionState

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(o, dm.Connection, tx)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(o, dm.Connection, tx)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(o, dm.Connection, tx)

                End Select

            Next

            'commit transactions and reset objectcollection states to unchanged
            tx.Commit()

            ' States are reset only after Commit succeeds, so a failed save leaves every item's
            ' flag as it was.
            For Each o In objCollection
                o.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.UnChanged
            Next

        Catch ex As Exception
            'Rollback transaction due to an error occurance. Don't do anything when there's a rollback error
            WC_SQLTransaction.RollBackTransaction(tx, ex)

        Finally
            'Close database connection
            dm.Dispose()

        End Try

    End Sub
#End Region

#Region "DataTables"

    ''' <summary>
    ''' Loads the banners whose IDs are in BannerIDs, one object per matching row, in the order the
    ''' database returns them; IDs with no row are simply absent. An empty list returns an empty
    ''' result without touching the database.
    ''' </summary>
    Public Function GetBannersList(ByVal BannerIDs As List(Of Integer)) As List(Of WelviNo.WC_Banners)
        Dim objCollection As New List(Of WelviNo.WC_Banners)
        Dim WC_Data As New WC_Data

        Try
            If BannerIDs.Count > 0 Then
                ' WC_ListHelper joins the IDs into the IN list. Select * brings back every column,
                ' and MapDataReaderToObject copies each one it knows.
                Dim sqlstr = "Select * From Banners Where BannerID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(BannerIDs, False) & ")"
                WC_Data.OpenDataReader(sqlstr)
                Do While WC_Data.DataReader.Read
                    Dim obj As New WelviNo.WC_Banners
                    Me.MapDataReaderToObject(WC_Data.DataReader, obj)
                    ' Follows MapDataReaderToObject so that it operates on the fully loaded
                    ' object.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                Loop
                WC_Data.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex

        Finally
            WC_Data.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' Returns each distinct BannerName in the table as a pair whose Name and Value are both the
    ''' name. A NULL name reads as DBNull, whose ToString is an empty string, so it shows up as one
    ''' entry with an empty Name and Value.
    ''' </summary>
    Public Shared Function GetBannerNameList() As List(Of WelviNo.WC_NameValue)
        Dim objCollection As New List(Of WelviNo.WC_NameValue)
        Dim WC_Data As New WC_Data

        Try


            Dim sqlstr = "Select Distinct BannerName From Banners"
                WC_Data.OpenDataReader(sqlstr)
                Do While WC_Data.DataReader.Read
                    Dim obj As New WelviNo.WC_NameValue
                obj.Name = WC_Data.DataReader("BannerName").ToString
                obj.Value = WC_Data.DataReader("BannerName").ToString
                objCollection.Add(obj)
                Loop
                WC_Data.CloseDataReader()

        Catch ex As Exception
            Throw ex

        Finally
            WC_Data.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' Builds the list of banner names: configured pick-list names first, then each table name
    ''' whose lowercase form matches nothing already in the list. Because table names are checked
    ''' against the growing list, two table names that differ only by case add just the first. For
    ''' example, configured TopBanner plus table names topbanner and Sponsor gives TopBanner,
    ''' Sponsor.
    ''' </summary>
    Public Shared Function GetDirectoryBannerNameList() As List(Of WelviNo.WC_NameValue)
        Dim objCollection As New List(Of WelviNo.WC_NameValue)
        For Each Banner In WelviNo.WC_ConfigSetting.GetPickList_BannerNames()
            objCollection.Add(Banner)
        Next
        Dim AddBanner As Boolean
        For Each DBBanner In GetBannerNameList()
            ' AddBanner becomes True when a match is found, so True here means the name is already
            ' present and is skipped. The inner loop scans the whole list without stopping at the
            ' first match.
            AddBanner = False
            For Each Banner In objCollection
                If Banner.Name.ToLower = DBBanner.Name.ToLower Then
                    AddBanner = True
                End If
            Next
            If AddBanner = False Then
                objCollection.Add(DBBanner)
            End If
        Next

        Return objCollection
    End Function

    ''' <summary>
    ''' Returns a table of the listed banners with their display dates, plus the end date's month
    ''' name and year as text from SQL Server's DATENAME. An empty strDBConnection uses WC_Data's
    ''' default connection; any other value is handed to the WC_Data constructor, so the same query
    ''' can run against another database.
    ''' </summary>
    Public Function GetBannersForRenewalsByBannerIDsDataTable(ByVal BannerIDs As List(Of Integer), Optional ByVal strDBConnection As String = "") As DataTable
        Dim WC_Data As WC_Data
        Dim objTable As New DataTable
        Try
            If strDBConnection = "" Then
                WC_Data = New WC_Data
            Else
                WC_Data = New WC_Data(strDBConnection)

            End If

            Dim sqlstr = "Select BannerID, ProfileID, DisplayStartDate, DisplayEndDate, datename(month, DisplayEndDate) As DisplayEndMonth, datename(year, DisplayEndDate) As DisplayEndYear From Banners Where BannerID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(BannerIDs, False) & ")"

            Dim da = WC_Data.GetDataAdapter(sqlstr)
            ' When the adapter's connection is closed, Fill opens it and closes it again, so no
            ' explicit Open is needed here.
            da.Fill(objTable)

        Catch ex As Exception
            'When soemthing error is in the connection string, then dont't throw error, hence catch that particular error and ignore it here
            If ex.Message.Contains("Login failed") Then
            Else
                ' Any exception whose message contains Login failed is dropped, and the method
                ' then returns the table it created, which is empty because Fill never completed;
                ' every other exception is rethrown.
                Throw ex
            End If

        Finally
            WC_Data.Dispose()
        End Try

        Return objTable
    End Function

    ''' <summary>
    ''' Lists the banner-to-order-detail links for the given orders by joining
    ''' OrderDetailBannerAdMapping to AdCampaignOrderDetails on OrderDetailID. Each mapping row
    ''' becomes one WC_PickList, so an order with several details or several banners yields several
    ''' entries.
    ''' </summary>
    Public Function GetBannerIDsForRenewalsByOrderIDs(ByVal OrderIDs As List(Of Integer)) As List(Of WelviNo.WC_PickList)
        Dim objCollection As New List(Of WelviNo.WC_PickList)
        Dim WC_Data As New WC_Data

        Try
            Dim sqlstr = "Select OrderDetailBannerAdMapping.BannerAdID, OrderDetailBannerAdMapping.OrderDetailID From OrderDetailBannerAdMapping Inner Join AdCampaignOrderDetails On OrderDetailBannerAdMapping.OrderDetailID = AdCampaignOrderDetails.OrderDetailID Where AdCampaignOrderDetails.OrderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderIDs, False) & ")"
            WC_Data.OpenDataReader(sqlstr)
            Do While WC_Data.DataReader.Read
                Dim obj As New WelviNo.WC_PickList
                ' The column order is reversed relative to the SELECT: ID takes OrderDetailID
                ' (column 1) and RelatedID takes BannerAdID (column 0). GetInt32 throws if either
                ' column is NULL.
                obj.ID = WC_Data.DataReader.GetInt32(1)
                obj.RelatedID = WC_Data.DataReader.GetInt32(0)
                objCollection.Add(obj)
            Loop
            WC_Data.CloseDataReader()

        Catch ex As Exception
            Throw ex

        Finally
            WC_Data.Dispose()
        End Try

        Return objCollection
    End Function

#End Region

#Region "MapDataReadertoObject"

    ''' <summary>
    ''' Copies each known column of the current row into obj, but only when the reader's result set
    ''' contains that column, so the method serves both Select * and narrower queries. Properties
    ''' whose columns are missing keep whatever obj already held. The reader must already be
    ''' positioned on a row by Read.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_Banners)

        If WC_Data.DataReaderHasColumn("BannerID", DataReader) = True Then
            obj.BannerID = WC_Data.GetDataReaderItemValue("BannerID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ImageURl", DataReader) = True Then
            obj.ImageURl = WC_Data.GetDataReaderItemValue("ImageURl", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("NavigateURL", DataReader) = True Then
            obj.NavigateURL = WC_Data.GetDataReaderItemValue("NavigateURL", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("AlternateText", DataReader) = True Then
            obj.AlternateText = WC_Data.GetDataReaderItemValue("AlternateText", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Keyword", DataReader) = True Then
            obj.Keyword = WC_Data.GetDataReaderItemValue("Keyword", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DisplayStartDate", DataReader) = True Then
            obj.DisplayStartDate = WC_Data.GetDataReaderItemValue("DisplayStartDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DisplayEndDate", DataReader) = True Then
            obj.DisplayEndDate = WC_Data.GetDataReaderItemValue("DisplayEndDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ChangedBY", DataReader) = True Then
            obj.ChangedBY = WC_Data.GetDataReaderItemValue("ChangedBY", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Target", DataReader) = True Then
            obj.Target = WC_Data.GetDataReaderItemValue("Target", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("BannerName", DataReader) = True Then
            obj.BannerName = WC_Data.GetDataReaderItemValue("BannerName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("BannerTypeID", DataReader) = True Then
            ' A new Banners column needs a matching block here as well as in Insert and Update;
            ' otherwise loaded objects write the property's default value back on the next Update.
            obj.BannerTypeID = WC_Data.GetDataReaderItemValue("BannerTypeID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("BannerFormat", DataReader) = True Then
            obj.BannerFormat = WC_Data.GetDataReaderItemValue("BannerFormat", DataReader)
        End If

    End Sub


#End Region

#Region "Functions"
    ''' <summary>
    ''' Returns one comma-separated string: the fixed built-in list followed by every non-blank name
    ''' from GetBannerNameList, in the table's order. No duplicates are removed, so a name present
    ''' in both appears twice. For example, table names 728x90 and NewSlot make the string end with
    ''' ...,other,728x90,NewSlot.
    ''' </summary>
    Public Shared Function AllBannerNames() As String
        Dim BannerList As List(Of WelviNo.WC_NameValue) = GetBannerNameList()

        Dim BannerString As String = "114X123,149x150,149x298,181x463,228x123,294X208,3_1_Rectangle1,363x208,368X208,451X208left,451X208right,648X117,728x90,banner,Banner 1,banner 2,Banner 3,Banner Ad,banner0,Banner1,Banner1CVB,Banner2,Banner3,banner4,banner5,BannerBottom,BannerInsideBottom,BannerInsideTop,bannerleft,bannername,bannerright,bannerside,BannerTop,block,Bottom,Bottom Middle,bottombanner,bottomBannerNumber1,bottomBannerNumber2,bottomBannerNumber3,BottomeBanner,bottomleft,bottommid,bottomright,ButtonOne,center,Chamber,Content,custom_193x47,custom_193x90,Custom_618_74_1,custom_674x89,Full,Full Banner,full_banner,full_banner1,Full_Banner2,FullBanner,FullBanner_chamber,FullBanner_visit,fullBanner1,Global,HalfBanner,HalfBanner2,halfrectangle,HeaderImage_chamber,HeaderImage_visit,Home,Home Page,home1textad,home2textad,home3textad,home4textad,home5textad,homebanner2,HomeEN,HomeES,hp1,HSBC Home Page,hvcb mobile_leaderboard,indexbanner,Large,largerectangle,leaderboard,Leaderboard_chamber,Leaderboard_visit,Leaderboard1,left,liveleaderboard,logo banner,lower,lowerleft,lowerright,mbanner1,medium_rectangle,Medium_Rectangle1,MediumRectange,mediumrectangle,MediumRectangle2,MediumRectangle3,MedRect,MedRect2,MedRect3,memberbanner1,memberbanner2,membership 1,Mid,Middle,mobile leaderboard,mobile_leaderboard,Rectangle,rectangle1,Rectangle3x1,right,Right1,Right2,Sauare1,Second Banner,side,Side Banner Ad,side1,Side4,sidebanner,SideBanner1,SideBanner2,Small,small_square,smallbanner1,SmallBanner2,specialbannerplace,Sponsor,Sponsor1,Sponsor2,Sponsor3,Sponsor4,Sponsor5,Sponsor6,Sponsor8,sponsorad,Sponsorship,Square,square 1,Square_Button1,square1,Square1_1,Square1_2,Square1_3,Square1_chamber,Square1_visit,Square2,Square2_1,Square2_2,Square2_3,Square2_chamber,Square2_visit,square3,Square3_1,Square3_2,Square3_3,square4,squarebutton,SquareButton_chamber,SquareButton_visit,SquareButton1,SquareButton2,textad1,textad2,textad3,top,Top Banner,Top Bottom,TopBanner,topbanner1,topleft,TopLeftBanner,topright,TRACE,upper,Vertical_Rectangle1,VerticalBanner,VerticalRectangle,BelbeNixInternational,Wide Skyscraper,WideSkyscraper,Skyscraper,halfpage,PushDown,other"
        ' The Nothing and Any checks keep the built-in list unchanged when the table holds no
        ' names. The blank filter drops the empty entry that a NULL BannerName produces.
        If BannerList IsNot Nothing AndAlso BannerList.Any Then
            Dim separator As String = ","
            Dim AdditionalBanners As String = String.Join(separator, BannerList.Where(Function(x) Not String.IsNullOrWhiteSpace(x.Name)).Select(Function(x) x.Name).ToList)
            ' If every table name was blank, the join is empty, and this check stops a trailing
            ' comma from being added.
            If Not String.IsNullOrWhiteSpace(AdditionalBanners) Then
                BannerString &= "," & AdditionalBanners
            End If

        End If
        Return BannerString

    End Function

#Region "Banner Ad Tracking"

    ''' <summary>
    ''' Maps a page URL to one ad keyword. Known event, news, coupon, member and login pages map to
    ''' fixed words, tested in order so the first matching group wins. For example,
    ''' /events/eventdetail.aspx gives Events, not EventDetails, and /portal/couponadmin.aspx gives
    ''' MembersOnly, not Login. Any other URL is stripped of separators and fixed tokens. A Nothing
    ''' URL throws at ToLower.
    ''' </summary>
    Public Shared Function GetDynamicAdKeywordFromUrl(ByVal URL As String) As String
        Dim strDynamicKeyword As String = ""

        ' Lowercasing once here means every Contains test below compares against lowercase
        ' patterns.
        strDynamicKeyword = URL.ToLower
        If strDynamicKeyword.Contains("eventstartpage.aspx") Or strDynamicKeyword.ToLower.Contains("/events") Or strDynamicKeyword.ToLower.Contains("eventsubmission.aspx") Then ' This will handle events.aspx
            strDynamicKeyword = "Events"
        ElseIf strDynamicKeyword.ToLower.Contains("eventresults.aspx") Or strDynamicKeyword.ToLower.Contains("eventdetail.aspx") Then
            strDynamicKeyword = "EventDetails"
        ElseIf strDynamicKeyword.Contains("headlinelistingstart.aspx") Or strDynamicKeyword.ToLower.Contains("newsarticledisplay.aspx") Or strDynamicKeyword.ToLower.Contains("newsarticleresults.aspx") Or strDynamicKeyword.ToLower.Contains("/news") Or strDynamicKeyword.ToLower.Contains("newslistingstart.aspx") Or strDynamicKeyword.ToLower.Contains("newssearchstart.aspx") Then
            strDynamicKeyword = "News"
        ElseIf strDynamicKeyword.Contains("coupondetails.aspx") Or strDynamicKeyword.ToLower.Contains("couponlist.aspx") Or strDynamicKeyword.ToLower.Contains("/coupons") Then
            strDynamicKeyword = "Coupons"
        ElseIf strDynamicKeyword.Contains("couponadmin.aspx") Or strDynamicKeyword.ToLower.Contains("changeloginpage.aspx") Or strDynamicKeyword.ToLower.Contains("portalstartpage.aspx") Or strDynamicKeyword.ToLower.Contains("portalupdateaffiliations.aspx") Or strDynamicKeyword.ToLower.Contains("portalupdateprofile.aspx") Or strDynamicKeyword.ToLower.Contains("profileupdate.aspx") Or strDynamicKeyword.ToLower.Contains("profileupdatethankyou.aspx") Or strDynamicKeyword.ToLower.Contains("survey.aspx") Or strDynamicKeyword.ToLower.Contains("surveylist.aspx") Then
            strDynamicKeyword = "MembersOnly"
        ElseIf strDynamicKeyword.Contains("/portal") Or strDynamicKeyword.ToLower.Contains("forgotlogin.aspx") Or strDynamicKeyword.ToLower.Contains("portallogin.aspx") Or strDynamicKeyword.ToLower.Contains("portallogout.aspx") Then
            strDynamicKeyword = "Login"
        Else
            ' Replace removes every occurrence, not just a trailing one, so the whole string
            ' collapses. For example, /about-us.aspx becomes about-us.aspx, then aboutus.aspx,
            ' then aboutusaspx and finally aboutus. When a full URL is passed, its scheme and host
            ' stay in the keyword with only the listed characters removed.
            strDynamicKeyword = Replace(strDynamicKeyword, "/", "") ' Remove slash at the end of pages if any
            strDynamicKeyword = Replace(strDynamicKeyword, "/", "") ' Remove slash at the end of pages if any for second time in case of URLs like abc.com/shopdotcom/index.aspx
            strDynamicKeyword = Replace(strDynamicKeyword, "-", "") ' Remove hyphen at the end of pages if any for listing1-blue-clue.aspx
            strDynamicKeyword = Replace(strDynamicKeyword, " ", "") ' Remove space anywhere if any
            strDynamicKeyword = Replace(strDynamicKeyword, ".", "") ' Remove period anywhere in case of URLs like abc.com/abc.def.aspx
            strDynamicKeyword = Replace(strDynamicKeyword, ",", "") ' Remove comma anywhere in case of URLs like shopdotcom.com,aspx
            strDynamicKeyword = Replace(strDynamicKeyword, "_", "") ' Remove underscore anywhere in case of URLs like shopdotcom_aspx
            ' The aspx token is removed after the periods, so index.aspx has already become
            ' indexaspx and ends as index. The token is also removed wherever it appears inside a
            ' page name.
            strDynamicKeyword = Replace(strDynamicKeyword, "aspx", "") ' Remove aspx for page names like index.aspx
            strDynamicKeyword = Replace(strDynamicKeyword, "callanix", "") ' Remove callanix for page names like wcdirectory.callanix
            strDynamicKeyword = Replace(strDynamicKeyword, "external", "") ' Remove external for page names like wcdirectory.callanix
            strDynamicKeyword = Replace(strDynamicKeyword, "wcpages", "") ' Remove  wcpages for page names like wcpageslive.aspx

            ' A bare index page or an empty URL ends as homeindex; for example, /index.aspx has
            ' been reduced to index by this point.
            If strDynamicKeyword = "index" Or strDynamicKeyword = "" Then
                strDynamicKeyword = "homeindex" 'Except From Banners.aspx page.
            End If
        End If

        Return strDynamicKeyword
    End Function

    ''' <summary>
    ''' Returns the run-of-site tags for a page: #all always comes first, followed by the tags for
    ''' the first matching site section, or #content when none matches. Only directory pages use the
    ''' category and listing IDs, which are passed straight to GetRunOfDirectoryAdKeywords. For
    ''' example, /V12/News/item.aspx gives #all, #news.
    ''' </summary>
    Public Shared Function GetRunOfSiteAdKeywords(ByVal URL As String, ByVal StandardCategoryID As Integer, ByVal CategoryID As Integer, ByVal SubCategoryID As Integer, ByVal ListingID As Integer) As List(Of String)
        Dim RunOfSiteKeywords As New List(Of String)
        Dim TempURL As String = URL.ToLower.Trim
        RunOfSiteKeywords.Add("#all")
        ' The /v12/ tests use the lowercased, trimmed TempURL, while the /wc tests use URL
        ' unchanged, so those match only when the URL writes them in lowercase.
        If TempURL.Contains("/v12/directory/") Or URL.Contains("/wcdirectory/") Then
            For Each tag In GetRunOfDirectoryAdKeywords(StandardCategoryID, CategoryID, SubCategoryID, ListingID)
                RunOfSiteKeywords.Add(tag)
            Next
        ElseIf TempURL.Contains("/v12/event/") Or URL.Contains("/wcevents/") Then
            RunOfSiteKeywords.Add("#events")
        ElseIf TempURL.Contains("/v12/news/") Or URL.Contains("/wcnews/") Then
            RunOfSiteKeywords.Add("#news")
        ElseIf TempURL.Contains("/v12/coupon/") Or URL.Contains("/wccoupons/") Then
            RunOfSiteKeywords.Add("#coupons")
        ElseIf TempURL.Contains("/v12/ecommerce/") Or URL.Contains("/wcecommerce/") Then
            RunOfSiteKeywords.Add("#ecommerce")
        ElseIf TempURL.Contains("/v12/portal/") Or URL.Contains("/wcportal/") Then
            RunOfSiteKeywords.Add("#portal")
        Else
            'Home Page, Site Features, FAQ, About Us, Site Map, .com Logo, Sign Up, Contact Chambers, Submit an Event, Upcoming Events, Submit News
            RunOfSiteKeywords.Add("#content")
        End If
        Return RunOfSiteKeywords
    End Function

    ''' <summary>
    ''' Returns #directory followed by one tag per standard category found for the most specific ID
    ''' given. Only the first positive ID, in the order StandardCategoryID, CategoryID,
    ''' SubCategoryID, ListingID, is used, and a standard category ID is taken as given without a
    ''' lookup. With every ID zero or negative, only #directory is returned.
    ''' </summary>
    Public Shared Function GetRunOfDirectoryAdKeywords(ByVal StandardCategoryID As Integer, ByVal CategoryID As Integer, ByVal SubCategoryID As Integer, ByVal ListingID As Integer) As List(Of String)
        Dim RunOfDirectoryKeywords As New List(Of String)
        RunOfDirectoryKeywords.Add("#directory")
        If StandardCategoryID > 0 Or CategoryID > 0 Or SubCategoryID > 0 Or ListingID > 0 Then
            Dim StandardCatList As New List(Of Integer)

            Dim Query As String = ""
            Dim WC_Data As New WC_Data
            Try
                If StandardCategoryID > 0 Then
                    Query = "Select " & StandardCategoryID & " As StandardCategoryID"
                ElseIf CategoryID > 0 Then
                    ' The other three cases look up the distinct standard categories through
                    ' ListingCategory, starting from the category itself, the subcategory's
                    ' category, or the listing's categories.
                    Query = "Select Distinct StandardCategoryID from ListingCategory Where CategoryID in (Select CategoryID From ListingCategory Where CategoryID = " & CategoryID & ")"
                ElseIf SubCategoryID > 0 Then
                    Query = "Select Distinct StandardCategoryID from ListingCategory Where CategoryID in (Select CategoryID From ListingSubCategory Where SubCategoryID = " & SubCategoryID & ")"
                ElseIf ListingID > 0 Then
                    Query = "Select Distinct StandardCategoryID from ListingCategory Where CategoryID in (Select CategoryID From Listing Where ListingID = " & ListingID & ")"
                Else
                    Query = "Select 0 As StandardCategoryID"
                End If
                WC_Data.OpenDataReader(Query)
                Do While WC_Data.DataReader.Read
                    Dim StandardCatID As Integer = WC_Data.DataReader("StandardCategoryID")
                    StandardCatList.Add(StandardCatID)
                Loop
                WC_Data.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                WC_Data.Dispose()
            End Try

            ' Standard category IDs 1 to 23 each map to a fixed tag, and any other value adds
            ' #other, once per such ID. For example, a listing whose categories belong to standard
            ' categories 6 and 12 yields #directory, #computersittechnology, #healthcare.
            For Each cat In StandardCatList
                Select Case cat
                    Case 1
                        RunOfDirectoryKeywords.Add("#advertisingmedia")
                        Exit Select
                    Case 2
                        RunOfDirectoryKeywords.Add("#agriculturefishingforestry")
                        Exit Select
                    Case 3
                        RunOfDirectoryKeywords.Add("#artscultureentertainment")
                        Exit Select
                    Case 4
                        RunOfDirectoryKeywords.Add("#automotiveaviationmarine")
                        Exit Select
                    Case 5
                        RunOfDirectoryKeywords.Add("#businessprofessionalservices")
                        Exit Select
                    Case 6
                        RunOfDirectoryKeywords.Add("#computersittechnology")
                        Exit Select
                    Case 7
                        RunOfDirectoryKeywords.Add("#communications")
                        Exit Select
                    Case 8
                        RunOfDirectoryKeywords.Add("#employmentstaffing")
                        Exit Select
                    Case 9
                        RunOfDirectoryKeywords.Add("#familycommunitynonprofit")
                        Exit Select
                    Case 10
                        RunOfDirectoryKeywords.Add("#financeinsurance")
                        Exit Select
                    Case 11
                        RunOfDirectoryKeywords.Add("#governmenteducation")
                        Exit Select
                    Case 12
                        RunOfDirectoryKeywords.Add("#healthcare")
                        Exit Select
                    Case 13
                        RunOfDirectoryKeywords.Add("#homegarden")
                        Exit Select
                    Case 14
                        RunOfDirectoryKeywords.Add("#industrialmanufacturing")
                        Exit Select
                    Case 15
                        RunOfDirectoryKeywords.Add("#lodgingtraveltourism")
                        Exit Select
                    Case 16
                        RunOfDirectoryKeywords.Add("#personalservicescare")
                        Exit Select
                    Case 17
                        RunOfDirectoryKeywords.Add("#petsveterinary")
                        Exit Select
                    Case 18
                        RunOfDirectoryKeywords.Add("#publicutilitiesenvironment")
                        Exit Select
                    Case 19
                        RunOfDirectoryKeywords.Add("#realestateconstruction")
                        Exit Select
                    Case 20
                        RunOfDirectoryKeywords.Add("#religiousorganizations")
                        Exit Select
                    Case 21
                        RunOfDirectoryKeywords.Add("#restaurantsfoodbeverages")
                        Exit Select
                    Case 22
                        RunOfDirectoryKeywords.Add("#shoppingspecialtyretail")
                        Exit Select
                    Case 23
                        RunOfDirectoryKeywords.Add("#sportsrecreation")
                        Exit Select
                    Case Else
                        RunOfDirectoryKeywords.Add("#other")
                End Select
            Next

            ' When the lookup returned no rows, as for an unknown ListingID, only #directory is in
            ' the list, so #other is added to give the page a category tag.
            If RunOfDirectoryKeywords.Count < 2 Then RunOfDirectoryKeywords.Add("#other")
        End If
        Return RunOfDirectoryKeywords
    End Function

    ''' <summary>
    ''' Returns True only when both IDs are positive and a Banners row with that ID and profile
    ''' falls within its display window. Otherwise it returns False, and no query runs when either
    ''' ID is not positive.
    ''' </summary>
    Public Shared Function IsBannerActive(BannerID As Integer, ProfileID As Integer) As Boolean
        Dim blnBannerActive As Boolean = False
        If BannerID > 0 And ProfileID > 0 Then
            Dim WC_Data As New WC_Data
            Try
                Dim Query As String = ""
                ' GETDATE()+1 and GETDATE()-1 shift the current time by one day, widening the
                ' window by a day on each side. For example, a banner whose DisplayEndDate is
                ' today at midnight still counts as active until midnight tonight, and one
                ' starting tomorrow morning already counts as active now.
                Query = "select count(*) as count from banners where DisplayStartDate < GETDATE()+1 and DisplayEndDate > GETDATE()-1 And bannerid=" & BannerID.ToString & " And profileid=" & ProfileID.ToString
                WC_Data.OpenDataReader(Query)
                ' The count query returns a single row, so the loop runs once and the flag is set
                ' when the count is above zero.
                Do While WC_Data.DataReader.Read
                    Dim MatchingRunningBanners As Integer = WC_Data.DataReader("count")
                    If MatchingRunningBanners > 0 Then
                        blnBannerActive = True
                    End If
                Loop
                WC_Data.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                WC_Data.Dispose()
            End Try
        End If
        Return blnBannerActive
    End Function

#End Region

#End Region

End Class
