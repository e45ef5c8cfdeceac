' Sorts business listing categories into 24 fixed standard industry categories and reads category
' names, IDs and details from the database. GetStandardCategories builds the standard list in
' memory, and GetStandardCategoryID assigns a standard ID to a free-text category name by keyword
' matching through ContainsWord. The table-returning methods fill rows from SQL and then fill any
' standard ID of 0 from that keyword match. Each database method creates its own WC_Data and
' disposes it after reading, and reader rows become WC_Category objects through
' MapDataReaderToObject. The only instance state is the SQL text saved by
' GetStandardCategoriesAndTopNAssociatedActualCategories, which GetStandardCategoryAndCategorySql
' returns, so that method must run first on the same instance.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Web

Public Class WC_CategoryManager

    'Store last executed Standard Category to Actual Category SQL.
    Dim mstr_StandardCategoryAndCategorySql As String = ""

    ''' <summary>
    ''' Returns the saved SQL as is, so the result is an empty string until the top-N method has run
    ''' on this same instance.
    ''' </summary>
    Public Function GetStandardCategoryAndCategorySql() As String

        Return mstr_StandardCategoryAndCategorySql

    End Function

    ''' <summary>
    ''' Turns the in-memory standard category table into name/value pairs in table order, so IDs 1
    ''' to 24 come back in ascending order with labels exactly as stored, including any trailing
    ''' space.
    ''' </summary>
    Public Function GetIndustryCategories() As List(Of WC_NameValue)

        Dim lst As New List(Of WC_NameValue)

        Dim dt As New System.Data.DataTable

        dt = GetStandardCategories()

        For Each R As DataRow In dt.Rows

            ' The label goes in first and the integer ID is passed as text second, so consumers
            ' must parse the value back to an Integer.
            lst.Add(New WC_NameValue(R("StandardCategory").ToString, R("StandardCategoryID").ToString))

        Next

        Return lst


    End Function

    ''' <summary>
    ''' Each call builds a new table, so callers such as the top-N method can delete rows from it
    ''' without affecting later calls. The description column is declared but the populate step
    ''' never supplies a value for it.
    ''' </summary>
    Public Function GetStandardCategories() As DataTable

        Try

            ' A local table per call means no shared cached state between callers.
            Dim dt As New DataTable

            Dim dcName As New DataColumn("StandardCategory", GetType(String))
            Dim dcId As New DataColumn("StandardCategoryID", GetType(Integer))
            Dim drLink As New DataColumn("StandardCategoryLink", GetType(String))
            Dim drDescr As New DataColumn("StandardCategoryDescr", GetType(String))

            dt.Columns.Add(dcName)
            dt.Columns.Add(dcId)
            dt.Columns.Add(drLink)
            dt.Columns.Add(drDescr)

            ' Rows are added to the table passed in, so the four columns above must exist and stay
            ' in this order for the ItemArray assignments to line up.
            Me.PopulateStandardCategories(dt)


            Return dt

        Catch ex As Exception

            Throw ex

        End Try


    End Function

    ''' <summary>
    ''' Fills exactly 24 rows whose ID equals their position, 1 to 24. ID 24 is "Other", the same
    ''' value GetStandardCategoryID returns when no keyword matches, so every keyword result has a
    ''' row here.
    ''' </summary>
    Private Sub PopulateStandardCategories(ByVal dt As DataTable)

        Try


            Dim drow1 As DataRow = dt.NewRow()
            Dim drow2 As DataRow = dt.NewRow()
            Dim drow3 As DataRow = dt.NewRow()
            Dim drow4 As DataRow = dt.NewRow()
            Dim drow5 As DataRow = dt.NewRow()
            Dim drow6 As DataRow = dt.NewRow()
            Dim drow7 As DataRow = dt.NewRow()
            Dim drow8 As DataRow = dt.NewRow()
            Dim drow9 As DataRow = dt.NewRow()
            Dim drow10 As DataRow = dt.NewRow()
            Dim drow11 As DataRow = dt.NewRow()
            Dim drow12 As DataRow = dt.NewRow()
            Dim drow13 As DataRow = dt.NewRow()
            Dim drow14 As DataRow = dt.NewRow()
            Dim drow15 As DataRow = dt.NewRow()
            Dim drow16 As DataRow = dt.NewRow()
            Dim drow17 As DataRow = dt.NewRow()
            Dim drow18 As DataRow = dt.NewRow()
            Dim drow19 As DataRow = dt.NewRow()
            Dim drow20 As DataRow = dt.NewRow()
            Dim drow21 As DataRow = dt.NewRow()
            Dim drow22 As DataRow = dt.NewRow()
            Dim drow23 As DataRow = dt.NewRow()
            Dim drow24 As DataRow = dt.NewRow()

            ' Each array gives label, ID and link in column order; with only three values, the
            ' description column keeps its default DBNull. Label 5 carries a trailing space that
            ' MapToStandardCategories later trims.
            drow1.ItemArray = New Object() {"Advertising & Media", 1, "/Advertising-Media"}
            drow2.ItemArray = New Object() {"Agriculture, Fishing & Forestry", 2, "/Agriculture-Fishing-Forestry"}
            drow3.ItemArray = New Object() {"Arts, Culture & Entertainment", 3, "/Arts-Culture-Entertainment"}
            drow4.ItemArray = New Object() {"Automotive, Aviation & Marine", 4, "/Automotive-Aviation-Marine"}
            drow5.ItemArray = New Object() {"Business & Professional Services ", 5, "/Business-Professional-Services"}
            drow6.ItemArray = New Object() {"Computers, IT & Technology", 6, "/Computers-IT-Technology"}
            drow7.ItemArray = New Object() {"Communications", 7, "/Communications"}
            drow8.ItemArray = New Object() {"Employment & Staffing", 8, "/Employment-Staffing"}
            drow9.ItemArray = New Object() {"Family, Community & Non-Profit", 9, "/Family-Community-Non-Profit"}
            drow10.ItemArray = New Object() {"Finance & Insurance", 10, "/Finance-Insurance"}
            drow11.ItemArray = New Object() {"Government & Education", 11, "/Government-Education"}
            drow12.ItemArray = New Object() {"Health Care", 12, "/Health-Care"}
            drow13.ItemArray = New Object() {"Home & Garden", 13, "/Home-Garden"}
            drow14.ItemArray = New Object() {"Industrial & Manufacturing", 14, "/Industrial-Manufacturing"}
            drow15.ItemArray = New Object() {"Lodging, Travel & Tourism", 15, "/Lodging-Travel-Tourism"}
            drow16.ItemArray = New Object() {"Personal Services & Care", 16, "/Personal-Services-Care"}
            drow17.ItemArray = New Object() {"Pets & Veterinary", 17, "/Pets-Veterinary"}
            drow18.ItemArray = New Object() {"Public Utilities & Environment", 18, "/Public-Utilities-Environment"}
            drow19.ItemArray = New Object() {"Real Estate & Construction", 19, "/Real-Estate-Construction"}
            drow20.ItemArray = New Object() {"Religious Organizations", 20, "/Religious-Organizations"}
            drow21.ItemArray = New Object() {"Restaurants, Food & Beverages", 21, "/Restaurants-Food-Beverages"}
            drow22.ItemArray = New Object() {"Shopping & Specialty Retail", 22, "/Shopping-Specialty-Retail"}
            drow23.ItemArray = New Object() {"Sports & Recreation", 23, "/Sports-Recreation"}
            drow24.ItemArray = New Object() {"Other", 24, "/Other"}

            ' Rows are added in ID order, and the top-N method relies on row index when it deletes
            ' unused standard categories.
            dt.Rows.Add(drow1)
            dt.Rows.Add(drow2)
            dt.Rows.Add(drow3)
            dt.Rows.Add(drow4)
            dt.Rows.Add(drow5)
            dt.Rows.Add(drow6)
            dt.Rows.Add(drow7)
            dt.Rows.Add(drow8)
            dt.Rows.Add(drow9)
            dt.Rows.Add(drow10)
            dt.Rows.Add(drow11)
            dt.Rows.Add(drow12)
            dt.Rows.Add(drow13)
            dt.Rows.Add(drow14)
            dt.Rows.Add(drow15)
            dt.Rows.Add(drow16)
            dt.Rows.Add(drow17)
            dt.Rows.Add(drow18)
            dt.Rows.Add(drow19)
            dt.Rows.Add(drow20)
            dt.Rows.Add(drow21)
            dt.Rows.Add(drow22)
            dt.Rows.Add(drow23)
            dt.Rows.Add(drow24)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Returns one row per distinct category used by member-profile listings, with the standard
    ''' category columns filled in. Rows whose stored standard ID is 0 get one assigned by keyword
    ''' match. Rows that already had an ID keep null standard name, link and description, because
    ''' only the three selected columns come from SQL.
    ''' </summary>
    Public Function GetCategoriesAndStandardCategories() As DataTable

        Try

            Dim dt As New DataTable

            Dim dcName As New DataColumn("Category", GetType(String))
            Dim dcId As New DataColumn("CategoryID", GetType(Integer))
            Dim dcLink As New DataColumn("CategoryLink", GetType(String))
            Dim sdName As New DataColumn("StandardCategory", GetType(String))
            Dim sdId As New DataColumn("StandardCategoryID", GetType(Integer))
            Dim sdLink As New DataColumn("StandardCategoryLink", GetType(String))
            Dim sdDescr As New DataColumn("StandardCategoryDescr", GetType(String))

            dt.Columns.Add(dcName)
            dt.Columns.Add(dcId)
            dt.Columns.Add(dcLink)
            dt.Columns.Add(sdName)
            dt.Columns.Add(sdId)
            dt.Columns.Add(sdLink)
            dt.Columns.Add(sdDescr)

            ' Profile_Member = 1 limits this to member profiles, and the ID checks drop
            ' placeholder rows with non-positive listing or category IDs. Distinct collapses the
            ' many listings that share one category.
            Dim strSql As String = "Select Distinct ListingCategory_Category as Category, ListingCategory_CategoryID as CategoryID, ListingCategory_StandardCategoryID as StandardCategoryID FROM Listing_View Where Profile_Member = 1 AND Listing_ListingID > 0 AND ListingCategory_CategoryID > 0"

            Dim cd As New WC_Data
            Dim da As SqlDataAdapter = cd.GetDataAdapter(strSql)

            ' Fill matches result columns to the predefined columns by name, so the IDs land in
            ' the typed Integer columns, and the link and description columns stay null.
            da.Fill(dt)

            ' Disposed before the mapping step, which works only on the in-memory standard list
            ' and needs no connection.
            cd.Dispose()

            ' Mutates the rows of this table in place; nothing is returned.
            MapToStandardCategories(dt)

            Return dt

        Catch ex As Exception

            Throw ex

        End Try


    End Function

    ''' <summary>
    ''' Looks up one standard category and returns a detached copy. The row comes from NewRow and is
    ''' never added, so the caller can edit it without touching any table. For ID 7 it holds
    ''' "Communications", 7, "/Communications". For an ID outside 1 to 24 every field stays DBNull,
    ''' so ToString on a field gives an empty string.
    ''' </summary>
    Public Function GetStandardCategoryRowByStandardCategoryID(ByVal StandardCategoryID As Integer) As DataRow

        Dim drFound As DataRow

        Dim dt As DataTable = Me.GetStandardCategories

        Try
            ' Created before the search so a non-matching ID still returns a row with the right
            ' schema instead of Nothing.
            drFound = dt.NewRow

            For Each R As DataRow In dt.Rows
                If CInt(R("StandardCategoryID")) = StandardCategoryID Then

                    ' Copies values, not the row itself, so the returned row does not belong to
                    ' the throwaway table.
                    drFound.ItemArray = R.ItemArray
                    Exit For

                End If

            Next


            Return drFound


        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Fills the standard category fields of every row whose StandardCategoryID is 0, using the
    ''' row's Category text. Rows with a nonzero ID are left untouched, and this works on the table
    ''' passed in.
    ''' </summary>
    Private Sub MapToStandardCategories(ByVal dt As DataTable)

        Try
            Dim dr As DataRow

            For Each dr In dt.Rows
                'Skip if already mapped.
                If CInt(dr("StandardCategoryID")) = 0 Then

                    'For Listings, the lowest level the member can get exposer to is SubCategory.
                    'Profiles require that lowest level to show (Across State or National) when viewing Profiles for different levels than Listings.

                    'If a StandardCategory is not associated with the ListingCategory the search on the web should change based on column 'CategoryID'.
                    'For any Business, the lowest level a Business would need to be associated with is a Category.  

                    'Determine StandardCategory and get row.
                    Dim intMatchingStandardCategoryID As Integer = Me.GetStandardCategoryID(dr("Category").ToString.Trim)

                    ' GetStandardCategoryID returns a value from 1 to 24, so each unmapped row
                    ' passes this check and gets an entry from the fixed list.
                    If intMatchingStandardCategoryID > 0 Then

                        ' Fetches a detached copy of the standard row so its label, link and
                        ' description can be copied into this row.
                        Dim drNew As DataRow = Me.GetStandardCategoryRowByStandardCategoryID(intMatchingStandardCategoryID)
                        ' BeginEdit and EndEdit group the four assignments into one row edit, so
                        ' change events fire once, when the edit ends.
                        dr.BeginEdit()
                        dr("StandardCategoryID") = intMatchingStandardCategoryID
                        dr("StandardCategory") = drNew("StandardCategory").ToString.Trim
                        dr("StandardCategoryLink") = drNew("StandardCategoryLink").ToString.Trim
                        ' The standard description is DBNull in the source row, so ToString stores
                        ' an empty string here rather than null.
                        dr("StandardCategoryDescr") = drNew("StandardCategoryDescr").ToString.Trim
                        dr.EndEdit()
                    End If


                End If


            Next


        Catch ex As Exception

            Throw ex

        End Try


    End Sub
    ''' <summary>
    ''' Returns the standard ID of the last keyword group that matches the name, not the first.
    ''' Every group is tested in order from 1 to 23, and each match overwrites the result, so later
    ''' groups win. Matching is a case-insensitive substring test. "Auto Insurance" hits group 4
    ''' through "Auto", then group 10 through "Insurance", and matches nothing later, so it returns
    ''' 10. A name matching no group returns 24. A Nothing name throws.
    ''' </summary>
    Public Function GetStandardCategoryID(ByVal CategoryName As String) As Integer

        Dim StandardCategoryID As Integer = 0

        Dim strLookChar As String = CategoryName.ToLower.Trim

        Try
            'Advertising & Media
            Dim common() As String = New String() {"Advertising", "Marketing", "Advertise", "Media", "Promotional", "Direct Mail", "Print", "Outdoor", "Graphic Design", "Design", "Photography", "Photographer", "Audio/Video", "Audio/Visual", "Publisher", "Video"}
            ' Group 1 runs first, so it keeps its result only if no later group matches. "Graphic
            ' Design" hits "Design" here but also contains "sign", which makes group 22 win.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 1
            End If


            'Agriculture, Fishing & Forestry
            common = New String() {"Agriculture", "Fish", "Farm", "Forestry", "Seeding", "Spraying", "Agricultural", "Crop", "Farms", "Grain", "Plants", "Dusting", "Environment"}
            ' "Environment" appears here and in group 18, and group 5's "Environmental" also
            ' contains it. "Environmental Consulting" passes 2, then 5, then 18 and ends at 18.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 2
            End If

            'Arts, Culture & Entertainment
            common = New String() {"Gallery", "Galleries", "Culture", "Entertainment", "Theater", "Movie", "Museum", "Amusement", "Balloon", "Music", "Parties", "Party", "Ticket", "Attraction"}
            ' Group 3 words such as "Party" and "Music" also match inside longer words, because
            ' the test is a substring search.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 3
            End If

            'Automotive, Aviation & Marine
            common = New String() {"Automotive", "Auto", "Aviation", "Airline", "Airport", "Marine", "Water", "Car Dealership", "Car Dealers", "Auto Repair", "Detailing", "Marina", "Boat", "Boating", "Engine", "Truck", "Van", "Wheel", "Ferries", "Transit", "Aircraft", "Limousine", "Air Transportation", "Car Wash", "Motorcycle", "Vehicle"}
            ' Short words like "Auto", "Van" and "Water" match inside other words. "Water Company"
            ' hits "Water" here but ends at 18 through group 18's "Water Company".
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 4
            End If

            'Business & Professional Services
            common = New String() {"Accounting", "Administrative", "Broker", "Business", "Services", "Professional", "Consultant", "Engineer", "Environmental", "Notaries", "Notary", "Shipping", "Storage", "Training", "Attorney", "Legal", "Lawyer", "Law", "Security", "Accountant", "Mentoring"}
            ' "Security" is in this group and in group 19. "Social Security Office" goes 9, then
            ' 5, then 19, and ends at 19.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 5
            End If

            'Computers, IT & Technology
            common = New String() {"Computer", "Technology", "Networking", "Website", "Web", "Computer Repair", "Tech", "Internet Service", "Internet", "Electronics", "Search Engine Optimization", "Computer Software", "Database"}
            ' "Web" and "Tech" match any name containing those letters, which widens this group
            ' beyond the longer phrases also listed.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 6
            End If

            'Communications
            common = New String() {"Communication", "Television", "Radio", "Wireless", "Cellular", "Telephone", "Intercom", "Paging", "Telecommunications", "Answering", "Phone", "Satellite", "Cable", "TV", "Broadcast"}
            ' The two-letter "TV" matches any name with "tv" anywhere in it, case-insensitively.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 7
            End If

            'Employment & Staffing
            common = New String() {"Employment", "Job", "Staffing", "Career", "Resume", "Screening"}
            ' A match here is still overwritten by any later group the same name hits.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 8
            End If

            'Family, Community & Non-Profit
            common = New String() {"Family", "Community", "Non-Profit", "Abortion", "Parenting", "Child Care", "Day Care", "Historical", "Park", "Playground", "Wildlife", "Zoo", "Boys and Girls", "YMCA", "Organization", "Pregnancy", "Recycling", "Social Security", "Funeral", "Fraternities", "Fraternity", "Sororities", "Sorority", "Association", "Chamber of Commerce", "Chambers of Commerce"}
            ' Phrases with spaces, such as "Child Care", must appear exactly that way in the name
            ' after lowercasing.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 9
            End If

            'Finance & Insurance
            common = New String() {"Finance", "Bank", "Banks", "Credit Union", "Check Cashing", "Financial", "Banking", "Investment", "Bond", "Loan", "Money", "Mortgage", "Saving", "Savings", "Debt", "Credit Card", "Insurance", "Merger", "Acquisition", "Credit"}
            ' "Credit" alone already covers the "Credit Union" and "Credit Card" entries, since
            ' any name containing those phrases contains "credit".
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 10
            End If

            'Government & Education
            common = New String() {"Government", "Fire", "City", "County", "State", "Lobbyist", "Police", "Port Authorities", "Education", "School", "Academic", "College", "University", "K-12", "Preschool", "Tutor", "Instruction", "Library", "Libraries"}
            ' "State" is a substring of "estate", so "Real Estate" hits this group first and then
            ' ends at 19 through group 19's "Real Estate". "Fire" likewise matches "Fireplace",
            ' which group 19 then overrides.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 11
            End If

            'Health Care
            common = New String() {"Health", "Blood", "Health Care", "Chiropractic", "Therapist", "Therapy", "Medical", "Wellness", "Nursing", "Prosthetic Device", "Pharmaceutical", "Pharmacies", "Pharmacy", "Chiropractor", "Dental", "Hospital", "Nurse", "Optometry", "Physician", "Surgeon", "Diet", "Vision", "Dentist", "Ambulance", "Blood", "Plasma", "Medicine", "Assisted Living", "Hearing Aid", "Emergency", "Weight Loss"}
            ' "Blood" is listed twice; because ContainsWord stops at the first hit, the repeat
            ' changes nothing.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 12
            End If

            'Home & Garden
            common = New String() {"Home", "Garden", "Air Conditioning", "Appliance", "Carpet", "Fence", "Flooring", "Garage", "Remodel", "Interior", "Decorating", "Lawn", "Patio", "Deck", "Pest Control", "Plumbing", "Window", "Landscape", "Pottery", "Paint", "Wallpaper", "Appliance Store", "Lighting & Fixtures", "Landscaping"}
            ' "Funeral Home" hits group 9 ("Funeral"), then this group ("Home"), then group 16
            ' ("Funeral Home"), and ends at 16.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 13
            End If

            'Industrial & Manufacturing
            common = New String() {"Industrial", "Excavation", "Manufacturing", "Chemical", "Equipment", "Machines", "Metal", "Glass", "Oil", "Gas", "Forklift", "Paper", "Plastic", "Tool", "Hardware", "Machine Shop", "Aerial Lift", "Manufacturer", "Freight"}
            ' "Gas" is also in group 18, so a name containing "gas" cannot end here.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 14
            End If

            'Lodging, Travel & Tourism
            common = New String() {"Hotel", "Motel", "Lodge", "Cruise", "Inn", "Bed and Breakfast", "Resort", "B and B", "Accommodation", "Accomodation", "Travel Agencies", "Travel Agency", "Travel", "Tourism", "CVB", "Visitor", "Convention", "Campground", "Ski Resort", "Guest Houses", "Executive Suite", "Hostel", "Vacation", "Buses"}
            ' "Inn" matches inside words such as "Dinner", so those names land here unless a later
            ' group also matches.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 15
            End If

            'Personal Services & Care
            common = New String() {"Personal", "Beauty", "Barber", "Spa", "Salon", "Tanning", "Cosmetics", "Fitness", "Health Club", "Massage", "Pharmacy", "Weight Control", "Cleaning", "Funeral Home"}
            ' "Pharmacy" is in group 12 and here, so a pharmacy name ends at 16 or later.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 16
            End If

            'Pets & Veterinary
            common = New String() {"Pet", "Vet", "Veterinary", "Animal", "Shelter", "Bird", "Dog", "Cats", "Humane Society", "Kennel", "Aquarium", "Breeder"}
            ' "Pet" and "Vet" match inside other words. "Carpet Cleaning" goes 13 ("Carpet"), then
            ' 16 ("Cleaning"), then 17 ("pet"), and ends at 17.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 17
            End If

            'Public Utilities & Environment
            common = New String() {"Utilities", "Electric", "Gas", "Heat", "Pipe Lines", "Underground", "Water Company", "Environment", "Junk", "Garbage", "Rubbish"}
            ' Group 18 overrides the "Gas", "Environment" and "Water" matches of earlier groups.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 18
            End If

            'Real Estate & Construction
            common = New String() {"Real Estate", "Apartment", "Construction", "Build", "Handyman", "Movers", "Commercial", "Residential", "Leak", "Erosion", "Security", "Architects", "Draft", "Waterproof", "Fireplace", "Sprinkler", "Restoration", "Heating/Air Conditioning", "Land Development", "Appraiser", "Manufactured Homes", "Asphalt", "Cabinet", "Concrete", "Resurfacing", "Estate", "Paving", "Contractor", "Plumber", "Property", "Carpenter", "Mason", "Concrete", "Roof"}
            ' "Estate", "Security" and "Concrete" (listed twice) make this group override many
            ' earlier hits, as in the "Real Estate" and "Social Security" examples.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 19
            End If

            'Religious Organizations
            common = New String() {"Religious", "Religion", "Church", "Churches", "Psychic", "Mosque", "Synagogue", "Chapel"}
            ' Only later groups 21 to 23 can override a religious-name match.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 20
            End If

            'Restaurants, Food & Beverages
            common = New String() {"Food", "Restaurant", "Dining", "Catering", "Beverage", "Breakfast", "Brunch", "Wine", "Winery", "Sports Bar", "Bar", "Buffet", "Bakeries", "Grocery", "Liquor", "Baker", "Candy", "Caterer", "Pizza", "Delicatessen", "Ice Cream"}
            ' "Bar" matches inside "Barber". "Barber Shop" goes 16, then 21 ("bar"), then 22
            ' ("shop"), and ends at 22, while plain "Barber" ends at 21.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 21
            End If

            'Shopping & Specialty Retail
            common = New String() {"Shop", "Retail", "Mall", "Antiques", "Apparel", "Books", "Clocks", "Florist", "Flowers", "Gift", "Jewelry", "Jeweler", "Luggage", "Picture", "Sign", "Toy", "Department Store", "Flea", "Outlet", "Second Hand", "Novelty", "Clothing", "Craft", "Furniture"}
            ' "Sign" matches inside "Design", and "Shop" inside many phrases, so this group
            ' overrides many earlier matches.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 22
            End If

            'Sports & Recreation
            common = New String() {"Sport", "Golf", "Baseball", "Basketball", "Tennis", "Bicycle", "Billiard", "Martial Art", "Recreation", "Racquet", "Scuba", "Diving", "Equestrian"}
            ' Group 23 is tested last, so any name containing one of these words returns 23
            ' whatever else it matched.
            If (ContainsWord(CategoryName, common)) Then
                StandardCategoryID = 23
            End If

            'Other
            If StandardCategoryID = 0 Then StandardCategoryID = 24

        Catch ex As Exception

            Throw ex

        End Try

        ' Holds 1 to 23 from the last matching group, or 24 from the fallback just above when
        ' nothing matched.
        Return StandardCategoryID


    End Function

    ''' <summary>
    ''' Returns True as soon as any word occurs anywhere in LookIn. Both sides are lowercased and
    ''' trimmed, so "  PRINT " matches "Printing Services". An empty word array returns False, and a
    ''' Nothing LookIn throws at ToLower.
    ''' </summary>
    Private Function ContainsWord(ByVal LookIn As String, ByVal Words() As String) As Boolean

        Dim Seen As Boolean = False

        Try

            For Each Item As String In Words
                If LookIn.ToLower.Trim.Contains(Item.ToLower.Trim) Then
                    Seen = True
                    Exit For
                End If
            Next

        Catch ex As Exception

            Throw ex

        End Try

        Return Seen

    End Function

    ''' <summary>
    ''' Collects the category IDs whose standard ID, stored or keyword-derived, equals the argument.
    ''' Each call runs the member-category query again. The result is an ArrayList of boxed Integers
    ''' and is empty when nothing matches.
    ''' </summary>
    Public Function GetCategoryIDsFromStandardCategoryID(ByVal StandardCategoryID As Integer) As ArrayList

        Dim arrCategoryID As New ArrayList

        Try

            ' Rows with a stored standard ID and rows mapped by keyword are compared the same way,
            ' since the mapping has already filled the ID.
            For Each R As DataRow In Me.GetCategoriesAndStandardCategories.Rows

                If CInt(R("StandardCategoryID")) = StandardCategoryID Then

                    arrCategoryID.Add(CInt(R("CategoryID")))

                End If

            Next

        Catch ex As Exception

            Throw ex

        End Try

        Return arrCategoryID

    End Function

    ''' <summary>
    ''' Returns a DataSet whose first table is the standard category list and whose second,
    ''' "ActualCategories", holds up to TopN categories per standard ID. The SQL picks categories
    ''' that have active listings, with their recent referral counts. Zero IDs are filled by keyword
    ''' match, each standard ID is capped at TopN rows, and, if the flag is False, standard
    ''' categories with no actual category are removed.
    ''' </summary>
    Public Function GetStandardCategoriesAndTopNAssociatedActualCategories(ByVal TopN As Integer, ByVal DaysBackToLookForActivity As Integer, ByVal IncludeStandardCategoriesWithNoAssociatedActualCategories As Boolean, Optional ByVal EntityID As Integer = 0) As DataSet

        'Hardcode all standard categories.
        Dim ds As New DataSet

        'Get active categories by standard category.
        'Bring back top N.
        'If no active ones, get first N that are active.

        Try

            'Return all StandardCategories.
            Dim dtStandardCategories As DataTable = GetStandardCategories()
            'Return categoryID.
            Dim dtCategories As New DataTable("ActualCategories")
            ' These three columns match the query's output columns in the same order, so copying a
            ' source row's ItemArray by position fills them correctly.
            Dim dcCategory As New DataColumn("ListingCategory_Category", GetType(String))
            Dim dcCategoryID As New DataColumn("ListingCategory_CategoryID", GetType(Integer))
            Dim dcStandardCategoryID As New DataColumn("StandardCategoryID", GetType(Integer))
            dtCategories.Columns.Add(dcCategory)
            dtCategories.Columns.Add(dcCategoryID)
            dtCategories.Columns.Add(dcStandardCategoryID)

            ' The XML literal serves as a multi-line SQL string. The CTE sums referral counts per
            ' category over the last [[DaysBackToLookForActivity]] days and keeps only categories
            ' whose active listing count column is above 0. The outer select keeps rows with no
            ' referrals, rows among the top [[TopN]] of their standard ID, and rows with standard
            ' ID 0, ordered by standard ID, name, then referrals descending.
            Dim x As XElement = _
<xml>

with tmp_Data as 
(
Select Distinct StandardCategory_StandardCategory, ListingCategory_StandardCategoryID
, ListingCategory_Category, ListingCategory_CategoryID 

, ReferralCount = ISNULL((Select Sum(ReferralCount) From Listing Inner Join ReferralSummary On ReferralSummary.ListingID = Listing.ListingID Where Listing.CategoryID = ListingCategory_CategoryID AND ReferralDate > DateAdd(day, -[[DaysBackToLookForActivity]], GetDate())), 0) 

From Category_View Where [[ActiveListingCountField]] > 0


)

Select ListingCategory_Category, ListingCategory_CategoryID, ListingCategory_StandardCategoryID as StandardCategoryID
From tmp_Data 
Where 
(ReferralCount = 0) 
OR 
(ListingCategory_CategoryID in (Select top [[TopN]] tmp_Data2.ListingCategory_CategoryID From tmp_Data tmp_Data2 Where tmp_Data2.ListingCategory_StandardCategoryID = tmp_data.ListingCategory_StandardCategoryID))
OR 
(ListingCategory_StandardCategoryID) = 0
Order By ListingCategory_StandardCategoryID, StandardCategory_StandardCategory, ReferralCount DESC

                                                   </xml>

            ' Value returns the element's text content, so the placeholders remain as literal text
            ' to be replaced below.
            Dim strCategorySQL As String = x.Value
            Dim cn As New WC_Data
            ' This is the default count column, used unless the config lookup or an EntityID
            ' changes it. The padding spaces are harmless inside the SQL.
            Dim strActiveListingCountField As String = " CategoryActiveMemberListingCount  "
            Try
                ' When the non-member setting is False, the CategoryActiveListingCount column is
                ' used instead. Any failure in the lookup is swallowed, which keeps the default
                ' column.
                Dim csm As New WC_ConfigSettingManager
                If csm.GetConfigSetting(
                    WC_ConfigSetting.SettingGroupEnum.FilterSearchSettings,
                    "", "",
                     WC_ConfigSetting.ListingResultsSettings.IncludeNonMemberListingsInAllSearches
                     ).SettingValue = False Then
                    strActiveListingCountField = " CategoryActiveListingCount "
                End If
            Catch ex As Exception

            End Try
            ' An EntityID overrides both previous choices. EntityID 2 gives
            ' "CategoryActiveMemberListingEntityID2Count", the same name MapDataReaderToObject
            ' reads for entities 1 to 3.
            If EntityID > 0 Then
                strActiveListingCountField = "CategoryActiveMemberListingEntityID" & EntityID.ToString & "Count"
            End If

            ' These are plain text substitutions. DaysBackToLookForActivity 30 becomes
            ' DateAdd(day, -30, GetDate()), and TopN 5 becomes "top 5" in the subquery.
            strCategorySQL = strCategorySQL.Replace("[[DaysBackToLookForActivity]]", DaysBackToLookForActivity.ToString)
            strCategorySQL = strCategorySQL.Replace("[[TopN]]", TopN.ToString)
            strCategorySQL = strCategorySQL.Replace("[[ActiveListingCountField]]", strActiveListingCountField)

            ' Saved before the query runs, so GetStandardCategoryAndCategorySql shows the
            ' attempted SQL even if Fill throws.
            mstr_StandardCategoryAndCategorySql = strCategorySQL

            Dim dtTempCategories As New DataTable

            ' The column types of this untyped table come from the result set, so
            ' StandardCategoryID arrives as a database integer.
            cn.GetDataAdapter(strCategorySQL).Fill(dtTempCategories)

            For Each dr As DataRow In dtTempCategories.Rows

                ' The SQL keeps standard ID 0 rows. Here they get a keyword-derived ID from 1 to
                ' 24, so no row keeps 0 before the per-group count.
                If CInt(dr("StandardCategoryID")) = 0 Then

                    dr("StandardCategoryID") = Me.GetStandardCategoryID(dr("ListingCategory_Category").ToString.Trim)

                End If

            Next


            Dim aryDeAdedCategories As New ArrayList

            Dim previousStandardCategory As Integer = -1
            Dim StandardCategoryCount As Integer = 0
            ' Sorting the view groups equal standard IDs next to each other, which the counter
            ' below needs in order to reset once per group.
            dtTempCategories.DefaultView.Sort = " StandardCategoryID "

            'We actually want the first N (by order from SP) that are active.
            For Each drv As DataRowView In dtTempCategories.DefaultView
                Dim StandardCategoryId As Integer = CInt(drv.Item("StandardCategoryID"))
                Dim ActualCategoryID As Integer = CInt(drv.Item("ListingCategory_CategoryID"))

                ' The counter restarts on each new standard ID. With TopN 2 and IDs 1, 1, 1, 4 in
                ' view order, the first two ID 1 rows and the ID 4 row are kept.
                If StandardCategoryId <> previousStandardCategory Then
                    StandardCategoryCount = 0
                End If

                StandardCategoryCount += 1

                If StandardCategoryCount <= TopN Then
                    ' Copies by position into ActualCategories. This works because the query's
                    ' column order matches that table's column definitions.
                    dtCategories.Rows.Add(drv.Row.ItemArray)
                End If

                previousStandardCategory = StandardCategoryId
            Next

            ' When False, removes every standard category that has no row in ActualCategories;
            ' when True, all 24 are returned.
            If IncludeStandardCategoriesWithNoAssociatedActualCategories = False Then

                'Loop throough all standard categories.
                'If Std ID is not in actual category, remove standard category row.
                'Keep track of Std ID's not in Act.
                Dim aryIDs As New ArrayList
                ' Compares each standard ID with every kept actual category and records the IDs
                ' that never appear.
                For Each drStd As DataRow In dtStandardCategories.Rows

                    Dim bolSeen As Boolean = False
                    For Each drAct As DataRow In dtCategories.Rows
                        If CInt(drStd("StandardCategoryID")) = CInt(drAct("StandardCategoryID")) Then
                            bolSeen = True
                            Exit For
                        End If
                    Next
                    If bolSeen = False Then
                        aryIDs.Add(CInt(drStd("StandardCategoryID")))
                    End If
                Next

                ' The standard rows were added and never accepted, so Delete removes each one from
                ' the collection at once. That shift is why the index and row count both step back
                ' after a delete. With IDs 2 and 3 to remove, deleting ID 2 at index 1 moves ID 3
                ' down to index 1, and the loop checks index 1 again.
                If aryIDs.Count > 0 Then
                    Dim i As Integer = 0
                    Dim intRowCount As Integer = dtStandardCategories.Rows.Count
                    While i <= intRowCount - 1
                        For Each iD As Integer In aryIDs
                            If iD = CInt(dtStandardCategories.Rows(i)("StandardCategoryID")) Then
                                dtStandardCategories.Rows(i).Delete()
                                'Deleting from table, this index will change.
                                i = i - 1
                                intRowCount = intRowCount - 1
                                Exit For
                            End If
                        Next
                        i = i + 1
                    End While
                End If

            End If

            ' Table order is fixed: index 0 is the standard list and index 1 is ActualCategories.
            ds.Tables.Add(dtStandardCategories)
            ds.Tables.Add(dtCategories)
            Return ds


        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Returns distinct category name and ID pairs used by member profiles' listings. It has no
    ''' standard category mapping. An empty connection string uses WC_Data's default constructor;
    ''' any other value is passed to it.
    ''' </summary>
    Public Function GetCategoryAndIDDataTable(Optional ByVal strDBConnection As String = "") As DataTable

        Dim dt As New DataTable
        Try
            ' This query has the same filter as the member-category query but leaves out the
            ' standard ID column.
            Dim strSql As String = "Select Distinct ListingCategory_Category as Category, ListingCategory_CategoryID as CategoryID FROM Listing_View Where Profile_Member = 1 AND Listing_ListingID > 0 AND ListingCategory_CategoryID > 0"

            Dim cd As WC_Data
            If strDBConnection = "" Then
                cd = New WC_Data
            Else
                cd = New WC_Data(strDBConnection)
            End If

            Dim da As SqlDataAdapter = cd.GetDataAdapter(strSql)

            da.Fill(dt)
            cd.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Returns category name, ID and profile ID rows for the given profiles. It does not filter on
    ''' member profiles. An empty list adds no IN clause, so all profiles' categories are returned.
    ''' </summary>
    Public Function GetCategoryAndIDForProfileIDsDataTable(ProfileIDs As List(Of Integer), Optional ByVal strDBConnection As String = "") As DataTable

        Dim cd As WC_Data
        Dim dt As New DataTable
        Try
            Dim strSql As String = "SELECT Distinct ListingCategory_Category AS Category, ListingCategory_CategoryID AS CategoryID, Profile_ProfileID AS ProfileID FROM Listing_View WHERE Listing_ListingID > 0 AND ListingCategory_CategoryID > 0"
            If ProfileIDs.Count > 0 Then
                ' The IDs are Integers joined into the IN list by the helper, so each entry is
                ' numeric text.
                strSql += " AND Profile_ProfileID IN (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
            End If

            If strDBConnection = "" Then
                cd = New WC_Data
            Else
                cd = New WC_Data(strDBConnection)
            End If

            Dim da As SqlDataAdapter = cd.GetDataAdapter(strSql)

            da.Fill(dt)

        Catch ex As Exception
            ' A failure whose message contains "Login failed" is swallowed, and the method returns
            ' whatever the table holds, usually no rows. Every other exception is rethrown.
            If Not ex.Message.Contains("Login failed") Then
                Throw ex
            End If
        Finally
            cd.Dispose()
        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Builds one WC_Category per row of Category_View whose category ID is in the list. Each
    ''' object is mapped from the reader first and then has
    ''' SetCurrentObjectValuesAsObjectOriginalPropertyValues called, so that call sees the filled
    ''' values.
    ''' </summary>
    Public Function GetCategoryList(ByVal CategoryIDs As List(Of Integer)) As List(Of WC_Category)

        Dim lst As New List(Of WC_Category)
        Dim cd As New WC_Data

        Try

            Dim strSql As String = "Select * From Category_View Where ListingCategory_CategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CategoryIDs, False) & ")"

            ' The reader belongs to cd and is closed explicitly; disposing in Finally still runs
            ' if reading throws.
            cd.OpenDataReader(strSql, CommandType.Text)

            While cd.DataReader.Read

                Dim cat As New WC_Category
                MapDataReaderToObject(cd.DataReader, cat)
                cat.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lst.Add(cat)

            End While

            cd.CloseDataReader()

        Catch ex As Exception

            Throw ex

        Finally

            cd.Dispose()

        End Try

        Return lst


    End Function

    ''' <summary>
    ''' By default this keeps categories that never expire or whose expiry date is still in the
    ''' future. Passing False returns every row of the view.
    ''' </summary>
    Public Function GetCategoryList(Optional ByVal OnlyReturnActiveCategories As Boolean = True) As List(Of WC_Category)

        Dim lst As New List(Of WC_Category)
        Dim cd As New WC_Data

        Try

            Dim strSql As String = "Select * From Category_View Where ListingCategory_Expires = 0 or (ListingCategory_Expires = 1 And ListingCategory_DateExpires > GETDATE())"

            If OnlyReturnActiveCategories = False Then
                strSql = "Select * From Category_View"
            End If

            cd.OpenDataReader(strSql, CommandType.Text)

            While cd.DataReader.Read

                Dim cat As New WC_Category

                MapDataReaderToObject(cd.DataReader, cat)

                cat.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                lst.Add(cat)

            End While

            cd.CloseDataReader()

        Catch ex As Exception

            Throw ex

        Finally

            cd.Dispose()

        End Try

        Return lst


    End Function

    ''' <summary>
    ''' Returns the categories linked to an entity through ListingCategoryEntity, ordered by name.
    ''' With no Catch, errors reach the caller unchanged after cd is disposed.
    ''' </summary>
    Public Function GetCategoriesForEntity(EntityId As Integer) As List(Of WC_Category)
        Dim lst As List(Of WC_Category) = New List(Of WC_Category)()
        Dim cd As WC_Data = New WC_Data()

        Try
            Dim strSql As String = String.Format("SELECT * FROM Category_View WHERE ListingCategory_CategoryID IN (SELECT CategoryID FROM ListingCategoryEntity WHERE ListingCategoryEntity.EntityID = {0}) ORDER BY ListingCategory_Category", EntityId)
            cd.OpenDataReader(strSql, CommandType.Text)
            While cd.DataReader.Read()
                Dim cat As WC_Category = New WC_Category()
                MapDataReaderToObject(cd.DataReader, cat)
                cat.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lst.Add(cat)
            End While

            cd.CloseDataReader()
        Finally
            cd.Dispose()
        End Try

        Return lst
    End Function

    ''' <summary>
    ''' Makes the entity's category links match the given list. An EntityId of 0 or less does
    ''' nothing, and Nothing counts as an empty list, which deletes all links. Example for entity 12
    ''' with existing links 3 and 5 and input 5, 7, 0, 7: the input becomes 5 and 7, 7 is inserted
    ''' and 3 deleted in one batch.
    ''' </summary>
    Public Sub SetCategoriesForEntity(CategoryIds As List(Of Integer), EntityId As Integer)
        If EntityId > 0 Then

            If CategoryIds Is Nothing Then CategoryIds = New List(Of Integer)
            ' Drops zero and negative IDs and duplicates so the set differences below produce each
            ' insert or delete once.
            CategoryIds = (From catId As Integer In CategoryIds Where catId > 0).Distinct().ToList()

            Dim cd As New WC_Data
            Try

                If Not CategoryIds.Any() Then
                    Dim removeCatsSql As String = String.Format("DELETE FROM ListingCategoryEntity WHERE EntityID = {0}", EntityId)
                    cd.ExecuteUpdateCommand(removeCatsSql)
                    Return
                End If

                ' ISNULL turns a null CategoryID into 0, which the positive check below drops from
                ' the existing set.
                Dim getAndDeleteSql As String = String.Format("SELECT ISNULL(CategoryID,0) FROM ListingCategoryEntity WHERE EntityID = {0}", EntityId)
                Dim existingCatIds As New List(Of Integer)
                cd.OpenDataReader(getAndDeleteSql)
                While cd.DataReader.Read()
                    Dim catId As Integer = cd.DataReader.GetInt32(0)
                    If catId > 0 Then
                        existingCatIds.Add(catId)
                    End If
                End While
                ' The reader must be closed before ExecuteUpdateCommand reuses the same WC_Data.
                cd.CloseDataReader()

                ' Except gives set differences: requested but not stored become inserts, stored
                ' but not requested become deletes, and shared IDs are left alone.
                Dim catsToAdd As List(Of Integer) = CategoryIds.Except(existingCatIds).ToList()
                Dim catsToRemove As List(Of Integer) = existingCatIds.Except(CategoryIds).ToList()
                Dim sqlCmds As New List(Of String)

                If catsToAdd.Any() Then
                    ' Builds one multi-row VALUES list, e.g. "(7, 12),(9, 12)", so all inserts go
                    ' in a single statement.
                    Dim catInsertVals As IEnumerable(Of String) = catsToAdd.Select(Function(categoryId) String.Format("({0}, {1})", categoryId, EntityId))
                    sqlCmds.Add(String.Format("INSERT INTO ListingCategoryEntity (CategoryID, EntityID) VALUES {0}", String.Join(",", catInsertVals.ToArray)))
                End If

                If catsToRemove.Any() Then
                    sqlCmds.Add(String.Format("DELETE FROM ListingCategoryEntity WHERE EntityID = {0} AND CategoryID IN ({1})", EntityId, String.Join(",", catsToRemove.ToArray)))
                End If

                If sqlCmds.Any() Then
                    ' The insert and delete statements are joined with ";" and a newline and sent
                    ' as one command. When both sets are empty nothing is executed.
                    Dim catInsertSql As String = String.Join(";" & vbNewLine, sqlCmds.ToArray)
                    cd.ExecuteUpdateCommand(catInsertSql)
                End If

            Finally
                cd.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as the ID-list overload, but it selects Category_View rows by subcategory ID.
    ''' </summary>
    Public Function GetCategoryListFromSubCategoryIDs(ByVal SubCategoryIDs As List(Of Integer)) As List(Of WC_Category)

        Dim lst As New List(Of WC_Category)
        Dim cd As New WC_Data

        Try

            Dim strSql As String = "Select * From Category_View Where ListingSubCategory_SubCategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SubCategoryIDs, False) & ")"

            cd.OpenDataReader(strSql, CommandType.Text)

            While cd.DataReader.Read

                Dim cat As New WC_Category
                MapDataReaderToObject(cd.DataReader, cat)
                cat.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lst.Add(cat)

            End While

            cd.CloseDataReader()

        Catch ex As Exception

            Throw ex

        Finally

            cd.Dispose()

        End Try

        Return lst


    End Function
    ''' <summary>
    ''' Returns every Category_View row for one category ID, one WC_Category per row, in the view's
    ''' order.
    ''' </summary>
    Public Function GetSubCategoryListFromCategoryID(ByVal CategoryID As Integer) As List(Of WC_Category)

        Dim lst As New List(Of WC_Category)
        Dim cd As New WC_Data

        Try

            Dim strSql As String = "Select * From Category_View Where ListingCategory_CategoryID = " & CategoryID.ToString

            cd.OpenDataReader(strSql, CommandType.Text)

            While cd.DataReader.Read

                Dim cat As New WC_Category
                MapDataReaderToObject(cd.DataReader, cat)
                cat.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lst.Add(cat)

            End While

            cd.CloseDataReader()

        Catch ex As Exception

            Throw ex

        Finally

            cd.Dispose()

        End Try

        Return lst


    End Function

    ''' <summary>
    ''' Works on a sorted copy, by category then subcategory, so the caller's list keeps its order.
    ''' The -1 starting values keep the first listing from emitting a combination. An empty list
    ''' still returns one combination with IDs 0 and count 0. Errors are rethrown with the method
    ''' name prefixed to the message.
    ''' </summary>
    Public Function GetUniqueCategorySubCategoryCombinations(ByVal Listings As List(Of WC_Listing)) As List(Of WC_CategorySubCategoryCombination)

        Dim lst As New List(Of WC_CategorySubCategoryCombination)
        Try

            Dim PreviousCategoryID As Integer = -1
            Dim PreviousSubCategoryID As Integer = -1
            Dim RunningCount As Integer = 0
            Dim CurrentCategoryID As Integer = 0
            Dim CurrentSubCategoryID As Integer = 0

            For Each L As WC_Listing In Listings.OrderBy(Function(x) x.CategoryID).ThenBy(Function(x) x.SubCategoryID).ToList

                CurrentCategoryID = L.CategoryID
                CurrentSubCategoryID = L.SubCategoryID

                ' A combination is emitted only when the category and the subcategory both differ
                ' from the previous listing and a previous listing exists; otherwise the running
                ' count grows.
                If CurrentCategoryID <> PreviousCategoryID And CurrentSubCategoryID <> PreviousSubCategoryID And PreviousCategoryID > -1 And PreviousSubCategoryID > -1 Then
                    Dim Combo As New WC_CategorySubCategoryCombination
                    Combo.CategoryID = CurrentCategoryID
                    Combo.SubCategoryID = CurrentSubCategoryID
                    Combo.Count = RunningCount
                    lst.Add(Combo)
                    RunningCount = 0
                Else
                    RunningCount += 1
                End If

                PreviousCategoryID = CurrentCategoryID
                PreviousSubCategoryID = CurrentSubCategoryID

            Next

            'Add last unique combo.
            Dim CombooLast As New WC_CategorySubCategoryCombination
            ' After the loop, the current values hold the last listing's IDs, or 0 when the list
            ' was empty.
            CombooLast.CategoryID = CurrentCategoryID
            CombooLast.SubCategoryID = CurrentSubCategoryID
            CombooLast.Count = RunningCount
            lst.Add(CombooLast)


        Catch ex As Exception

            Throw New Exception("Error calling GetUniqueCategorySubCategoryCombinations.  " & ex.Message)

        End Try


        Return lst
    End Function

    ''' <summary>
    ''' Sets each property only if the reader has that column, so it works with any column subset,
    ''' such as "Select *" from different views. Properties whose columns are absent keep whatever
    ''' value the object already had.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Category)


        If WC_Data.DataReaderHasColumn("ListingCategory_CategoryID", DataReader) = True Then
            obj.ListingCategory_CategoryID = CInt(WC_Data.GetDataReaderItemValue("ListingCategory_CategoryID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_Category", DataReader) = True Then
            obj.ListingCategory_Category = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_Category", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_Descr", DataReader) = True Then
            obj.ListingCategory_Descr = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_Descr", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_Keywords", DataReader) = True Then
            obj.ListingCategory_Keywords = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_Keywords", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_SICCode", DataReader) = True Then
            obj.ListingCategory_SICCode = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_SICCode", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_NAICSCode", DataReader) = True Then
            obj.ListingCategory_NAICSCode = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_NAICSCode", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_OtherCode1", DataReader) = True Then
            obj.ListingCategory_OtherCode1 = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_OtherCode1", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_OtherCode2", DataReader) = True Then
            obj.ListingCategory_OtherCode2 = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_OtherCode2", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_DateCreated", DataReader) = True Then
            obj.ListingCategory_DateCreated = CDate(WC_Data.GetDataReaderItemValue("ListingCategory_DateCreated", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_DateChanged", DataReader) = True Then
            obj.ListingCategory_DateChanged = CDate(WC_Data.GetDataReaderItemValue("ListingCategory_DateChanged", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_ChangedBy", DataReader) = True Then
            obj.ListingCategory_ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_ChangedBy", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_RedirectToURL", DataReader) = True Then
            obj.ListingCategory_RedirectToURL = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_RedirectToURL", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_Expires", DataReader) = True Then
            obj.ListingCategory_Expires = CBool(WC_Data.GetDataReaderItemValue("ListingCategory_Expires", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingCategory_DateExpires", DataReader) = True Then
            obj.ListingCategory_DateExpires = CDate(WC_Data.GetDataReaderItemValue("ListingCategory_DateExpires", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("CategoryActiveListingCount", DataReader) = True Then
            obj.CategoryActiveListingCount = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveListingCount", DataReader))
        End If

        ' A StandardCategoryID of 0 is copied as is; only the table-based methods replace 0 with a
        ' keyword-derived ID.
        If WC_Data.DataReaderHasColumn("ListingCategory_StandardCategoryID", DataReader) = True Then
            obj.ListingCategory_StandardCategoryID = CInt(WC_Data.GetDataReaderItemValue("ListingCategory_StandardCategoryID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("StandardCategory_StandardCategory", DataReader) = True Then
            obj.StandardCategory_StandardCategory = CStr(WC_Data.GetDataReaderItemValue("StandardCategory_StandardCategory", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("CategoryActiveMemberListingCount", DataReader) = True Then
            obj.CategoryActiveMemberListingCount = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveMemberListingCount", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_SubCategoryID", DataReader) = True Then
            obj.ListingSubCategory_SubCategoryID = CInt(WC_Data.GetDataReaderItemValue("ListingSubCategory_SubCategoryID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_CategoryID", DataReader) = True Then
            obj.ListingSubCategory_CategoryID = CInt(WC_Data.GetDataReaderItemValue("ListingSubCategory_CategoryID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_SubCategory", DataReader) = True Then
            obj.ListingSubCategory_SubCategory = CStr(WC_Data.GetDataReaderItemValue("ListingSubCategory_SubCategory", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_Keywords", DataReader) = True Then
            obj.ListingSubCategory_Keywords = CStr(WC_Data.GetDataReaderItemValue("ListingSubCategory_Keywords", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_Descr", DataReader) = True Then
            obj.ListingSubCategory_Descr = CStr(WC_Data.GetDataReaderItemValue("ListingSubCategory_Descr", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_DateCreated", DataReader) = True Then
            obj.ListingSubCategory_DateCreated = CDate(WC_Data.GetDataReaderItemValue("ListingSubCategory_DateCreated", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_DateChanged", DataReader) = True Then
            obj.ListingSubCategory_DateChanged = CDate(WC_Data.GetDataReaderItemValue("ListingSubCategory_DateChanged", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_ChangedBy", DataReader) = True Then
            obj.ListingSubCategory_ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ListingSubCategory_ChangedBy", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_RedirectToURL", DataReader) = True Then
            obj.ListingSubCategory_RedirectToURL = CStr(WC_Data.GetDataReaderItemValue("ListingSubCategory_RedirectToURL", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_Expires", DataReader) = True Then
            obj.ListingSubCategory_Expires = CBool(WC_Data.GetDataReaderItemValue("ListingSubCategory_Expires", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ListingSubCategory_DateExpires", DataReader) = True Then
            obj.ListingSubCategory_DateExpires = CDate(WC_Data.GetDataReaderItemValue("ListingSubCategory_DateExpires", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveListingCount", DataReader) = True Then
            obj.SubCategoryActiveListingCount = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveListingCount", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveMemberListingCount", DataReader) = True Then
            obj.SubCategoryActiveMemberListingCount = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveMemberListingCount", DataReader))
        End If

        ' Entity-specific counts exist for entities 1 to 3, matching the column names the top-N
        ' method builds from an EntityID.
        If WC_Data.DataReaderHasColumn("CategoryActiveMemberListingEntityID1Count", DataReader) = True Then
            obj.CategoryActiveMemberListingEntityID1Count = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveMemberListingEntityID1Count", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveMemberListingEntityID1Count", DataReader) = True Then
            obj.SubCategoryActiveMemberListingEntityID1Count = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveMemberListingEntityID1Count", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("CategoryActiveMemberListingEntityID2Count", DataReader) = True Then
            obj.CategoryActiveMemberListingEntityID2Count = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveMemberListingEntityID2Count", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveMemberListingEntityID2Count", DataReader) = True Then
            obj.SubCategoryActiveMemberListingEntityID2Count = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveMemberListingEntityID2Count", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("CategoryActiveMemberListingEntityID3Count", DataReader) = True Then
            obj.CategoryActiveMemberListingEntityID3Count = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveMemberListingEntityID3Count", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveMemberListingEntityID3Count", DataReader) = True Then
            obj.SubCategoryActiveMemberListingEntityID3Count = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveMemberListingEntityID3Count", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("CategoryActiveWebListingCount", DataReader) = True Then
            obj.CategoryActiveWebListingCount = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveWebListingCount", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("CategoryActiveMemberWebListingCount", DataReader) = True Then
            obj.CategoryActiveMemberWebListingCount = CInt(WC_Data.GetDataReaderItemValue("CategoryActiveMemberWebListingCount", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveWebListingCount", DataReader) = True Then
            obj.SubCategoryActiveWebListingCount = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveWebListingCount", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("SubCategoryActiveMemberWebListingCount", DataReader) = True Then
            obj.SubCategoryActiveMemberWebListingCount = CInt(WC_Data.GetDataReaderItemValue("SubCategoryActiveMemberWebListingCount", DataReader))
        End If

    End Sub

    ''' <summary>
    ''' Looks up one display name, checking the standard, category and subcategory IDs in that order
    ''' and querying only the first positive one. Arguments (0, 15, 3) query the category name for
    ''' 15. When all three are 0 or less it returns "" without running a query. If several distinct
    ''' rows come back, the last non-null one wins.
    ''' </summary>
    Public Shared Function GetCategoryName(ByVal StandardCategoryID As Integer, ByVal CategoryID As Integer, ByVal SubCategoryID As Integer) As String

        Dim strName As String = ""

        Dim strSql As String = ""
        If StandardCategoryID > 0 Then
            strSql = "select Distinct StandardCategory_StandardCategory from Category_View Where ListingCategory_StandardCategoryID = " & StandardCategoryID
        ElseIf CategoryID > 0 Then
            strSql = "select Distinct ListingCategory_Category from Category_View Where ListingCategory_CategoryID = " & CategoryID
        ElseIf SubCategoryID > 0 Then
            strSql = "select Distinct ListingSubCategory_SubCategory from Category_View Where ListingSubCategory_SubCategoryID = " & SubCategoryID
        End If

        Dim cd As New WC_Data

        Try

            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    ' Null names are skipped, so a null-only result leaves the empty default.
                    If cd.DataReader.IsDBNull(0) = False Then
                        strName = cd.DataReader.GetString(0)
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return strName

    End Function

    ''' <summary>
    ''' Reads the Descr column from ListingCategory and trims it. A non-positive ID, no row or a
    ''' null value all return "".
    ''' </summary>
    Public Shared Function GetCategoryDescription(ByVal CategoryID As Integer) As String

        Dim Desciption As String = ""

        Dim strSql As String = ""
        If CategoryID > 0 Then
            strSql = "select Distinct Descr from ListingCategory Where CategoryID = " & CategoryID
        End If

        Dim cd As New WC_Data

        Try

            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    If cd.DataReader.IsDBNull(0) = False Then
                        Desciption = cd.DataReader.GetString(0).Trim
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return Desciption

    End Function

    ''' <summary>
    ''' Same pattern as the category description, using ListingSubCategory and SubCategoryID.
    ''' </summary>
    Public Shared Function GetSubCategoryDescription(ByVal SubCategoryID As Integer) As String

        Dim Desciption As String = ""

        Dim strSql As String = ""

        If SubCategoryID > 0 Then
            strSql = "select Distinct Descr from ListingSubCategory Where SubCategoryID = " & SubCategoryID
        End If

        Dim cd As New WC_Data

        Try

            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    If cd.DataReader.IsDBNull(0) = False Then
                        Desciption = cd.DataReader.GetString(0).Trim
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return Desciption

    End Function

    ''' <summary>
    ''' Looks up the category name with a typed parameter and top 1. The parameter is registered on
    ''' cd's command only when the ID is positive, which is the only case that runs SQL. Otherwise
    ''' it returns "".
    ''' </summary>
    Public Function GetCategoryName(ByVal CategoryID As Integer) As String

        Dim strName As String = ""

        Dim strSql As String = ""
        Dim cd As New WC_Data
        If CategoryID > 0 Then
            cd.AddParameterToSQLCommand("CategoryID", SqlDbType.Int)
            cd.SetSQLCommandParameterValue("CategoryID", CategoryID)
            strSql = "select top 1 Category from ListingCategory Where CategoryID = @CategoryID"
        End If

        Try

            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    If cd.DataReader.IsDBNull(0) = False Then
                        strName = cd.DataReader.GetString(0)
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return strName

    End Function

    ''' <summary>
    ''' Same as the category-name lookup, against ListingSubCategory.
    ''' </summary>
    Public Function GetSubCategoryName(ByVal SubCategoryID As Integer) As String

        Dim strName As String = ""
        Dim strSql As String = ""
        Dim cd As New WC_Data
        If SubCategoryID > 0 Then
            cd.AddParameterToSQLCommand("SubCategoryID", SqlDbType.Int)
            cd.SetSQLCommandParameterValue("SubCategoryID", SubCategoryID)
            strSql = "select top 1 SubCategory from ListingSubCategory Where SubCategoryID = @SubCategoryID"
        End If


        Try

            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    If cd.DataReader.IsDBNull(0) = False Then
                        strName = cd.DataReader.GetString(0)
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return strName

    End Function

    ''' <summary>
    ''' Returns the ID of the first category whose name equals the argument, matched by the
    ''' database's comparison rules, or 0 for a blank name or no match. A Nothing name throws at
    ''' Trim.
    ''' </summary>
    Public Function GetCategoryIDFromName(ByVal CategoryName As String) As Integer

        Dim CategoryID As Integer = 0
        Dim strSql As String = ""
        Dim cd As New WC_Data
        If CategoryName.Trim <> "" Then
            cd.AddParameterToSQLCommand("Category", SqlDbType.NVarChar)
            cd.SetSQLCommandParameterValue("Category", CategoryName)
            strSql = "select top 1 CategoryID from ListingCategory Where Category = @Category"
        End If

        Try

            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    If cd.DataReader.IsDBNull(0) = False Then
                        CategoryID = cd.DataReader.GetInt32(0)
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return CategoryID

    End Function

    ''' <summary>
    ''' Requires a positive category ID and a non-empty name; otherwise it returns 0. VB treats
    ''' Nothing as equal to "", so a Nothing name also returns 0 without a query. The category ID
    ''' goes in as numeric text and the name as a parameter.
    ''' </summary>
    Public Function GetSubCategoryIDFromName(ByVal SubCategoryName As String, ByVal CategoryID As Integer) As Integer

        Dim SubCategoryID As Integer = 0

        Dim strSql As String = ""
        Dim cd As New WC_Data
        If CategoryID > 0 And SubCategoryName <> "" Then
            cd.AddParameterToSQLCommand("SubCategory", SqlDbType.NVarChar)
            cd.SetSQLCommandParameterValue("SubCategory", SubCategoryName)
            strSql = "select top 1 SubCategoryID from ListingSubCategory Where CategoryID = " & CategoryID & " and SubCategory = @SubCategory"
        End If

        Try
            If strSql <> "" Then

                cd.OpenDataReader(strSql, CommandType.Text)

                While cd.DataReader.Read

                    If cd.DataReader.IsDBNull(0) = False Then
                        SubCategoryID = cd.DataReader.GetInt32(0)
                    End If

                End While

                cd.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        End Try

        cd.Dispose()

        Return SubCategoryID

    End Function
End Class
