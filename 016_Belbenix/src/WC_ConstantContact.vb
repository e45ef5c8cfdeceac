' Stand-in for the Constant Contact e-mail list service (a server that can't be had here): it keeps,
' for the running program, the contact lists and the contacts (e-mail, first and last name) that the
' communicator uploads to them, so the upload and the list choice work without the service.
Namespace Global.Belbenix_ConstantContact

    ''' <summary>
    ''' The communicator's Constant Contact lists (GetLists) and the upload of profiles to one of them
    ''' (AddOrUpdateProfilesForList: a contact per profile with an e-mail address, matched on the address).
    ''' </summary>
    Public Class WC_ConstantContact

        Private Shared ReadOnly mdct_Lists As New Dictionary(Of String, Dictionary(Of String, WelviNo.WC_Profile))(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly mobj_Lock As New Object

        ''' <summary>The contact lists, by name (Description), numbered in the order they were made.</summary>
        Public Function GetLists() As List(Of WelviNo.WC_PickList)
            Dim lst As New List(Of WelviNo.WC_PickList)
            SyncLock mobj_Lock
                Dim int_ID As Integer = 0
                For Each str_Name As String In mdct_Lists.Keys
                    int_ID += 1
                    lst.Add(New WelviNo.WC_PickList With {.ID = int_ID, .Description = str_Name})
                Next
            End SyncLock
            Return lst
        End Function

        ''' <summary>
        ''' Adds each profile with an e-mail address to the list (made when new), or updates the contact
        ''' of that address. Profiles without an address are skipped.
        ''' </summary>
        Public Sub AddOrUpdateProfilesForList(ByVal ListName As String, ByVal Profiles As List(Of WelviNo.WC_Profile))
            If String.IsNullOrWhiteSpace(ListName) Then Throw New ArgumentException("A Constant Contact list name is required.")
            SyncLock mobj_Lock
                If Not mdct_Lists.ContainsKey(ListName) Then mdct_Lists.Add(ListName, New Dictionary(Of String, WelviNo.WC_Profile)(StringComparer.OrdinalIgnoreCase))
                Dim dct_Contacts As Dictionary(Of String, WelviNo.WC_Profile) = mdct_Lists(ListName)
                For Each objProfile As WelviNo.WC_Profile In Profiles
                    If objProfile Is Nothing OrElse String.IsNullOrWhiteSpace(objProfile.Email) Then Continue For
                    dct_Contacts(objProfile.Email.Trim) = objProfile
                Next
            End SyncLock
        End Sub

    End Class

End Namespace
