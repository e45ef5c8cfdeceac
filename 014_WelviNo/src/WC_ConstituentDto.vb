''' <summary>
''' Plain data holder with auto-properties. Unlike WC_Coupon, it raises no change notices.
''' Reference-type and nullable members are Nothing until assigned.
''' </summary>
Public Class WC_AdvocateDto

    Public Sub New()
        
    End Sub

    Public Property id As String

    ''' <summary>
    ''' Date the person was created.
    ''' </summary>
    Public Property dateCreated As DateTime?

    ''' <summary>
    ''' The user id of the user who created the person.
    ''' </summary>
    Public Property userCreated As String

    ''' <summary>
    ''' The date the person was last updated.
    ''' </summary>
    Public Property dateUpdated As DateTime?

    ''' <summary>
    ''' The date of the last action taken on the advocate
    ''' </summary>
    Public Property dateLastAction As DateTime?

    ''' <summary>
    ''' The user id of the user who last updated the person.
    ''' </summary>
    Public Property userUpdated As String

    ''' <summary>
    ''' Advocate is active. Inactive advocates are those that are no longer associated with the individual or organization.
    ''' </summary>
    Public Property active As Boolean

    ''' <summary>
    ''' Set when active is false and represents the date the advocate became inactive.
    ''' </summary>
    Public Property dateInactive As DateTime?

    ''' <summary>
    ''' The originating source of this advocate.
    ''' </summary>
    Public Property advocateSourceTypeId As String

    Public Property namePrefix As String
    Public Property firstName As String
    Public Property middleName As String
    Public Property lastName As String
    Public Property nameSuffix As String

    ''' <summary>
    ''' Email opt out flag defines whether the person can receive any emails. This pertains to advocacy content only, not profile-related or other system emails.
    ''' </summary>
    Public Property globalEmailOptOut As Boolean

    Public Property externalId As String

    ''' <summary>
    ''' May be Nothing. Callers reading address or status must check it first.
    ''' </summary>
    Public Property emailAddress As WC_EmailAddressDto

    Public Property homePhoneNumber As String
    Public Property mobilePhoneNumber As String
    Public Property workPhoneNumber As String
    Public Property otherPhoneNumber As String
    Public Property companyName As String
    Public Property jobTitle As String
    ''' <summary>
    ''' Declared as an untyped Array, so elements come back as Object and need casting.
    ''' </summary>
    Public Property tags As Array
    ''' <summary>
    ''' The constructor creates no dictionary, so answers is Nothing unless assigned.
    ''' </summary>
    Public Property answers As IDictionary(Of String, String)

    Public Property facebookAccountId As String
    Public Property twitterAccountId As String
    Public Property linkedInAccountId As String
    Public Property googlePlusAccountId As String

    ''' <summary>
    ''' Each of the three postal addresses is independent and may be Nothing.
    ''' </summary>
    Public Property homePostalAddress As WC_PostalAddressDto
    Public Property workPostalAddress As WC_PostalAddressDto
    Public Property otherPostalAddress As WC_PostalAddressDto

    ''' <summary>
    ''' May be Nothing. Enumerating it without a check throws NullReferenceException.
    ''' </summary>
    Public Property districts As IEnumerable(Of WC_DistrictDto)

    Public Property neverSubscribed As Boolean
End Class


Public Class WC_ChamberDto
    Public Sub New()
        
    End Sub
    Public Property id As String
    Public Property label As String
End Class

Public Class WC_DistrictDto
    Public Sub New()
        
    End Sub
    Public Property countryCode As String
    Public Property governmentLevel As WC_GovernmentLevelDto
    Public Property chamber As WC_ChamberDto
    Public Property code As String
End Class

Public Class WC_EmailAddressDto
    Public Sub New()
        
    End Sub
    Public Property address As String
    Public Property emailAddressStatusId As String
    Public Property dateStatusChanged As DateTime?
End Class

Public Class WC_GovernmentLevelDto
    Public Sub New()
        
    End Sub
    Public Property id As String
    Public Property label As String
End Class

''' <summary>
''' Every criterion is optional. Strings default to Nothing and the date bounds to no value.
''' </summary>
Public Class WC_PersonSearchCriteriaDto
    Public Sub New()
        
    End Sub
    Public Property query As String
    Public Property governmentLevels As String
    Public Property states As String
    Public Property personIds As String
    Public Property districtCodes As String
    ''' <summary>
    ''' No check ensures that dateUpdatedMin is on or before dateUpdatedMax.
    ''' </summary>
    Public Property dateUpdatedMin As DateTime?
    Public Property dateUpdatedMax As DateTime?
End Class

''' <summary>
''' Both state and province are present. Nothing here requires either one or ties them to
''' countryCode.
''' </summary>
Public Class WC_PostalAddressDto
    Public Sub New()
        
    End Sub
    Public Property street1 As String
    Public Property street2 As String
    Public Property city As String
    Public Property state As String
    Public Property postalCode As String
    Public Property province As String
    Public Property countryCode As String
End Class
