' Checks WC_DataQueryViewModel's rules for fields, filters and results using hand-built fields and
' view-name rows. NewViewModel gives each test a view model over vwProfiles whose ViewNames rename
' the table to Profiles, show Email as E-mail and hide Secret. GetOfferedFields reads those rows.
' The add and remove commands move fields between AvailableFieldCollection and the query's select,
' filter and sort lists.
Imports ElsaRo
Imports Xunit

' The data export tool's view-model rules that need neither the database nor WPF: which fields a
' data group offers, moving fields in and out of the query, filter groups, and the profile IDs of
' a result.
Public Class DataQueryViewModelTests

    ''' <summary>
    ''' Every field is on vwProfiles and is a String unless a type is given.
    ''' </summary>
    Private Shared Function Field(name As String, Optional type As Type = Nothing) As TeltaTia.WC_DataQueryField
        Dim f As New TeltaTia.WC_DataQueryField
        f.TableName = "vwProfiles"
        f.FieldName = name
        f.DataType = If(type, GetType(String))
        Return f
    End Function

    ''' <summary>
    ''' A parent ID of 0 makes the table row, named through TableName and OriginalName; child rows
    ''' name a column and leave TableName blank.
    ''' </summary>
    Private Shared Function ViewName(id As Integer, parentID As Integer, column As String, replacement As String, Optional hide As Boolean = False) As TeltaTia.WC_DatabaseViewNames
        Dim n As New TeltaTia.WC_DatabaseViewNames
        n.ViewNameID = id
        n.ParentViewNameID = parentID
        n.TableName = If(parentID = 0, "vwProfiles", "")
        n.OriginalName = If(parentID = 0, "vwProfiles", column)
        n.ColumnName = column
        n.ReplacementName = replacement
        n.Hide = hide
        Return n
    End Function

    Private Shared Function NewViewModel() As WC_DataQueryViewModel
        Dim vm As New WC_DataQueryViewModel(-1, False)
        vm.ViewNames = New List(Of TeltaTia.WC_DatabaseViewNames) From {
            ViewName(1, 0, "", "Profiles"),
            ViewName(2, 1, "Email", "E-mail"),
            ViewName(3, 1, "Secret", "", hide:=True)}
        vm.DataQuery.FromTableView = "vwProfiles"
        Return vm
    End Function

    <Fact>
    Public Sub OfferedFieldsLeaveOutHiddenAndSelectedFieldsAndUseReplacementNames()
        Dim vm = NewViewModel()
        vm.DataQuery.SelectFields.Add(Field("ProfileID"))
        Dim tableFields = {Field("profileid"), Field("Email"), Field("Secret"), Field("Phone")}

        ' ProfileID is already selected and matches "profileid" whatever its case, and Secret is
        ' hidden. Email takes its replacement name, while Phone, which no row names, keeps its own
        ' name.
        Dim offered = vm.GetOfferedFields(tableFields, False)
        Assert.Equal({"Email", "Phone"}, offered.Select(Function(f) f.FieldName).ToArray())
        Assert.Equal({"E-mail", "Phone"}, offered.Select(Function(f) f.DisplayName).ToArray())

        ' The field list box: only the fields the ViewNames rows name.
        Dim listed = vm.GetOfferedFields({Field("Email"), Field("Phone")}, True)
        ' Phone has no ViewNames row, so only Email is listed.
        Assert.Equal({"Email"}, listed.Select(Function(f) f.FieldName).ToArray())
    End Sub

    <Fact>
    Public Sub AddingCheckedFieldsMovesThemIntoTheQueryAndOffersThemForSorting()
        Dim vm = NewViewModel()
        Dim email = Field("Email"), phone = Field("Phone")
        vm.AvailableFieldCollection.Add(email)
        vm.AvailableFieldCollection.Add(phone)
        phone.ObjectIsSelected = True

        ' Only the checked Phone moves; its check is cleared and it is offered for sorting.
        vm.AddSelectedFieldsCommandMethod(False)

        Assert.Equal({"Phone"}, vm.DataQuery.SelectFields.Select(Function(f) f.FieldName).ToArray())
        Assert.Equal({"Email"}, vm.AvailableFieldCollection.Select(Function(f) f.FieldName).ToArray())
        Assert.Equal({"Phone"}, vm.AvailableFieldSortCollection.Select(Function(f) f.FieldName).ToArray())
        Assert.False(phone.ObjectIsSelected)
    End Sub

    <Fact>
    Public Sub RemovingASelectedFieldDropsItsFiltersAndSortsAndOffersItAgain()
        Dim vm = NewViewModel()
        Dim email = Field("Email"), phone = Field("Phone")
        vm.DataQuery.SelectFields.Add(email)
        vm.DataQuery.SelectFields.Add(phone)
        vm.DataQuery.FilterFields.Add(Field("Phone"))
        vm.DataQuery.FilterFields.Add(Field("Email"))
        vm.DataQuery.SortFields.Add(Field("Phone"))
        phone.ObjectIsSelected = True

        ' Removing Phone also takes out its filter and its sort; Email's filter stays.
        vm.RemoveSelectedFieldsCommandMethod(False)

        Assert.Equal({"Email"}, vm.DataQuery.SelectFields.Select(Function(f) f.FieldName).ToArray())
        Assert.Equal({"Email"}, vm.DataQuery.FilterFields.Select(Function(f) f.FieldName).ToArray())
        Assert.Empty(vm.DataQuery.SortFields)
        Assert.Contains(phone, vm.AvailableFieldCollection)

        ' With the field list box checked, a field the list does not name is not offered again.
        email.ObjectIsSelected = False
        Dim other = Field("Phone")
        vm.DataQuery.SelectFields.Add(other)
        other.ObjectIsSelected = True
        ' True limits the offered fields to those that ViewNames names, and Phone is not one of
        ' them.
        vm.RemoveSelectedFieldsCommandMethod(True)
        Assert.DoesNotContain(other, vm.AvailableFieldCollection)
    End Sub

    <Fact>
    Public Sub EachNewFilterStartsItsOwnGroupOnTheFirstSelectedField()
        Dim vm = NewViewModel()
        vm.DataQuery.SelectFields.Add(Field("Amount", GetType(Double)))

        vm.AddFilterCommandMethod()
        ' Two calls give two filters, each in its own new group.
        vm.AddFilterCommandMethod()

        Assert.Equal({1, 2}, vm.DataQuery.FilterFields.Select(Function(f) f.FilterGroupID).ToArray())
        Assert.All(vm.DataQuery.FilterFields, Sub(f) Assert.Equal(GetType(Double), f.DataType))
        ' The filter takes the first selected field's type but is a separate object from that
        ' field.
        Assert.NotSame(vm.DataQuery.SelectFields(0), vm.DataQuery.FilterFields(0))
    End Sub

    <Fact>
    Public Sub ProfileIdsComeFromTheProfileIdColumnWhateverItsCaption()
        Dim vm As New WC_DataQueryViewModel(-1, False)
        Dim dt As New DataTable
        dt.Columns.Add("Name")
        ' The column is found by the name "Profile ID", space included, and is typed Object so
        ' that mixed values can go in.
        dt.Columns.Add("Profile ID", GetType(Object))
        For Each v In New Object() {5, DBNull.Value, 7, 5, "x", " 9 "}
            dt.Rows.Add("n", v)
        Next

        ' Null and non-numeric values are skipped, the repeated 5 appears once and " 9 " is read
        ' as 9, all in first-seen order.
        Assert.Equal(New List(Of Integer) From {5, 7, 9}, vm.GetProfileIdsFromResults(dt))
    End Sub

    <Fact>
    Public Sub ResultsWithoutAProfileIdColumnAreRefused()
        Dim vm As New WC_DataQueryViewModel(-1, False)
        Dim dt As New DataTable
        dt.Columns.Add("Name")
        dt.Rows.Add("n")

        ' Both a table without the column and no table at all throw.
        Assert.Throws(Of Exception)(Function() vm.GetProfileIdsFromResults(dt))
        Assert.Throws(Of Exception)(Function() vm.GetProfileIdsFromResults(Nothing))
    End Sub

End Class
