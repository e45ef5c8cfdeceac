' User control that calls its private GetData routine whenever the inherited LoadedInitally event
' is raised.
Option Explicit On
Option Infer Off
Option Strict On


Imports BeltaNo
Imports Telerik.Windows.Controls

Public Class ucBelbenixMessages
    Inherits WC_UserControl

#Region "Base Class Override Methods"


    Public Sub Me_Loaded(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.LoadedInitally
        GetData()
    End Sub


#End Region

#Region "Private Methods"


    Private Sub GetData()

    End Sub
#End Region


End Class
