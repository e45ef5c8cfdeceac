''' <summary>
''' Pairs one security element with a role's access level. The base constructor derives name, type
''' and parent from the enum member, then the level is stored; levels 2, 1 and 0 match stored
''' AccessType integers.
''' </summary>
Public Class WC_UserSecurityElement
    Inherits WC_SecurityElement

    Private mobj_AccessType As WC_SecurityElementAccessLevel ' AcccessType property


    Public Enum WC_SecurityElementAccessLevel
        FullAccess = 2
        ReadOnlyAccess = 1
        NoAccess = 0
    End Enum

    Public Property AccessType() As WC_SecurityElementAccessLevel
        Get
            Return mobj_AccessType
        End Get
        Set(value As WC_SecurityElementAccessLevel)
            mobj_AccessType = value
        End Set
    End Property

    Public Sub New(Element As WC_SecurityElementName, AccesssType As WC_UserSecurityElement.WC_SecurityElementAccessLevel)
        MyBase.New(Element)
        Me.AccessType = AccesssType

    End Sub
End Class
