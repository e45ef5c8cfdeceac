' Defines two attributes. WC_DataStructure carries one flag saying whether a property belongs in a
' grid view, and WC_APIAccessAttribute tags a member with an access level.
Imports System.ComponentModel

#Region "WC_DataStructure Attribute Class"
Public Class WC_DataStructure
    Inherits Attribute
    Private mbln_UseInGridView As Boolean = False

    <System.ComponentModel.Description("")> _
    Public ReadOnly Property UseInGridView() As Boolean
        Get
            Return mbln_UseInGridView
        End Get
    End Property


    ''' <summary>
    ''' The flag can be set only here and is read-only afterwards. With no AttributeUsage on this
    ''' class, the default allows any target.
    ''' </summary>
    Public Sub New(ByVal blnUseInGridView As Boolean)
        MyBase.New()
        mbln_UseInGridView = blnUseInGridView
    End Sub
End Class

#End Region

<AttributeUsage(AttributeTargets.All)> _
Public Class WC_APIAccessAttribute
    Inherits Attribute

#Region "Members"
    Private mobj_AccessType As AccessTypeEnum = AccessTypeEnum.FullAccess

#End Region

#Region "Properties"
    Public ReadOnly Property AccessType() As AccessTypeEnum
        Get
            Return mobj_AccessType
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The only constructor overwrites the FullAccess field default, so the level always comes from
    ''' the argument.
    ''' </summary>
    Public Sub New(ByVal AccessType As AccessTypeEnum)
        mobj_AccessType = AccessType
    End Sub

    Public Enum AccessTypeEnum
        FullAccess = 0
        InternalAccess = 1
        NoAccess = 2
    End Enum
End Class
