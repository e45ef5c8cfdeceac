' Builds the list of listing-expansion objects for an association vertical and a set of profile
' types. Only the NationalApartmentAssociation vertical yields any expansions; every other
' vertical gets an empty list. Within that vertical, each profile type present maps to one
' expansion, added in a fixed order: individual, management company, owner, property.
Imports WelviNo

Public Class WC_ListingExpantionFactory
    Public Shared Function GetListingExpansions(ByVal AssociationVerticalTypeID As WC_AssociationInfo.VerticalType,
                                                Optional ByVal ProfileTypes As List(Of WC_ProfileType.VerticalProfileType) = Nothing) As List(Of IWC_ListingExpantion)
        Dim ListingExpansions As New List(Of IWC_ListingExpantion)

        ' A Nothing ProfileTypes is treated as an empty list, which then selects the defaults
        ' below.
        If ProfileTypes Is Nothing Then ProfileTypes = New List(Of WC_ProfileType.VerticalProfileType)

        'Vertical Apartment
        If AssociationVerticalTypeID = WC_AssociationInfo.VerticalType.NationalApartmentAssociation Then

            ' Copying into a new list keeps the caller's ProfileTypes unchanged when the defaults
            ' are added.
            Dim ProfileTypeSearchList As New List(Of WC_ProfileType.VerticalProfileType)
            ProfileTypeSearchList.AddRange(ProfileTypes)
            ' With no types requested, the default set is used and yields all four expansions;
            ' repeated entries do not matter because only Contains is checked.
            If ProfileTypeSearchList.Count = 0 Then
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.IndividualRecords)
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.Owners)
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.IndividualRecords)
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.ManagementCompanies)
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.Owners)
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.Properties)
                ProfileTypeSearchList.Add(WC_ProfileType.VerticalProfileType.GeneralOrganization)
            End If

            Dim b1 As Boolean = ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.IndividualRecords)
            Dim b2 As Boolean = ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.Owners)

            ' The order of the output is fixed by the order of these checks, not by the input
            ' order; for example, {Owners, IndividualRecords} gives [Individual, Owner].
            If ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.IndividualRecords) = True Then
                ListingExpansions.Add(New WC_ListingExpantion_VertAptAssoc_Individual())
            End If

            If ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.ManagementCompanies) = True Then
                ListingExpansions.Add(New WC_ListingExpantion_VertAptAssoc_ManagementCompany())
            End If

            If ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.Owners) = True Then
                ListingExpansions.Add(New WC_ListingExpantion_VertAptAssoc_Owner())
            End If

            If ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.Properties) = True Then
                ListingExpansions.Add(New WC_ListingExpantion_VertAptAssoc_Property())
            End If

            If ProfileTypeSearchList.Contains(WC_ProfileType.VerticalProfileType.GeneralOrganization) = True Then
            End If
        End If

        Return ListingExpansions

    End Function

End Class
