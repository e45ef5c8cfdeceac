''' <summary>
''' Five login restriction levels with fixed integer values from 0 to 4.
''' </summary>
Public Enum WC_PortalLoginRestrictionTypeEnum
    MembersOnly = 0
    MembersAndMainContact = 1
    MembersAndPrimaryRelation = 2
    MembersAndAnyRelation = 3
    AnyActiveProfile = 4
End Enum
