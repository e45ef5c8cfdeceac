' Menu controls that, once initialized, show, hide or enable themselves from the current user's
' role and from product licences. OnInitialized calls SetSecurity, which first asks
' WC_WPFApplicationHelper.SecurityManager for the access level of SecurityElement under the role
' in ApplicationInstance.WC_UserRoleID. For WC_MenuItem and WC_MenuItem_Separator, it then runs
' two licence checks against WC_WPFApplicationHelper.ProductLicenseManager. Properties set in
' markup are applied before Initialized fires, so they are in place for that first run; values
' changed later in code take effect only when SetSecurity is called again. WC_MenuItemTopLevel
' performs the role check alone.
Imports BelreNo
Imports WelviNo
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Adds no members; it behaves exactly like the base Menu.
''' </summary>
Public Class WC_Menu : Inherits Controls.Menu

End Class

Public Class WC_MenuItem : Inherits Controls.MenuItem
    ''' <summary>
    ''' None, the default, skips the role check entirely and leaves IsEnabled and Visibility
    ''' untouched.
    ''' </summary>
    Private mobj_SecurityElement As WC_SecurityElement.WC_SecurityElementName = WC_SecurityElement.WC_SecurityElementName.None
    ''' <summary>
    ''' None, the default, skips the product licence check.
    ''' </summary>
    Private mobj_ProductName As WC_ProductLicense.WC_ProductName = WC_ProductLicense.WC_ProductName.None
    ''' <summary>
    ''' Empty by default, which skips the reflection-based licence check.
    ''' </summary>
    Private mstr_LicensePermissionMethod As String = ""

    Public Property SecurityElement As WC_SecurityElement.WC_SecurityElementName
        Get
            Return mobj_SecurityElement
        End Get
        Set(value As WC_SecurityElement.WC_SecurityElementName)
            mobj_SecurityElement = value
        End Set
    End Property

    Public Property ProductName As WC_ProductLicense.WC_ProductName
        Get
            Return mobj_ProductName
        End Get
        Set(value As WC_ProductLicense.WC_ProductName)
            mobj_ProductName = value
        End Set
    End Property

    ''' <summary>
    ''' Name of a public, parameterless, Boolean-returning method on the runtime type of
    ''' ProductLicenseManager; GetMethod matches it case-sensitively, and an overloaded name makes
    ''' GetMethod throw AmbiguousMatchException.
    ''' </summary>
    Public Property LicensePermissionMethod As String
        Get
            Return mstr_LicensePermissionMethod
        End Get
        Set
            mstr_LicensePermissionMethod = Value
        End Set
    End Property


    ''' <summary>
    ''' The base call raises Initialized first, so handlers of that event see the item before
    ''' security is applied.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        SetSecurity()
    End Sub

    ''' <summary>
    ''' Only ever sets IsEnabled to True and Visibility to Visible or Collapsed. A repeated call
    ''' therefore reveals an item that an earlier run collapsed only when the role grants full
    ''' access and both licence checks pass.
    ''' </summary>
    Public Sub SetSecurity()
        If (DesignerProperties.GetIsInDesignMode(Me) = False) Then ' needs to be checked so tht it dosent cause the designer not to show the control on the UI.
            If (SecurityElement <> WC_SecurityElement.WC_SecurityElementName.None) Then
                Dim lint_AccessLevel As WC_UserSecurityElement.WC_SecurityElementAccessLevel = 0

                lint_AccessLevel = WC_WPFApplicationHelper.SecurityManager.GetUserAccessType(SecurityElement, ApplicationInstance.WC_UserRoleID)
                ' Access levels other than these three fall through with no change. For example,
                ' ReadOnlyAccess enables the item but leaves Visibility as it was, which is
                ' Visible on a fresh item.
                Select Case lint_AccessLevel
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
                        Me.IsEnabled = True
                        Me.Visibility = Windows.Visibility.Visible
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess
                        Me.IsEnabled = True
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
                        Me.Visibility = Windows.Visibility.Collapsed
                End Select
            End If

            ' The licence checks run after the role check and can only collapse the item, so they
            ' override the Visible set for ReadWrite. EvratorAdmin users skip both licence checks.
            If ProductName <> WC_ProductLicense.WC_ProductName.None AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin AndAlso
                      Not (WC_WPFApplicationHelper.ProductLicenseManager.HasProductLicense(ProductName)) Then
                Me.Visibility = Windows.Visibility.Collapsed
            End If

            ' The named method is looked up by reflection again on every call of SetSecurity.
            If Not String.IsNullOrEmpty(LicensePermissionMethod) AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
                Dim lobj_MethodInfo As Reflection.MethodInfo = WC_WPFApplicationHelper.ProductLicenseManager.GetType().GetMethod(mstr_LicensePermissionMethod)

                ' AndAlso short-circuits, so Invoke runs only when the method exists, returns
                ' Boolean and takes no parameters; if any of these fails, the item is left as it
                ' is. A result of False collapses the item, and True leaves it unchanged.
                If lobj_MethodInfo IsNot Nothing AndAlso
                    lobj_MethodInfo.ReturnType.Equals(Type.GetType("System.Boolean")) AndAlso
                    lobj_MethodInfo.GetParameters().Count = 0 AndAlso
                    Not CBool(lobj_MethodInfo.Invoke(WC_WPFApplicationHelper.ProductLicenseManager, Nothing)) Then
                    Me.Visibility = Windows.Visibility.Collapsed
                End If
            End If

        End If

    End Sub
End Class

''' <summary>
''' Top-level menu item with only the role check; it has no licence properties, so licences never
''' affect it.
''' </summary>
Public Class WC_MenuItemTopLevel : Inherits Controls.MenuItem
    Private mobj_SecurityElement As WC_SecurityElement.WC_SecurityElementName = WC_SecurityElement.WC_SecurityElementName.None

    Public Property SecurityElement As WC_SecurityElement.WC_SecurityElementName
        Get
            Return mobj_SecurityElement
        End Get
        Set(value As WC_SecurityElement.WC_SecurityElementName)
            mobj_SecurityElement = value
        End Set
    End Property

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        SetSecurity()
    End Sub

    ''' <summary>
    ''' Same role mapping as WC_MenuItem.SetSecurity; with SecurityElement at None it changes
    ''' nothing.
    ''' </summary>
    Public Sub SetSecurity()
        If (DesignerProperties.GetIsInDesignMode(Me) = False) Then ' needs to be checked so tht it dosent cause the designer not to show the control on the UI.
            If (SecurityElement <> WC_SecurityElement.WC_SecurityElementName.None) Then
                Dim lint_AccessLevel As WC_UserSecurityElement.WC_SecurityElementAccessLevel = 0

                lint_AccessLevel = WC_WPFApplicationHelper.SecurityManager.GetUserAccessType(SecurityElement, ApplicationInstance.WC_UserRoleID)
                Select Case lint_AccessLevel
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
                        Me.IsEnabled = True
                        Me.Visibility = Windows.Visibility.Visible
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess
                        Me.IsEnabled = True
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
                        Me.Visibility = Windows.Visibility.Collapsed
                End Select
            End If
        End If
    End Sub
End Class


''' <summary>
''' Separator that applies the same role and licence checks as WC_MenuItem and differs only in how
''' an unusable LicensePermissionMethod is handled.
''' </summary>
Public Class WC_MenuItem_Separator : Inherits Separator

    Private mobj_SecurityElement As WC_SecurityElement.WC_SecurityElementName = WC_SecurityElement.WC_SecurityElementName.None
    Private mobj_ProductName As WC_ProductLicense.WC_ProductName = WC_ProductLicense.WC_ProductName.None
    Private mstr_LicensePermissionMethod As String = ""

    Public Property SecurityElement As WC_SecurityElement.WC_SecurityElementName
        Get
            Return mobj_SecurityElement
        End Get
        Set(value As WC_SecurityElement.WC_SecurityElementName)
            mobj_SecurityElement = value
        End Set
    End Property

    Public Property ProductName As WC_ProductLicense.WC_ProductName
        Get
            Return mobj_ProductName
        End Get
        Set(value As WC_ProductLicense.WC_ProductName)
            mobj_ProductName = value
        End Set
    End Property

    Public Property LicensePermissionMethod As String
        Get
            Return mstr_LicensePermissionMethod
        End Get
        Set
            mstr_LicensePermissionMethod = Value
        End Set
    End Property

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        SetSecurity()
    End Sub


    ''' <summary>
    ''' Mirrors WC_MenuItem.SetSecurity step for step up to the reflection check.
    ''' </summary>
    Public Sub SetSecurity()
        If (DesignerProperties.GetIsInDesignMode(Me) = False) Then ' needs to be checked so tht it dosent cause the designer not to show the control on the UI
            If (SecurityElement <> WC_SecurityElement.WC_SecurityElementName.None) Then
                Dim lint_AccessLevel As WC_UserSecurityElement.WC_SecurityElementAccessLevel

                lint_AccessLevel = WC_WPFApplicationHelper.SecurityManager.GetUserAccessType(SecurityElement, ApplicationInstance.WC_UserRoleID)
                Select Case lint_AccessLevel
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
                        Me.IsEnabled = True
                        Me.Visibility = Windows.Visibility.Visible
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess
                        Me.IsEnabled = True
                    Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
                        Me.Visibility = Windows.Visibility.Collapsed
                End Select
            End If
            
            If ProductName <> WC_ProductLicense.WC_ProductName.None AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin AndAlso
               Not (WC_WPFApplicationHelper.ProductLicenseManager.HasProductLicense(ProductName)) Then
                Me.Visibility = Windows.Visibility.Collapsed
            End If

            If Not String.IsNullOrEmpty(LicensePermissionMethod) AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
                Dim lobj_MethodInfo As Reflection.MethodInfo = WC_WPFApplicationHelper.ProductLicenseManager.GetType().GetMethod(mstr_LicensePermissionMethod)

                ' When the method is missing, does not return Boolean or takes parameters, this
                ' class throws instead of ignoring the name.
                If lobj_MethodInfo IsNot Nothing AndAlso
                    lobj_MethodInfo.ReturnType.Equals(Type.GetType("System.Boolean")) AndAlso
                    lobj_MethodInfo.GetParameters().Count = 0 Then
                    If Not CBool(lobj_MethodInfo.Invoke(WC_WPFApplicationHelper.ProductLicenseManager, Nothing)) Then
                        Me.Visibility = Windows.Visibility.Collapsed
                    End If
                Else
                    ' Reached only for users who are not IsEvratorAdmin, since that test comes
                    ' first. Thrown from OnInitialized, it propagates to whatever is creating the
                    ' separator. Me.Name is empty when no name was set.
                    Throw New InvalidOperationException($"Could not show menu item {Me.Name}. No method WC_ProductLicenseManager.{LicensePermissionMethod}")
                End If
            End If


        End If

    End Sub

End Class
