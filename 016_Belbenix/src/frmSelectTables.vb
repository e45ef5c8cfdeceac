' Lets the user build a list of database tables step by step. On load, the left list is filled
' with the database's user tables, leaving out a fixed set of names. Double-clicking a row copies
' it into lstvSelectedTables with a numbered alias. The left list is then replaced with the tables
' related to the chosen one, so later picks follow the relationship chain. Rows in lstvTables
' carry the table name plus two join-column texts, and SelectTable reads those columns back by
' position.
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmSelectTables

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Loading the form shows the starting set of tables, before anything has been selected.
    ''' </summary>
    Private Sub frmSelectTables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetTables()
    End Sub

    Private Sub frmSelectTables_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the shared form defaults through FormSetUp and then reloads the unrelated table
    ''' list. Any relationship-filtered view is discarded.
    ''' </summary>
    Private Sub GetSetUp()
        Dim ctlFormSetUp As New FormSetUp()
        ctlFormSetUp.ApplyDefaults(Me)
        GetTables()
    End Sub

    ''' <summary>
    ''' Rebuilds lstvTables from scratch. Each row is a table name followed by two empty columns,
    ''' which are the slots GetRelatedTables fills with join columns.
    ''' </summary>
    Private Sub GetTables()
        Try
            Dim dr As SqlDataReader
            lstvTables.Items.Clear()
            ' In SQL Server's sysobjects, xtype 'U' marks user tables. The listed names are left
            ' out, and the rows are sorted by name ascending.
            SqlCommand1.CommandText = "select sysobjects.name from sysobjects where sysobjects.xtype = 'U' AND sysobjects.name <> 'Dues' AND sysobjects.name <> 'DBUpdates' AND sysobjects.name <> 'Address' AND sysobjects.name <> 'ProfileOrg' AND sysobjects.name <> 'RevenueItems' AND sysobjects.name <> 'UsersLoggedIn' AND sysobjects.name <> 'ProfileUserCodes' Order by sysobjects.name asc"
            SqlConnection1.Open()
            dr = SqlCommand1.ExecuteReader()
            While dr.Read()
                Dim lvItem = New ListViewItem
                Dim itmc1 As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
                Dim itmc2 As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
                Dim itmc3 As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
                lvItem.SubItems.Add(itmc1)
                lvItem.SubItems.Add(itmc2)
                lvItem.SubItems.Add(itmc3)
                ' The link columns stay empty here. A table picked from this first list therefore
                ' reaches lstvSelectedTables with blank link and related-link columns.
                lvItem.SubItems(0).Text = dr.Item("name").ToString
                lvItem.SubItems(1).Text = ""
                lvItem.SubItems(2).Text = ""
                lstvTables.Items.Add(lvItem)
                lvItem = Nothing
                itmc1 = Nothing
                itmc2 = Nothing
                itmc3 = Nothing
            End While
            dr.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Dim errorHandler As IG_Error = New IG_Error
            errorHandler.ErrorDate = Date.Now.ToString()
            errorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            errorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            errorHandler.StackTrace = ex.StackTrace
            errorHandler.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errorHandler.InnerException = ex.InnerException.ToString
            errorHandler.FormName = Me.Name
            errorHandler.RecordError()
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the highlighted row of lstvTables into lstvSelectedTables and then narrows lstvTables
    ''' to that table's relations. Any failure, including one raised by GetRelatedTables, is logged
    ''' and shown here.
    ''' </summary>
    Private Sub SelectTable()
        Try
            Dim intItemIndex As Integer = 0
            ' If several rows are selected, the last one wins. If none is selected, the index
            ' stays 0 and the first row is used. An empty list makes Items(0) throw, which goes to
            ' the handler below.
            For Each lvItem As ListViewItem In lstvTables.Items
                If lvItem.Selected Then
                    intItemIndex = lvItem.Index
                End If
            Next
            Dim tblName As String
            Dim tblLink As String
            Dim tblRelatedLink As String
            tblName = lstvTables.Items(intItemIndex).SubItems(0).Text
            tblLink = lstvTables.Items(intItemIndex).SubItems(1).Text
            tblRelatedLink = lstvTables.Items(intItemIndex).SubItems(2).Text
            'check to see if we've already added this table
            Dim intLoop As Integer = 0
            For Each lvItem As ListViewItem In lstvSelectedTables.Items
                If lvItem.SubItems(0).Text = tblName Then
                    intLoop = intLoop + 1
                End If
            Next
            Dim strAlias As String
            ' For example, if "Orders" is already listed twice, intLoop is 2 and the alias becomes
            ' "Orders3". The first pick gives "Orders1".
            strAlias = tblName & (intLoop + 1).ToString
            Dim lvItemSelect As ListViewItem
            Dim itmc1 As ListViewItem.ListViewSubItem
            Dim itmc2 As ListViewItem.ListViewSubItem
            Dim itmc3 As ListViewItem.ListViewSubItem
            Dim itmc4 As ListViewItem.ListViewSubItem
            lvItemSelect = New ListViewItem
            itmc1 = New ListViewItem.ListViewSubItem
            itmc2 = New ListViewItem.ListViewSubItem
            itmc3 = New ListViewItem.ListViewSubItem
            itmc4 = New ListViewItem.ListViewSubItem
            lvItemSelect.SubItems.Add(itmc1)
            lvItemSelect.SubItems.Add(itmc2)
            lvItemSelect.SubItems.Add(itmc3)
            lvItemSelect.SubItems.Add(itmc4)
            lvItemSelect.SubItems(0).Text = tblName
            lvItemSelect.SubItems(1).Text = tblLink
            lvItemSelect.SubItems(2).Text = strAlias
            ' The selected list uses a different column order from lstvTables: name, link column,
            ' alias, related column.
            lvItemSelect.SubItems(3).Text = tblRelatedLink
            lstvSelectedTables.Items.Add(lvItemSelect)
            ' Called after the add, so the new selection is kept even if loading the related
            ' tables fails.
            GetRelatedTables(Trim(tblName))
            lvItemSelect = Nothing
            itmc1 = Nothing
            itmc2 = Nothing
            itmc3 = Nothing
            itmc4 = Nothing
        Catch ex As Exception
            Dim errorHandler As IG_Error = New IG_Error
            errorHandler.ErrorDate = Date.Now.ToString()
            errorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            errorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            errorHandler.StackTrace = ex.StackTrace
            errorHandler.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errorHandler.InnerException = ex.InnerException.ToString
            errorHandler.FormName = Me.Name
            errorHandler.RecordError()
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the contents of lstvTables with the tables that IG_TableRelationships reports as
    ''' related to the given table. Each entry's text is split into a table name and a
    ''' source:related column pair.
    ''' </summary>
    Friend Sub GetRelatedTables(ByVal TableToRelateOthersTo As String)
        Try
            lstvTables.Items.Clear()
            Dim TableRelationships As New IG_TableRelationships
            Dim relatedTable As Object
            For Each relatedTable In TableRelationships.GetRelatedTables(TableToRelateOthersTo)
                Dim itemText As String = relatedTable.ToString
                ' InStr is 1-based. For example, "Orders - CustID:ID" has its dash at 8, giving
                ' "Orders" and "CustID:ID". The colon then falls at 7, giving "CustID" and "ID".
                ' The column parts themselves are not trimmed.
                Dim firstDashPosition As Integer = InStr(itemText, "-")
                ' If the text has no dash, or later no colon, InStr returns 0 and Mid receives a
                ' length of -1, which throws.
                Dim tblName As String = Trim(Mid(itemText, 1, firstDashPosition - 1))
                Dim tblRelatedto As String = Trim(Mid(itemText, firstDashPosition + 1))
                Dim firstColonPosition As Integer = InStr(tblRelatedto, ":")
                Dim thisSourceCol As String = Mid(tblRelatedto, 1, firstColonPosition - 1)
                Dim thisRelatedCol As String = Mid(tblRelatedto, firstColonPosition + 1)
                Dim lvItem = New ListViewItem
                Dim itmc1 As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
                Dim itmc2 As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
                lvItem.SubItems.Add(itmc1)
                lvItem.SubItems.Add(itmc2)
                lvItem.SubItems(0).Text = tblName
                lvItem.SubItems(1).Text = thisSourceCol
                lvItem.SubItems(2).Text = thisRelatedCol
                lstvTables.Items.Add(lvItem)
                itemText = Nothing
                firstDashPosition = Nothing
                tblRelatedto = Nothing
                firstColonPosition = Nothing
                thisSourceCol = Nothing
                thisRelatedCol = Nothing
                lvItem = Nothing
                itmc1 = Nothing
                itmc2 = Nothing
            Next relatedTable
            TableRelationships = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking is the only way shown to select a table.
    ''' </summary>
    Private Sub lstvTables_doubleCLick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTables.DoubleClick
        SelectTable()
    End Sub

End Class
