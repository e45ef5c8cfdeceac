''' <summary>
''' Turns email and web-address cells of a grid into clickable links. Each visible column whose
''' field name contains "email", or "web" or "url", triggers a pass over every data row. That pass
''' colours matching cells blue, underlines them and wires mouse handlers to them. A left click
''' validates the cell text with IG_Email or IG_WebUtilities and hands it to the shell, with a
''' mailto: prefix for email. The form passed to AddEmailAndURLHyperlinks is kept in a field that
''' every hooked cell's enter and leave handlers use to switch the cursor. Constructing the class
''' switches the calling thread's culture to en-US.
''' </summary>
Public Class IG_DataGridUtilities

    Private mobj_Form As Form

    ''' <summary>
    ''' Setting CurrentCulture changes the whole current thread, not just this instance, and the
    ''' change stays after the object is gone.
    ''' </summary>
    Public Sub New()
        ' Dim to force money style to be in english
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub AddEmailAndURLHyperlinks(Grid As Xceed.Grid.GridControl, frm As Form)
        Try
            ' Stored before any handler is attached, and shared by all hooked cells. A later call
            ' with a different form also moves the cursor changes of cells hooked earlier onto
            ' that new form.
            mobj_Form = frm
            AddEmailHyperlink(Grid)
            MakeGridURLHyperlink(Grid)
        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub

    Private Sub AddEmailHyperlink(Grid As Xceed.Grid.GridControl)

        Dim MyColumn As Xceed.Grid.Column

        Try
            For Each MyColumn In Grid.Columns
                ' The column test only decides whether a full scan runs; the scan checks each
                ' cell's own field name. So one visible email column also formats cells of hidden
                ' email columns, and two visible matches run the scan twice.
                If MyColumn.FieldName.ToLower.Contains("email") And MyColumn.Visible Then
                    ApplyEmailFormatting(Grid)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Private Sub ApplyEmailFormatting(dataGrid As Xceed.Grid.GridControl)
        Dim row As Xceed.Grid.DataRow
        Dim cell As Xceed.Grid.DataCell

        Try
            For Each row In dataGrid.DataRows
                For Each cell In row.Cells
                    If cell.Value IsNot Nothing Then
                        If cell.Value.ToString.Contains("@") And cell.FieldName.ToLower.Contains("email") Then
                            'Apply Special Cell ForeColor and Font 
                            cell.ForeColor = Color.Blue
                            ' This Font constructor keeps the family and size of the cell's font
                            ' but replaces its style with underline alone.
                            cell.Font = New Font(cell.Font, FontStyle.Underline)

                            'Add Handler So That You Can Open
                            RemoveHandler cell.MouseDown, AddressOf ApplyMailTo
                            RemoveHandler cell.MouseEnter, AddressOf ApplyCursorHand
                            RemoveHandler cell.MouseLeave, AddressOf ApplyCursorDefault
                            AddHandler cell.MouseDown, AddressOf ApplyMailTo
                            AddHandler cell.MouseEnter, AddressOf ApplyCursorHand
                            AddHandler cell.MouseLeave, AddressOf ApplyCursorDefault

                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub ApplyMailTo(ByVal sender As Object, ByVal e As MouseEventArgs)
        'Opens Email In Whatever Default Addess Is
        Try
            ' Only the left button acts; any other button does nothing.
            If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
                Dim cell As Xceed.Grid.DataCell = CType(sender, Xceed.Grid.DataCell)
                Dim obj_Email As New IG_Email
                If obj_Email.IsValidEmail(cell.Value.ToString.Trim) Then
                    ' The mailto: scheme makes the shell open the default mail client addressed to
                    ' the cell value.
                    System.Diagnostics.Process.Start("mailto:" + cell.Value.ToString)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Private Sub ApplyCursorHand(ByVal sender As Object, ByVal e As EventArgs)
        ' The cursor is set on the whole form, so it stays a hand until a hooked cell's MouseLeave
        ' fires.
        mobj_Form.Cursor = Cursors.Hand
    End Sub

    Private Sub ApplyCursorDefault(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mobj_Form.Cursor = Cursors.Default
    End Sub

    Private Sub MakeGridURLHyperlink(Grid As Xceed.Grid.GridControl)

        Dim MyColumn As Xceed.Grid.Column

        For Each MyColumn In Grid.Columns
            ' The match is a case-insensitive substring test, so names like "Website" or
            ' "CompanyURL" both qualify.
            If (MyColumn.FieldName.ToLower.Contains("web") Or MyColumn.FieldName.ToLower.Contains("url")) And MyColumn.Visible Then
                ApplyURLFormatting(Grid)
            End If
        Next


    End Sub

    Private Sub ApplyURLFormatting(dataGrid As Xceed.Grid.GridControl)
        Dim row As Xceed.Grid.DataRow
        Dim cell As Xceed.Grid.DataCell

        Try
            For Each row In dataGrid.DataRows
                For Each cell In row.Cells
                    If cell.Value IsNot Nothing Then
                        If (cell.Value.ToString.Contains("www.") Or cell.Value.ToString.Contains("http://")) And (cell.FieldName.ToLower.Contains("web") Or cell.FieldName.ToLower.Contains("url")) And Not cell.FieldName.ToLower.Contains("image") Then
                            'Apply Special Cell ForeColor and Font 
                            cell.ForeColor = Color.Blue
                            cell.Font = New Font(cell.Font, FontStyle.Underline)

                            'Add Handler So That You Can Open
                            RemoveHandler cell.MouseDown, AddressOf ApplyURL
                            RemoveHandler cell.MouseEnter, AddressOf ApplyCursorHand
                            RemoveHandler cell.MouseLeave, AddressOf ApplyCursorDefault
                            AddHandler cell.MouseDown, AddressOf ApplyURL
                            AddHandler cell.MouseEnter, AddressOf ApplyCursorHand
                            AddHandler cell.MouseLeave, AddressOf ApplyCursorDefault

                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Private Sub ApplyURL(ByVal sender As Object, ByVal e As MouseEventArgs)
        'Opens URL In Whatever Default Address Is
        Try
            If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
                Dim cell As Xceed.Grid.DataCell = CType(sender, Xceed.Grid.DataCell)
                Dim obj_WebUtilities As New IG_WebUtilities
                If obj_WebUtilities.IsValidURL(cell.Value.ToString) Then
                    ' Passing a URL to Process.Start lets the shell open it in the default
                    ' browser.
                    System.Diagnostics.Process.Start(cell.Value.ToString)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try


    End Sub


End Class
