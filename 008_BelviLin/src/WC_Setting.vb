Option Strict On
Option Explicit On

''' <summary>
''' Class provides name value pair and identifies if is a user or application setting type
''' </summary>
Public Class WC_Setting

    'Key, represents name of setting
    Private mstr_Name As String = ""
    'Value, can be any object
    Private mobj_Value As Object = Nothing
    'Scope of setting (user or application)
    Private mobj_Scope As WC_SettingScope = WC_SettingScope.Application

    ''' <summary>
    ''' A new setting defaults to Application scope. The numeric values 0 and 1 are shared with
    ''' WC_SettingScopeRetrievalType, so a scope can be converted to its retrieval type by value.
    ''' </summary>
    Public Enum WC_SettingScope
        User = 0
        Application = 1
    End Enum

    ''' <summary>
    ''' Both (2) has no matching WC_SettingScope value, so one setting can never hold it. It only
    ''' serves as a filter that covers both scopes at once.
    ''' </summary>
    Public Enum WC_SettingScopeRetrievalType
        User = 0
        Application = 1
        Both = 2
    End Enum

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

End Class
