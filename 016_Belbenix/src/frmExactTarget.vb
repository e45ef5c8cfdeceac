' Windows form that fetches lists through IG_ExactTarget into grid dg1 and, on a second button,
' fetches the subscribers of the list selected there into grid dg2. The Load handler applies
' shared form defaults through FormSetUp. Each handler catches its own exceptions, records them
' through IG_Error with the user, database and form name, and then shows a message box.
' Subscribers can only be fetched for a real list once dg1 has been filled by the list button.
Imports BelreNo

Public Class frmExactTarget

    Private Sub frmExactTarget_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetSetUp()
        Catch ex As Exception
            ' The form still opens after a setup failure; the error is only recorded and shown.
            Dim anError = New IG_Error
            'Fill the values of the properties.
            '======================================================================
            anError.ErrorDate = Date.Now.ToString
            anError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            anError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            anError.StackTrace = ex.StackTrace
            anError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                anError.InnerException = ex.InnerException.ToString
            End If
            anError.FormName = Me.Name
            '======================================================================
            'Save the exception to the database.
            anError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GetSetUp()
        Dim setup As FormSetUp
        Try
            setup = New FormSetUp()
            setup.ApplyDefaults(Me)
        Catch ex As Exception
            ' Rethrows with the original stack trace, so the Load handler records where setup
            ' actually failed.
            Throw
        End Try
    End Sub


    Private Sub cmdGetlist_Click(sender As Object, e As EventArgs) Handles cmdGetlist.Click
        ' Cursor is reset after the Try block, so it returns to default whether the fetch
        ' succeeded or the error was handled.
        Cursor = Cursors.WaitCursor
        Dim et As IG_ExactTarget
        Try
            et = New IG_ExactTarget
            dg1.DataSource = et.GetAllLists
            Dim datagrid As IG_DataGridUtilities = New IG_DataGridUtilities
            datagrid.AddEmailAndURLHyperlinks(dg1, Me)
        Catch ex As Exception
            Dim anError As New IG_Error

            'Fill the values of the properties.
            '======================================================================
            anError.ErrorDate = Date.Now.ToString
            anError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            anError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            anError.StackTrace = ex.StackTrace
            anError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                anError.InnerException = ex.InnerException.ToString
            End If
            anError.FormName = Me.Name
            '======================================================================
            'Save the exception to the database.
            anError.RecordError()
            ' Shows the innermost exception with its stack trace, which is more detail than the
            ' other handlers show with ex.Message.
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdGetSubscribers_Click(sender As Object, e As EventArgs) Handles cmdGetSubscribers.Click
        Cursor = Cursors.WaitCursor
        Dim et As IG_ExactTarget
        Try
            et = New IG_ExactTarget
            ' Stays 0 if no row in dg1 is selected, for example before any list was loaded, so
            ' GetSubscribers(0) is then called.
            Dim listID As Integer = 0
            ' Every row is scanned, so when several rows are selected the last selected one wins;
            ' with rows 2 and 5 selected, row 5's ListID is used.
            For Each dataRow As Xceed.Grid.DataRow In dg1.DataRows
                If dataRow.IsSelected Then
                    ' A null or non-numeric ListID cell makes the conversion throw, and that
                    ' exception is handled by the Catch below.
                    listID = CType(dataRow.Cells("ListID").Value, Integer)
                End If
            Next
            dg2.DataSource = et.GetSubscribers(listID)
            Dim datagrid As IG_DataGridUtilities = New IG_DataGridUtilities
            datagrid.AddEmailAndURLHyperlinks(dg2, Me)
        Catch ex As Exception
            Dim anError As New IG_Error

            'Fill the values of the properties.
            '======================================================================
            anError.ErrorDate = Date.Now.ToString
            anError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            anError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            anError.StackTrace = ex.StackTrace
            anError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                anError.InnerException = ex.InnerException.ToString
            End If
            anError.FormName = Me.Name
            '======================================================================
            'Save the exception to the database.
            anError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
End Class
