' Shows or hides the profile-type label and drop-down as a pair. It does this by checking whether
' the current association's vertical type id is in a fixed list.
Imports BelreNo


Public NotInheritable Class ProfileTypeHelper

    Private Shared associationsWithProfileTypes As New List(Of Integer)({3})
    ''' <summary>
    ''' This is fetched once, when the class is first used, so a later change to the association
    ''' info is not seen.
    ''' </summary>
    Private Shared ReadOnly associationInfo As WelviNo.WC_AssociationInfo = (New WC_AssociationInfoManager).GetAssociationInfo()

    Public Shared Function ShowProfileType(ByRef label As Label, ByRef dropDown As ComboBox) As Boolean
        If IsProfileTypesEnabled() Then
            label.Visible = True
            dropDown.Visible = True

            Return True
        Else
            label.Visible = False
            dropDown.Visible = False

            Return False
        End If
    End Function

    Public Shared ReadOnly Property IsProfileTypesEnabled As Boolean
        Get
            Return (associationsWithProfileTypes.Contains(associationInfo.AssociationVerticalTypeId))
        End Get
    End Property
End Class
