' Checks the state each record reports while a WC_ObservableCollection of addresses is loaded and
' then changed. Three records are added and each given a baseline; then one is edited, one is
' removed and a new one is added. Each record's ObjectCollectionState is then compared with the
' save it calls for.
Imports WelviNo
Imports Xunit

Namespace WelviNoTests

    ''' <summary>
    ''' The state marking the managers' Save methods switch on (Added: insert, Modified: update,
    ''' Removed: delete, Unchanged: nothing) as WC_ObservableCollection sets it.
    ''' </summary>
    Public Class WC_ObservableCollectionTests

        Private Shared Function NewAddress(id As Integer) As WC_ProfileAddress
            Dim address As New WC_ProfileAddress()
            address.ID = id
            address.ProfileID = 3401
            address.City = "Port Ellis"
            Return address
        End Function

        <Fact>
        Public Sub Adding_editing_and_removing_mark_each_record_for_its_save()
            Dim addresses As New WC_ObservableCollection(Of WC_ProfileAddress)
            Dim edited As WC_ProfileAddress = NewAddress(1)
            Dim untouched As WC_ProfileAddress = NewAddress(2)
            Dim removed As WC_ProfileAddress = NewAddress(3)
            For Each loaded In {edited, untouched, removed}
                addresses.Add(loaded)
                ' Taking the baseline right after Add is what lets a loaded record read as
                ' Unchanged. The record added later without this call reads as Added.
                loaded.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Next

            ' Only City changes, so Modified comes from a single property differing from the
            ' baseline.
            edited.City = "Bayview"
            addresses.Remove(removed)
            Dim added As WC_ProfileAddress = NewAddress(0)
            addresses.Add(added)

            Assert.Equal(WC_DataStructureBase.WC_ObjectCollectionState.Modified, edited.ObjectCollectionState)
            Assert.Equal(WC_DataStructureBase.WC_ObjectCollectionState.Unchanged, untouched.ObjectCollectionState)
            Assert.Equal(WC_DataStructureBase.WC_ObjectCollectionState.Removed, removed.ObjectCollectionState)
            Assert.Equal(WC_DataStructureBase.WC_ObjectCollectionState.Added, added.ObjectCollectionState)

            ' A record out of the list no longer reports its edits.
            removed.City = "Bayview"
            Assert.Equal(WC_DataStructureBase.WC_ObjectCollectionState.Removed, removed.ObjectCollectionState)
        End Sub

    End Class

End Namespace
