' Turns a spreadsheet with three sheets (suppliers, communities and management companies) into
' organisation and individual profiles, listings, memberships and relations, using helpers from
' the base conversion class. RunConversion handles suppliers, then communities, then management
' companies, and then calls PopulateTables. Communities must come before management companies,
' because management company rows find their communities by name through GetProfileByName. The
' dues fields stay zero until InitializeConversion sets them, and AddMember uses them for each new
' organisation. Cells holding exactly "NA" are read as empty.
Option Explicit On

Imports System.Data
Imports BraraLin

Public Class FenreVio_ExcelVELVETIX
    Inherits WC_CommonConversion_Excel_VELVETIX


#Region "Class Constructor"
    Sub New()
        Me.Name = "FenreVio Excel Conversion"
        Me.ConversionType = ConversionTypeEnum.ExcelVELVETIX
    End Sub
#End Region

#Region " Initialization Functions "
    Public Overrides Sub InitializeConversion()
        MyBase.InitializeConversion()

        ' Property dues come from these three values in CalculatePropertyDues, vendors pay the
        ' flat yearly amount, and every AddMember call passes DuesCalcMonth.
        DuesAptCommunityManagementFee = 250
        DuesPropertyMinimum = 200
        DuesPropertyPerUnit = 2.09
        DuesVendorYearly = 365
        DuesCalcMonth = 1
    End Sub

#End Region


#Region " Dues Variables "
    ''' <summary>
    ''' These default to 0, so dues computed before InitializeConversion runs come out as zero.
    ''' </summary>
    Private DuesAptCommunityManagementFee As Double = 0
    Private DuesPropertyMinimum As Double = 0
    Private DuesPropertyPerUnit As Double = 0
    Private DuesVendorYearly As Double = 0
    Private DuesCalcMonth As Integer = 0

#End Region


#Region "Conversion Override"

#Region " RunConversion Override "


    ''' <summary>
    ''' Any exception is logged through AddErrorMessage and then rethrown, so the caller still sees
    ''' the failure after the message is recorded.
    ''' </summary>
    Public Overrides Sub RunConversion()
        Try

            AddMessage("Running Conversion")

            AddMemberTypes()

            ' Sheets are looked up by exact table name; a missing sheet gives Nothing, and the
            ' convert method then fails when it reads Rows.
            ConvertSuppliers(SourceDataSet.Tables("Suppliers"))

            ConvertProperties(SourceDataSet.Tables("Communities"))

            ConvertManagementCompanies(SourceDataSet.Tables("Mgt. Co."))

            PopulateTables()

            AddMessage("Conversion Complete")

        Catch ex As Exception
            AddErrorMessage(ex.ToString)
            Throw ex
        End Try
    End Sub

#End Region
#Region " Conversion Functions  Override"

    ''' <summary>
    ''' orgProfileID is declared outside the loop, so it keeps the last company created in this
    ''' loop; rows with a blank company name attach their contact and community to that company, or
    ''' to 0 if no company has been created yet.
    ''' </summary>
    Public Overrides Sub ConvertManagementCompanies(ByVal sourceDT As System.Data.DataTable)
        Dim dr As DataRow
        Dim profileID As Integer
        Dim indvProfileID As Integer
        Dim orgProfileID As Integer

        For Each dr In sourceDT.Rows
            Dim companyName As String = dr("Management Company").ToString.Trim

            ' A blank company name marks a row that adds another contact and community to the
            ' current company instead of creating a new one.
            If String.IsNullOrWhiteSpace(companyName) Then

                Dim firstName As String = dr("First Name").ToString.Trim
                Dim lastName As String = dr("Last Name").ToString.Trim
                If Not String.IsNullOrWhiteSpace(firstName) OrElse Not String.IsNullOrWhiteSpace(lastName) Then
                    indvProfileID = GetIndividualProfileByName(firstName, lastName)
                    ' A result of 0 means no individual with that name exists; new individuals get
                    ' True as the last relation argument and existing ones get False.
                    If indvProfileID = 0 Then
                        indvProfileID = AddIndvProfile(firstName, lastName, String.Empty, String.Empty, String.Empty,
                                                      dr("Address").ToString.Trim, String.Empty, dr("City ").ToString.Trim,
                                                      dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                                      ConvertCellToString(dr("Phone")), String.Empty, "Work", ConvertCellToString(dr("Email")), False)
                        ' In continuation rows the seventh relation argument is False, whereas the
                        ' row that creates the company passes True.
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Property_Management_Company,
                                           RelationType.Individual_From_Property_Management_Company,
                                           String.Empty, String.Empty, False, True)
                    Else
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Property_Management_Company,
                                         RelationType.Individual_From_Property_Management_Company,
                                         String.Empty, String.Empty, False, False)
                    End If
                End If
                ' The community name is the text before the first hyphen, so "Oak Ridge - 120
                ' units" looks up "Oak Ridge"; with no hyphen the whole cell is used, and an
                ' unmatched name (result 0) adds no relation.
                Dim communityName As String = ConvertCellToString(dr("Community & Units")).Split("-"c)(0).Trim
                profileID = GetProfileByName(communityName)
                If profileID > 0 Then AddProfileRelation(orgProfileID, profileID, RelationType.Property_Management_Company, RelationType.Managed_Property, String.Empty, String.Empty, False, False)
            ElseIf Not DoesOrgProfileExist(companyName) Then
                ' The column names must match the sheet headers exactly, including the trailing
                ' space in "City ".
                orgProfileID = AddOrgProfile(companyName, ProfileType.ManagementCompany, sourceDT.TableName, dr("Address").ToString.Trim, String.Empty,
                  dr("City ").ToString.Trim, dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                              ConvertCellToString(dr("Phone")), String.Empty, "Work", ConvertCellToString(dr("Email")), ConvertCellToString(dr("Web Site")), True)

                Dim numberOfUnits As Integer = 0
                ' A blank or non-numeric "# Units" value is stored as 0 units.
                If Not Integer.TryParse(dr("# Units").ToString.Trim, numberOfUnits) Then numberOfUnits = 0
                AddManagementCompany(orgProfileID, String.Empty, numberOfUnits)
                ' Management companies become members with zero dues, unlike properties and
                ' suppliers.
                AddMember(orgProfileID, 0, DuesCalcMonth)

                Dim communityName As String = ConvertCellToString(dr("Community & Units")).Split("-"c)(0).Trim
                profileID = GetProfileByName(communityName)
                If profileID > 0 Then AddProfileRelation(orgProfileID, profileID, RelationType.Property_Management_Company, RelationType.Managed_Property, String.Empty, String.Empty, False, False)

                ' The company's contact is linked with True as the seventh argument, unlike the
                ' contacts from continuation rows.
                Dim firstName As String = dr("First Name").ToString.Trim
                Dim lastName As String = dr("Last Name").ToString.Trim
                If Not String.IsNullOrWhiteSpace(firstName) OrElse Not String.IsNullOrWhiteSpace(lastName) Then
                    indvProfileID = GetIndividualProfileByName(firstName, lastName)
                    If indvProfileID = 0 Then
                        indvProfileID = AddIndvProfile(firstName, lastName, String.Empty, String.Empty, String.Empty,
                                                      dr("Address").ToString.Trim, String.Empty, dr("City ").ToString.Trim,
                                                      dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                                      ConvertCellToString(dr("Phone")), String.Empty, "Work", ConvertCellToString(dr("Email")), False)
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Property_Management_Company,
                                           RelationType.Individual_From_Property_Management_Company, String.Empty, String.Empty, True, True)
                    Else
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Property_Management_Company,
                                         RelationType.Individual_From_Property_Management_Company,
                                         String.Empty, String.Empty, True, False)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every community becomes a Property profile with a primary "Apartment" listing; rows with a
    ''' blank name or a name that already exists are skipped entirely.
    ''' </summary>
    Public Overrides Sub ConvertProperties(ByVal sourceDT As System.Data.DataTable)
        Dim dr As DataRow
        Dim indvProfileID As Integer
        Dim orgProfileID As Integer
        ' The category is added once before the loop, and every new property reuses its id; a
        ' non-positive id means no listing is created.
        Dim listingCatID As Integer = AddListingCategory("Apartment")

        For Each dr In sourceDT.Rows
            Dim profileName As String = dr("Community").ToString.Trim
            If Not String.IsNullOrWhiteSpace(profileName) _
            AndAlso Not DoesOrgProfileExist(profileName) Then
                orgProfileID = AddOrgProfile(profileName, ProfileType.Property, sourceDT.TableName, dr("Address").ToString.Trim, String.Empty,
                  dr("City ").ToString.Trim, dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                              ConvertCellToString(dr("Phone")), String.Empty, "Work", ConvertCellToString(dr("E-mail Address")), String.Empty, True)

                If listingCatID > 0 Then AddListing(orgProfileID, listingCatID, True)
                Dim numberOfUnits As Integer = 0
                ' A blank or non-numeric unit count is parsed as 0, which still produces the
                ' minimum dues in CalculatePropertyDues.
                If Not Integer.TryParse(dr("# Units").ToString.Trim, numberOfUnits) Then numberOfUnits = 0
                ' Dues depend on the unit count, so parsing must happen before AddMember and
                ' AddProperty.
                AddMember(orgProfileID, CalculatePropertyDues(numberOfUnits), DuesCalcMonth)
                AddProperty(orgProfileID, numberOfUnits)

                Dim firstName As String = dr("First Name").ToString.Trim
                Dim lastName As String = dr("Last Name").ToString.Trim
                If Not String.IsNullOrWhiteSpace(firstName) OrElse Not String.IsNullOrWhiteSpace(lastName) Then
                    indvProfileID = GetIndividualProfileByName(firstName, lastName)
                    If indvProfileID = 0 Then
                        indvProfileID = AddIndvProfile(firstName, lastName, String.Empty, String.Empty, String.Empty,
                                                      dr("Address").ToString.Trim, String.Empty, dr("City ").ToString.Trim,
                                                      dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                                      ConvertCellToString(dr("Phone")), String.Empty, "Work", ConvertCellToString(dr("E-mail Address")), False)
                        ' A community's contact is linked as an employee of the property, with the
                        ' last flag set only when the individual was just created.
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Employer, RelationType.Employee,
                                          String.Empty, String.Empty, True, True)
                    Else
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Employer, RelationType.Employee,
                                         String.Empty, String.Empty, True, False)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each row can supply up to two vendor categories; the categories are added even when the
    ''' vendor already exists, so they are registered without a listing.
    ''' </summary>
    Public Overrides Sub ConvertSuppliers(ByVal sourceDT As System.Data.DataTable)
        Dim dr As DataRow
        Dim indvProfileID As Integer
        Dim orgProfileID As Integer
        ' The array bound is 2, which gives three slots, but only indexes 0 and 1 are filled.
        Dim listingCatID(2) As Integer
        Dim profileName As String

        For Each dr In sourceDT.Rows
            listingCatID(0) = AddListingCategory(ConvertCellToString(dr("Vendor Category 1")))
            listingCatID(1) = AddListingCategory(ConvertCellToString(dr("Vendor Category 2")))

            profileName = dr("Vendor").ToString.Trim

            ' Unlike the other two converters, the vendor name is not checked for blank before the
            ' lookup.
            If Not DoesOrgProfileExist(profileName) Then
                orgProfileID = AddOrgProfile(profileName, ProfileType.Supplier, sourceDT.TableName, dr("Address").ToString.Trim, String.Empty,
                  dr("City ").ToString.Trim, dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                              ConvertCellToString(dr("Phone")), String.Empty, "Work", ConvertCellToString(dr("E-mail Address")), ConvertCellToString(dr("Web Site")), True)

                ' The first category becomes the primary listing (True) and the second a secondary
                ' one (False); a non-positive id means that category was not added.
                If listingCatID(0) > 0 Then AddListing(orgProfileID, listingCatID(0), True)
                If listingCatID(1) > 0 Then AddListing(orgProfileID, listingCatID(1), False)
                ' Every new supplier gets the same flat yearly dues, whatever its size.
                AddMember(orgProfileID, DuesVendorYearly, DuesCalcMonth)

                Dim firstName As String = dr("First Name").ToString.Trim
                Dim lastName As String = dr("Last Name").ToString.Trim
                If Not String.IsNullOrWhiteSpace(firstName) OrElse Not String.IsNullOrWhiteSpace(lastName) Then
                    indvProfileID = GetIndividualProfileByName(firstName, lastName)
                    If indvProfileID = 0 Then
                        ' Supplier contacts also get the "Cell Phone" column, with "Cell" as its
                        ' type, whereas contacts elsewhere get only a work phone.
                        indvProfileID = AddIndvProfile(firstName, lastName, String.Empty, String.Empty, String.Empty,
                                                      dr("Address").ToString.Trim, String.Empty, dr("City ").ToString.Trim,
                                                      dr("State").ToString.Trim, dr("Zip Code").ToString.Trim, String.Empty,
                                                      ConvertCellToString(dr("Phone")), ConvertCellToString(dr("Cell Phone")), "Cell", ConvertCellToString(dr("E-mail Address")), False)
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Employer, RelationType.Employee,
                                          String.Empty, String.Empty, True, True)
                    Else
                        AddProfileRelation(orgProfileID, indvProfileID, RelationType.Employer, RelationType.Employee,
                                         String.Empty, String.Empty, True, False)
                    End If
                End If
            End If
        Next
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Per-unit dues are raised to the minimum and then the fixed fee is added: 100 units gives
    ''' 209, which is above 200, so 459 in total; 50 units gives 104.5, which is raised to 200, so
    ''' 450; 0 units also gives 450.
    ''' </summary>
    Public Function CalculatePropertyDues(ByVal numberOfUnits As Integer) As Double
        CalculatePropertyDues = numberOfUnits * DuesPropertyPerUnit
        If CalculatePropertyDues < DuesPropertyMinimum Then CalculatePropertyDues = DuesPropertyMinimum
        CalculatePropertyDues += DuesAptCommunityManagementFee
    End Function

    ''' <summary>
    ''' Only a base result equal to "NA" exactly (case-sensitive) is blanked; values such as "na" or
    ''' "N/A" pass through unchanged.
    ''' </summary>
    Public Overrides Function ConvertCellToString(cell As Object) As String
        ConvertCellToString = MyBase.ConvertCellToString(cell)
        If ConvertCellToString.Equals("NA") Then ConvertCellToString = String.Empty
    End Function

End Class
