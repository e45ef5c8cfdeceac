Imports System.Windows
Imports System.Windows.Controls
Imports BeltaNo
Imports ElsaRo
Imports SyvaLio
Imports TeltaTia


''' <summary>
''' Only wires up the designer controls; it adds no behaviour of its own.
''' </summary>
Public Class ucReportMetaEditor2
    Inherits WC_UserControl

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub


End Class
