''' <summary>
''' The access a user role has to a screen's security element, as
''' IG_UserSecurity.GetAccessTypeForSecurityElementandUserRoleID returns it (the RoleSecurity.AccessType
''' integers: 0 none, 1 read-only, 2 full; see IG_RoleSecurity.AccessTypeEnum). The profile tabs read
''' it under these names.
''' </summary>
Public Enum SecurityEnum As Integer
    Hidden = IG_RoleSecurity.AccessTypeEnum.NoAccess
    View = IG_RoleSecurity.AccessTypeEnum.ReadOnlyAccess
    Full = IG_RoleSecurity.AccessTypeEnum.FullAccess
End Enum

Public Enum WC_AccessType As Integer
    Hidden = IG_RoleSecurity.AccessTypeEnum.NoAccess
    Read = IG_RoleSecurity.AccessTypeEnum.ReadOnlyAccess
    Write = IG_RoleSecurity.AccessTypeEnum.FullAccess
End Enum

Public Enum enumAccessType As Integer
    None = IG_RoleSecurity.AccessTypeEnum.NoAccess
    ViewOnly = IG_RoleSecurity.AccessTypeEnum.ReadOnlyAccess
    ViewandEdit = IG_RoleSecurity.AccessTypeEnum.FullAccess
End Enum

Public Enum eAccessRights As Integer
    NoAccessAtAll = IG_RoleSecurity.AccessTypeEnum.NoAccess
    [ReadOnly] = IG_RoleSecurity.AccessTypeEnum.ReadOnlyAccess
    ReadAndWrite = IG_RoleSecurity.AccessTypeEnum.FullAccess
End Enum

''' <summary>
''' Profile type IDs (WelviNo.WC_ProfileType.VerticalProfileType) that frmProfilesMain shows a
''' profile-type control for. CustomerVendor and HbaHandler have no such control; their IDs follow
''' the vertical types.
''' </summary>
Public Enum EnumWC_ProfileType As Integer
    Supplier = WelviNo.WC_ProfileType.VerticalProfileType.Suppliers
    Owner = WelviNo.WC_ProfileType.VerticalProfileType.Owners
    ManagementCompany = WelviNo.WC_ProfileType.VerticalProfileType.ManagementCompanies
    Property_ = WelviNo.WC_ProfileType.VerticalProfileType.Properties
    Individual = WelviNo.WC_ProfileType.VerticalProfileType.IndividualRecords
    CustomerVendor = 8
    HbaHandler = 9
End Enum
