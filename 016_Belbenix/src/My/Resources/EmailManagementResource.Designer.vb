Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The strings ucEmailManagement shows (EmailManagementResource.resx).
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module EmailManagementResource

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Belbenix.EmailManagementResource", GetType(EmailManagementResource).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Message() As String
            Get
                Return ResourceManager.GetString("Message")
            End Get
        End Property

        Friend ReadOnly Property Warning() As String
            Get
                Return ResourceManager.GetString("Warning")
            End Get
        End Property

        Friend ReadOnly Property SaveSuccess() As String
            Get
                Return ResourceManager.GetString("SaveSuccess")
            End Get
        End Property

        Friend ReadOnly Property DeleteCheck() As String
            Get
                Return ResourceManager.GetString("DeleteCheck")
            End Get
        End Property

        Friend ReadOnly Property DeleteSuccess() As String
            Get
                Return ResourceManager.GetString("DeleteSuccess")
            End Get
        End Property
    End Module
End Namespace
