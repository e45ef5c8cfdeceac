' Tests WC_DataStructureBase through WC_ProfileAddress: writing a record to an XML file and
' reading it back, and tracking changes. SetCurrentObjectValuesAsObjectOriginalPropertyValues
' takes a snapshot of the property values and marks the record Unchanged. Later checks for changes
' compare each property with that snapshot, or with the property's default when no snapshot has
' been taken.
Imports System.IO
Imports WelviNo
Imports Xunit

Namespace WelviNoTests

    ''' <summary>
    ''' The record base that every WelviNo data class inherits: its XML file round trip and its
    ''' change tracking against the snapshot in ObjectOriginalPropertyValues.
    ''' </summary>
    Public Class WC_DataStructureBaseTests

        ''' <summary>
        ''' Sets values of several types, including a Boolean and a Date, so the round trip covers
        ''' more than strings.
        ''' </summary>
        Private Shared Function NewAddress() As WC_ProfileAddress
            Dim address As New WC_ProfileAddress()
            address.ID = 12
            address.ProfileID = 3401
            address.Address1 = "18 Harbour Row"
            address.City = "Port Ellis"
            address.State = "ME"
            address.Zip = "04101"
            address.ProfileDefault = True
            address.StartDate = New Date(2024, 3, 15)
            Return address
        End Function

        <Fact>
        Public Sub ToXmlFile_then_FromXmlFile_gives_back_the_values()
            Dim address As WC_ProfileAddress = NewAddress()
            ' The snapshot is taken before writing so the test can show that it does not travel
            ' with the file.
            address.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            ' A GUID in the name keeps runs apart, and the Finally block deletes the file even
            ' when an assertion fails.
            Dim filePath As String = Path.Combine(Path.GetTempPath(), "WelviNoTests_" & Guid.NewGuid().ToString("N") & ".xml")
            Try
                WC_DataStructureBase.ToXmlFile(address, GetType(WC_ProfileAddress), filePath)
                Dim copy As WC_ProfileAddress = CType(WC_DataStructureBase.FromXmlFile(filePath, GetType(WC_ProfileAddress)), WC_ProfileAddress)

                Assert.Equal(12, copy.ID)
                Assert.Equal(3401, copy.ProfileID)
                Assert.Equal("18 Harbour Row", copy.Address1)
                Assert.Equal("Port Ellis", copy.City)
                Assert.Equal("04101", copy.Zip)
                Assert.True(copy.ProfileDefault)
                Assert.Equal(New Date(2024, 3, 15), copy.StartDate)
                ' The snapshot is not written, so the copy starts without one.
                Assert.Empty(copy.ObjectOriginalPropertyValues)
                Assert.False(copy.ObjectOriginalPropertyValuesSet)
            Finally
                File.Delete(filePath)
            End Try
        End Sub

        <Fact>
        Public Sub A_change_after_the_snapshot_is_the_only_one_to_persist()
            Dim address As WC_ProfileAddress = NewAddress()
            address.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
            address.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

            ' Taking the snapshot resets the Modified state that was set just before.
            Assert.Equal(WC_DataStructureBase.WC_ObjectCollectionState.Unchanged, address.ObjectCollectionState)
            Assert.Empty(address.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges())

            address.City = "Kingsbridge"

            Assert.True(address.ObjectPropertyHasChanges("City"))
            Assert.False(address.ObjectPropertyHasChanges("Address1"))
            ' The lookup name is lower-case here, so this lookup matches property names whatever
            ' their case.
            Assert.Equal("Port Ellis", address.GetObjectPropertyOriginalValue("city"))
            Dim changed As List(Of WC_DataStructureProperty) = address.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges()
            Assert.Equal({"City"}, changed.Select(Function(p) p.PropertyName).ToArray())
            ' Each changed property reports its declared type along with its name.
            Assert.Equal(GetType(String), changed(0).PropertyType)
        End Sub

        <Fact>
        Public Sub Without_a_snapshot_every_value_off_its_default_counts_as_changed()
            Dim address As New WC_ProfileAddress()
            address.ProfileID = 3401

            ' With no snapshot, ProfileID counts as changed because it is off its default, while
            ' City, which was never set, does not.
            Assert.True(address.ObjectPropertyHasChanges("ProfileID"))
            Assert.False(address.ObjectPropertyHasChanges("City"))
        End Sub

    End Class

End Namespace
