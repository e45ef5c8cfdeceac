' Shows the web control properties in an Xceed grid and, when the grid is clicked, builds a sample
' user control tag from a selected row into a label. Load gets a DataSet from the application's
' web control service and binds its first table. The click handler reads that table's columns by
' position: control name, property name, then type. Both handlers record any exception with the
' user, database and form name before showing its message.
Imports System.Windows.Forms
Imports Xceed.Grid
Imports BelreNo


Public Class frmWebControlPropeties

    Private Sub frmWebControlPropeties_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            dgWebControlProperties.ContextMenu = ContextMenu1
            Dim objSetup As New FormSetUp
            objSetup.ApplyDefaults(DirectCast(Me, WC_WindowsForm))
            Dim dataSet As DataSet = WC_ApplicationManager.ApplicationInstance.WCWebControlService().GetAllWebControlProperties()

            ' Binding happens only when the service returned at least one table. The width
            ' settings expect that table to have at least three columns.
            If (dataSet.Tables.Count > 0) Then
                dgWebControlProperties.DataSource = dataSet.Tables(0)
                dgWebControlProperties.Columns(0).Width = 200
                dgWebControlProperties.Columns(1).Width = 300
                dgWebControlProperties.Columns(2).Width = 200
            End If

        Catch ex As Exception
            Dim log As New IG_Error()
            log.ErrorDate = DateTime.Now.ToString()
            log.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            log.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            log.StackTrace = ex.StackTrace
            log.ErrorMessage = ex.Message

            ' The inner exception is logged only when one is present.
            If Not (ex.InnerException Is Nothing) Then
                log.InnerException = ex.InnerException.ToString()
            End If

            log.FormName = Me.Name
            log.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dgWebControlProperties_click(ByVal sender As Object, ByVal e As EventArgs) Handles dgWebControlProperties.Click
        Try
            Dim dr As Xceed.Grid.DataRow
            Dim UserControlName As String = ""
            Dim UserControlProperty As String = ""
            ' Chr(34) is a double quote, used to wrap the attribute values in the built tag.
            Dim qu As String = Chr(34)
            Dim PropertyDefaultValue As String = ""
            lblSample.Text = ""
            For Each dr In dgWebControlProperties.DataRows
                If (dr.IsSelected = True) Then
                    ' The type is matched after upper-casing and trimming. For any other type, the
                    ' value from an earlier selected row is kept, or the empty string if there was
                    ' none.
                    Select Case CType(dr, Xceed.Grid.CellRow).Cells(2).Value.ToString().ToUpper().Trim()
                        Case "STRING"
                            PropertyDefaultValue = "SampleValue"
                        Case "INT32"
                            PropertyDefaultValue = "1"
                        Case "BOOLEAN"
                            PropertyDefaultValue = "True"
                    End Select

                    UserControlName = CType(dr, Xceed.Grid.CellRow).Cells(0).Value.ToString()
                    ' For name "Header", property "Title" and type "String", this gives
                    ' <uc1:Header ID="Header1" runat="server" Title="SampleValue"/>.
                    UserControlProperty = "<uc1:" + UserControlName + " ID=" + qu + UserControlName + "1" + qu + " runat=" + qu + "server" + qu + " " + _
                                          CType(dr, Xceed.Grid.CellRow).Cells(1).Value.ToString() + "=" + qu + PropertyDefaultValue + qu + "/>"
                Else
                    ' The label is set only when an unselected row is visited. It takes the tag
                    ' built from the latest selected row before it.
                    lblSample.Text = UserControlProperty
                End If
            Next

        Catch ex As Exception
            Dim log As New IG_Error()
            log.ErrorDate = DateTime.Now.ToString()
            log.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            log.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            log.StackTrace = ex.StackTrace
            log.ErrorMessage = ex.Message

            If Not (ex.InnerException Is Nothing) Then
                log.InnerException = ex.InnerException.ToString()
            End If

            log.FormName = Me.Name
            log.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
