''' <summary>
''' A serializable holder pairing a setting name with an untyped Object value and a scope, so
''' callers must cast Value themselves. A new instance has an empty name, a Nothing value and
''' Application scope.
''' </summary>
<Serializable()> _
Public Class WC_Setting

    Public Enum WC_SettingScope
        User
        Application
    End Enum

    ''' <summary>
    ''' Scope on WC_Setting is typed as WC_SettingScope, not as this enum; only this enum has the
    ''' Both member.
    ''' </summary>
    Public Enum WC_SettingScopeRetrievalType
        User
        Application
        Both
    End Enum

#Region " Ctor "

    Public Sub New()

    End Sub

#End Region

#Region " Member Variables "

    Private mstr_Name As String = ""
    ''' <summary>
    ''' Typed as Object so any serializable value can be stored; it is Nothing until assigned.
    ''' </summary>
    Private mobj_Value As Object = Nothing
    ''' <summary>
    ''' A setting counts as application scoped unless Scope is set explicitly.
    ''' </summary>
    Private mobj_Scope As WC_SettingScope = WC_SettingScope.Application

#End Region

#Region " Properties "

    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return mobj_Value
        End Get
        Set(ByVal value As Object)
            mobj_Value = value
        End Set
    End Property

    Public Property Scope() As WC_SettingScope
        Get
            Return mobj_Scope
        End Get
        Set(ByVal value As WC_SettingScope)
            mobj_Scope = value
        End Set
    End Property

#End Region

End Class
