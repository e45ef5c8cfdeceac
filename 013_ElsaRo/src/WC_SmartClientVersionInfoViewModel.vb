' Fills an observable collection of version info records once, in the constructor, and exposes
' that same instance through a read-only property.
Imports BelreNo
Imports WelviNo

Public Class WC_SmartClientVersionInfoViewModel
#Region " Private Variables "
    Private mobj_SmartClientVersionInfo As New WC_ObservableCollection(Of WC_SmartClientVersionInfo)

#End Region

#Region " Public Properties "
    Public ReadOnly Property SmartClientVersionInfo() As WC_ObservableCollection(Of WC_SmartClientVersionInfo)
        Get
            Return mobj_SmartClientVersionInfo
        End Get
    End Property

#End Region

#Region " Constructors "
    Public Sub New()
        ' The manager lives only for this load; nothing here reloads the list afterwards.
        Dim obj_SmartClientVersionInfoManager As New WC_SmartClientVersionInfoManager()
        For Each obj_SmartClientVersionInfo In obj_SmartClientVersionInfoManager.GetWC_SmartClientVersionInfo
            Me.mobj_SmartClientVersionInfo.Add(obj_SmartClientVersionInfo)
        Next
    End Sub

#End Region

End Class
