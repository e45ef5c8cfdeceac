''' <summary>
''' The HBA summary for the profile screen's hot zone: the profile's HBA record as ucHbaProfile shows it,
''' read only.
''' </summary>
Public Class ucHbaHotZone
    Inherits ucHbaProfile

    Public Sub New(ByVal profileId As Integer)
        MyBase.New(profileId)
        pgProfileType.Enabled = False
        pgProfileType.HelpVisible = False
    End Sub

End Class
