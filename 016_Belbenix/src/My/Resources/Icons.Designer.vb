Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The icons resource set (Icons.resx): privolor, the icon FormSetup gives every form.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Icons

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Belbenix.Icons", GetType(Icons).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property privolor() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("privolor"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
