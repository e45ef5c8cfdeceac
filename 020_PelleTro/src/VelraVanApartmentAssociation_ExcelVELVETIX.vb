''' <summary>
''' Turns an Excel workbook's Associate, Mgmt Company and Property sheets into organization profiles
''' with listings, members, contact individuals and relationships, then records a unit total for
''' each management company. RunConversion fixes the order of these steps. Management companies are
''' converted before properties because each property row looks up its company by name in
''' lstMgmntCos and adds its unit count there. AddManagementCompanies runs only after all
''' properties, so those totals are complete. Every sheet skips a row whose company name already has
''' an organization profile, so a name met earlier, even on another sheet, keeps its first profile.
''' </summary>
Public Class VelraVanApartmentAssociation_ExcelVELVETIX
    Inherits WC_CommonConversion_Excel_VELVETIX

    'Custom class needed to add additional field to collect management company number of units
    Private Class ManagementCompany
        ''' <summary>
        ''' ProfileID links property relations to the company's profile, and Name is the key that
        ''' property rows are matched against. NumUnits starts at 0 and only grows in
        ''' ConvertProperties.
        ''' </summary>
        Public Sub New(profileID As Integer, name As String, velvetixID As String)
            Me.ProfileID = profileID
            Me.Name = name
            NumUnits = 0
            Me.VelvetixID = velvetixID
        End Sub

        Public VelvetixID As String
        Public Name As String
        Public NumUnits As Integer
        Public ProfileID As Integer
    End Class

    ''' <summary>
    ''' Filled by ConvertManagementCompanies, updated by ConvertProperties and read by
    ''' AddManagementCompanies; it holds only companies that got a new profile.
    ''' </summary>
    Private lstMgmntCos As New List(Of ManagementCompany)

    Public Sub New()
        Name = "VelraVan Apartment Association Excel Conversion"
        ConversionType = WC_ConversionBase.ConversionTypeEnum.ExcelVELVETIX
    End Sub

    Public Overrides Sub RunConversion()
        Try
            AddMessage("Running Conversion")
            AddMemberTypes()
            ' DataTableCollection returns Nothing for a missing sheet name, so a renamed sheet
            ' makes the loop's Rows access throw, and the Catch below logs and rethrows that
            ' exception.
            ConvertAffilates(SourceDataSet.Tables("Associate"))
            ConvertManagementCompanies(SourceDataSet.Tables("Mgmt Company"))
            ConvertProperties(SourceDataSet.Tables("Property"))
            ' Must stay after ConvertProperties: a company with a 120-unit and an 80-unit property
            ' is written here with 200, but would be written with 0 if this ran earlier.
            AddManagementCompanies()

            PopulateTables()
            AddMessage("Conversion Complete")
        Catch ex As Exception
            ' The full exception text, including the stack trace, goes to the conversion log
            ' before the exception is passed back to the caller.
            AddErrorMessage(ex.ToString)

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' For each Associate row this adds a listing category from Associate Category, an Affiliate
    ''' profile, a listing when the category id is positive, a member, and optionally a contact
    ''' person.
    ''' </summary>
    Public Overrides Sub ConvertAffilates(sourceDT As DataTable)

        For Each dr As DataRow In sourceDT.Rows
            'Add the listing category for this profile
            Dim catID As Integer = AddListingCategory(ConvertCellToString(dr.Item("Associate Category")))

            'Add the profile
            Dim name As String = dr.Item("COMPANY").ToString.Trim

            ' The category above is added even when the row is then skipped as a duplicate, and
            ' unlike ConvertProperties, a blank COMPANY is not filtered out here.
            If DoesOrgProfileExist(name) Then Continue For

            ' Phone, FAX and E-mail go through ConvertCellToString while address cells use
            ' ToString.Trim; the phone type is Work and no website is passed.
            Dim affiliateOrgID As Integer = AddOrgProfile(name, ProfileType.Affiliate, sourceDT.TableName, dr.Item("Addr1").ToString.Trim,
                                                                   dr.Item("Addr2").ToString.Trim, dr.Item("CITY").ToString.Trim,
                                                                   dr.Item("STATE").ToString.Trim, dr.Item("ZIP").ToString.Trim,
                                                                   dr.Item("COUNTRY").ToString.Trim, ConvertCellToString(dr.Item("Phone")),
                                                                   ConvertCellToString(dr.Item("FAX")), "Work", ConvertCellToString(dr.Item("E-mail")), String.Empty, True)
            'Add the listing
            If catID > 0 Then AddListing(affiliateOrgID, catID, True)

            'Add the member
            AddMember(affiliateOrgID, 0, 0)

            'Create employee
            Dim indvFirstName As String = dr.Item("First Name").ToString.Trim
            Dim indvLastName As String = dr.Item("Last Name").ToString.Trim

            ' A contact is created when either name part is non-blank, so a row with only Last
            ' Name Smith still gets one.
            If Not String.IsNullOrWhiteSpace(indvFirstName) OrElse Not String.IsNullOrWhiteSpace(indvLastName) Then
                ' A result of 0 means no individual with that first and last name exists yet.
                Dim indvID As Integer = GetIndividualProfileByName(indvFirstName, indvLastName)

                ' The suffix argument joins SUFFIX and DESIGNATION with a space and then trims.
                ' Jr. and a blank give Jr., a blank and CPA give CPA, and two blanks give an empty
                ' string.
                If indvID = 0 Then
                    'If profile doesn't exist then add the new profile along with the relationship
                    indvID = AddIndvProfile(indvFirstName, indvLastName, dr.Item("INITIAL").ToString.Trim,
                                            (dr.Item("SUFFIX").ToString.Trim & " " & dr.Item("DESIGNATION").ToString.Trim).Trim,
                                            dr.Item("TITLE").ToString.Trim, dr.Item("Addr1").ToString.Trim,
                                            dr.Item("Addr2").ToString.Trim, dr.Item("CITY").ToString.Trim,
                                            dr.Item("STATE").ToString.Trim, dr.Item("ZIP").ToString.Trim,
                                            dr.Item("COUNTRY").ToString.Trim, ConvertCellToString(dr.Item("Phone")),
                                            String.Empty, "Work", ConvertCellToString(dr.Item("E-mail")), False)
                    ' The organization is passed first as Employer and the person second as
                    ' Employee. The final argument is True only here, where the individual was
                    ' just created, and False in the Else branch.
                    AddProfileRelation(affiliateOrgID, indvID, RelationType.Employer, RelationType.Employee, String.Empty, String.Empty, True, True)
                Else
                    'If profile does exist then add the relationship anyway
                    AddProfileRelation(affiliateOrgID, indvID, RelationType.Employer, RelationType.Employee, String.Empty, String.Empty, True, False)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Follows the same flow as affiliates, but each newly created company is also recorded with
    ''' its VELVETIX_ID for the final pass.
    ''' </summary>
    Public Overrides Sub ConvertManagementCompanies(sourceDT As DataTable)

        ' The listing category for this sheet comes from VELVETIX_MBR_TYPE.
        For Each dr As DataRow In sourceDT.Rows
            'Add the listing category for this profile
            Dim catID As Integer = AddListingCategory(ConvertCellToString(dr.Item("VELVETIX_MBR_TYPE")))

            'Add the profile
            Dim name As String = dr.Item("COMPANY").ToString.Trim

            ' A skipped company is never added to lstMgmntCos. If its name was already used by an
            ' affiliate, properties that name it get no company relation and their units are not
            ' counted.
            If DoesOrgProfileExist(name) Then Continue For

            ' Unlike the affiliate call, the WEBSITE cell is passed here. Right after this call,
            ' the new profile id, the name and VELVETIX_ID are stored in lstMgmntCos, before the
            ' listing and member are added.
            Dim affiliateOrgID As Integer = AddOrgProfile(name, ProfileType.ManagementCompany, sourceDT.TableName, dr.Item("Addr1").ToString.Trim,
                                                                    dr.Item("Addr2").ToString.Trim, dr.Item("CITY").ToString.Trim,
                                                                    dr.Item("STATE").ToString.Trim, dr.Item("ZIP").ToString.Trim,
                                                                    dr.Item("COUNTRY").ToString.Trim, ConvertCellToString(dr.Item("Phone")),
                                                                    ConvertCellToString(dr.Item("FAX")), "Work", ConvertCellToString(dr.Item("E-mail")),
                                                                    ConvertCellToString(dr.Item("WEBSITE")), True)

            'Add member to list for addition at bottom
            lstMgmntCos.Add(New ManagementCompany(affiliateOrgID, name, ConvertCellToString(dr.Item("VELVETIX_ID"))))

            'Add the listing
            If catID > 0 Then AddListing(affiliateOrgID, catID, True)

            'Add the member
            AddMember(affiliateOrgID, 0, 0)

            'Create employee
            Dim indvFirstName As String = dr.Item("First Name").ToString.Trim
            Dim indvLastName As String = dr.Item("Last Name").ToString.Trim

            If Not String.IsNullOrWhiteSpace(indvFirstName) OrElse Not String.IsNullOrWhiteSpace(indvLastName) Then
                Dim indvID As Integer = GetIndividualProfileByName(indvFirstName, indvLastName)

                If indvID = 0 Then
                    'If profile doesn't exist then add the new profile along with the relationship
                    indvID = AddIndvProfile(indvFirstName, indvLastName, dr.Item("INITIAL").ToString.Trim,
                                            (dr.Item("SUFFIX").ToString.Trim & " " & dr.Item("DESIGNATION").ToString.Trim).Trim,
                                            dr.Item("TITLE").ToString.Trim, dr.Item("Addr1").ToString.Trim,
                                            dr.Item("Addr2").ToString.Trim, dr.Item("CITY").ToString.Trim,
                                            dr.Item("STATE").ToString.Trim, dr.Item("ZIP").ToString.Trim,
                                            dr.Item("COUNTRY").ToString.Trim, ConvertCellToString(dr.Item("Phone")),
                                            String.Empty, "Work", ConvertCellToString(dr.Item("E-mail")), False)
                    ' Company and person are related as Property_Management_Company and
                    ' Individual_From_Property_Management_Company, with the same rule for the
                    ' final flag (created or existing) as for affiliates.
                    AddProfileRelation(affiliateOrgID, indvID, RelationType.Property_Management_Company, RelationType.Individual_From_Property_Management_Company, String.Empty, String.Empty, True, True)
                Else
                    'If profile does exist then add the relationship anyway
                    AddProfileRelation(affiliateOrgID, indvID, RelationType.Property_Management_Company, RelationType.Individual_From_Property_Management_Company, String.Empty, String.Empty, True, False)
                End If
            End If
        Next
    End Sub

    Public Overrides Sub ConvertProperties(sourceDT As DataTable)

        ' One Community category is added before the loop and shared by every property row; if its
        ' id is not positive, no property gets a listing.
        Dim catid As Integer = AddListingCategory("Community")

        For Each dr As DataRow In sourceDT.Rows
            'Add the profile
            Dim name As String = dr.Item("COMPANY").ToString.Trim

            ' Rows with a blank COMPANY are dropped before the duplicate check, along with names
            ' that already have a profile.
            If String.IsNullOrWhiteSpace(name) OrElse DoesOrgProfileExist(name) Then Continue For

            ' FAX is read here with ToString.Trim instead of ConvertCellToString, which the other
            ' two sheets use.
            Dim propertyID As Integer = AddOrgProfile(name, ProfileType.Property, sourceDT.TableName, dr.Item("Addr1").ToString.Trim,
                                                                   dr.Item("Addr2").ToString.Trim, dr.Item("CITY").ToString.Trim,
                                                                   dr.Item("STATE").ToString.Trim, dr.Item("ZIP").ToString.Trim,
                                                                   dr.Item("COUNTRY").ToString.Trim, ConvertCellToString(dr.Item("Phone")),
                                                                   dr.Item("FAX").ToString.Trim, "Work", ConvertCellToString(dr.Item("E-mail")),
                                                                   ConvertCellToString(dr.Item("WEBSITE")), True)

            'Add the listing
            If catid > 0 Then AddListing(propertyID, catid, True)

            'Add the member
            AddMember(propertyID, 0, 0)

            Dim numUnits As Integer = 0

            ' Integer.TryParse accepts plain integers only, so 120 gives 120 while 120.5, 1,200 or
            ' a blank cell give 0.
            If Not Integer.TryParse(dr.Item("UNITS").ToString.Trim, numUnits) Then
                numUnits = 0
            End If

            'Add the property
            AddProperty(propertyID, numUnits)

            'Find the management company, increment its units and relate it to the property
            Dim mgmtCo As ManagementCompany = lstMgmntCos.Find(Function(x) x.Name = dr.Item("Management Company").ToString.Trim)

            ' Find returns the first company whose stored name exactly equals the trimmed
            ' Management Company cell, with case counting. With no match, no units are added and
            ' no relation is made.
            If mgmtCo IsNot Nothing Then
                mgmtCo.NumUnits += numUnits
                ' The company is passed first as Property_Management_Company and the property
                ' second as Managed_Property, and both trailing flags are False.
                AddProfileRelation(mgmtCo.ProfileID, propertyID, RelationType.Property_Management_Company, RelationType.Managed_Property, String.Empty, String.Empty, False, False)
            End If

            'Create employee
            Dim indvFirstName As String = dr.Item("First Name").ToString.Trim
            Dim indvLastName As String = dr.Item("Last Name").ToString.Trim

            If Not String.IsNullOrWhiteSpace(indvFirstName) OrElse Not String.IsNullOrWhiteSpace(indvLastName) Then
                Dim indvID As Integer = GetIndividualProfileByName(indvFirstName, indvLastName)

                If indvID = 0 Then
                    'If profile doesn't exist then add the new profile along with the relationship
                    indvID = AddIndvProfile(indvFirstName, indvLastName, dr.Item("INITIAL").ToString.Trim,
                                            (dr.Item("SUFFIX").ToString.Trim & " " & dr.Item("DESIGNATION").ToString.Trim).Trim,
                                            dr.Item("TITLE").ToString.Trim, dr.Item("Addr1").ToString.Trim,
                                            dr.Item("Addr2").ToString.Trim, dr.Item("CITY").ToString.Trim,
                                            dr.Item("STATE").ToString.Trim, dr.Item("ZIP").ToString.Trim,
                                            dr.Item("COUNTRY").ToString.Trim, ConvertCellToString(dr.Item("Phone")),
                                            String.Empty, "Work", ConvertCellToString(dr.Item("E-mail")), False)
                    ' For properties, the property profile itself is the Employer of the contact.
                    AddProfileRelation(propertyID, indvID, RelationType.Employer, RelationType.Employee, String.Empty, String.Empty, True, True)
                Else
                    'If profile does exist then add the relationship anyway
                    AddProfileRelation(propertyID, indvID, RelationType.Employer, RelationType.Employee, String.Empty, String.Empty, True, False)
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Runs once after all sheets; each stored company is written with its VELVETIX_ID and its
    ''' summed units, which are 0 when no property matched it.
    ''' </summary>
    Private Sub AddManagementCompanies()
        For Each mgmtCo As ManagementCompany In lstMgmntCos
            AddManagementCompany(mgmtCo.ProfileID, mgmtCo.VelvetixID, mgmtCo.NumUnits)
        Next
    End Sub

End Class
