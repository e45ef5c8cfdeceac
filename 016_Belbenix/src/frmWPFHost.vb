''' <summary>
''' A window that shows a WPF user control (the job scheduler, the Twitter settings) among the Windows
''' Forms screens: the control set in WPFUserControl fills the form through an ElementHost.
''' </summary>
Public Class frmWPFHost
    Inherits WC_WindowsForm

    Private WithEvents mobj_ElementHost As System.Windows.Forms.Integration.ElementHost

    Public Sub New()
        mobj_ElementHost = New System.Windows.Forms.Integration.ElementHost With {.Dock = DockStyle.Fill, .Name = "ElementHost1"}
        Me.Controls.Add(mobj_ElementHost)
        Me.Name = "frmWPFHost"
        Me.ClientSize = New System.Drawing.Size(800, 600)
    End Sub

    ''' <summary>The WPF control shown.</summary>
    Public Property WPFUserControl As System.Windows.UIElement
        Get
            Return mobj_ElementHost.Child
        End Get
        Set(ByVal value As System.Windows.UIElement)
            mobj_ElementHost.Child = value
        End Set
    End Property

End Class
