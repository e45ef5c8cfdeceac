' Loads jobs with each job's user full name into one DataTable on load, binds the control to its
' view, and passes that same table to SaveJobs when Save is clicked.
Imports System.Data
Imports System.Windows
Imports System.Windows.Controls

Public Class Jobs

    ''' <summary>
    ''' Shared by GetData and btnSave_Click, so edits made through the bound view are what gets
    ''' saved.
    ''' </summary>
    Private mobj_Data As New DataTable("Jobs")


    Private Sub UserControl1_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        GetData()

    End Sub


    Private Sub GetData()

        Dim objData As New IG_Data("")
        Dim lstrSQL As String

        ' The left outer join keeps jobs that have no matching user, with a null FullName.
        lstrSQL = "Select Jobs.*, Users.FullName from Jobs Left Outer Join Users On Jobs.UserNum = Users.UserNum"

        objData.GetDataAdapter(lstrSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_Data)

        objData.Dispose()

        Me.DataContext = mobj_Data.DefaultView 'client side object collection view maping to table in database

    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click

        Dim objData As New IG_Jobs

        objData.SaveJobs(mobj_Data)

        ' Shown only once SaveJobs returns without throwing.
        MessageBox.Show("Jobs Saved", "Message", MessageBoxButton.OK, MessageBoxImage.Information)

    End Sub

End Class
