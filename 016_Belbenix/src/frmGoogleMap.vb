' Shows a set of addresses as points on a map inside a WebBrowser control. Callers feed addresses
' one at a time through AddAddressToMap, which geocodes each one, builds its label and looks up
' its member and prospect flags, appending to four parallel lists. PopulateMap hands those lists
' and the browser's size to IG_GoogleMap to produce HTML, writes it to a temp file and loads that
' file in the browser. The map is rebuilt on load and on every form resize, so addresses added
' before the form is shown appear at first load, and later ones only after the next PopulateMap
' call.
Imports BelreNo

Public Class frmGoogleMap


    Private mstr_MapHTML As String = ""
    Private mobj_MapObject As IG_GoogleMap = New IG_GoogleMap()
    ''' <summary>
    ''' Parallel lists where entry i of each describes the same address; GetMapHTML receives all
    ''' four together, so they are appended in the same order for each address.
    ''' </summary>
    Private mary_Corrdinates As ArrayList = New ArrayList()
    Private mary_LocationNames As ArrayList = New ArrayList()
    Private mary_MemberFlags As ArrayList = New ArrayList()
    Private mary_ProspectFlags As ArrayList = New ArrayList()

    Private Sub frmGoogleMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' set form properties
        Dim mobj_FormSetUp As New FormSetUp
        mobj_FormSetUp.ApplyDefaults(Me)

        PopulateMap(WebBrowser1.Height, WebBrowser1.Width)

    End Sub

    Public Sub AddAddressToMap(ByVal ProfileID As String, ByVal LocationName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String)

        ' Concatenating the two street lines tests that both are empty; an address with only city,
        ' state or zip is skipped and nothing is added to any list.
        If Address1 & Address2 = "" Then
            Exit Sub
        End If

        Try
            ' Geocoding runs before any other append, so a failure here leaves all four lists
            ' untouched.
            mary_Corrdinates.Add(mobj_MapObject.GetLongitudeLatitude(Address1, Address2, City, State, Zip))
            mary_LocationNames.Add(mobj_MapObject.BuildNameAddress(LocationName, Address1, Address2, City, State, Zip, "Verdana", "Black", "White", "Black"))

            Dim data As IG_Data = New IG_Data("")

            ' The scalar is read as a Boolean and chooses which flag to append; single quotes in
            ' the ID are doubled so it stays inside the SQL literal, e.g. ab'c becomes 'ab''c'.
            If data.ExecuteScalarCommand("Select Member From Profile Where ProfileID = '" & ProfileID.ToString.Replace("'", "''") & "'", IG_Data.ExpectedType.BooleanType, Nothing, Nothing) Then
                mary_MemberFlags.Add(True)
            Else
                mary_MemberFlags.Add(False)
            End If

            ' A second query on the same row reads the prospect flag the same way.
            If data.ExecuteScalarCommand("Select Prospect From Profile Where ProfileID = '" & ProfileID.ToString.Replace("'", "''") & "'", IG_Data.ExpectedType.BooleanType, Nothing, Nothing) Then
                mary_ProspectFlags.Add(True)
            Else
                mary_ProspectFlags.Add(False)
            End If

        Catch ex As Exception
            ' write error to database error table
            Dim mobj_Error As IG_Error = New IG_Error()
            ' The failure is logged with user, database, stack trace and form name, then shown;
            ' the method returns normally so the caller can keep adding addresses.
            mobj_Error.ErrorDate = DateTime.Now.ToString()
            mobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_Error.StackTrace = ex.StackTrace
            mobj_Error.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                mobj_Error.InnerException = ex.InnerException.ToString
            End If
            mobj_Error.FormName = Me.Name
            mobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Redraws with every address added so far; Height and Width pass through to the HTML so the
    ''' map fits the browser.
    ''' </summary>
    Public Sub PopulateMap(ByVal Height As Integer, ByVal Width As Integer)

        Try
            Dim Html As String = mobj_MapObject.GetMapHTML(mary_Corrdinates, mary_LocationNames, mary_MemberFlags, mary_ProspectFlags, Height, Width)
            ' One fixed file name in the temp folder is overwritten on every call (append is
            ' False), so each redraw replaces the previous map.
            Dim FilePath As String = System.IO.Path.GetTempPath() & "WCGoogleMap.html"

            My.Computer.FileSystem.WriteAllText(FilePath, Html, False)

            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser1.Navigate(FilePath)
            ' The path never changes between redraws, so a complete refresh forces the browser to
            ' reload the rewritten file.
            WebBrowser1.Refresh(WebBrowserRefreshOption.Completely)

        Catch ex As Exception
            ' write error to database error table
            Dim mobj_Error As IG_Error = New IG_Error()
            mobj_Error.ErrorDate = DateTime.Now.ToString()
            mobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_Error.StackTrace = ex.StackTrace
            mobj_Error.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                mobj_Error.InnerException = ex.InnerException.ToString
            End If
            mobj_Error.FormName = Me.Name
            mobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

        Try
            ' Prints whatever page the browser currently shows, which is the last map written.
            WebBrowser1.ShowPrintDialog()

        Catch ex As Exception
        ' write error to database error table
        Dim mobj_Error As IG_Error = New IG_Error()
        mobj_Error.ErrorDate = DateTime.Now.ToString()
            mobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        mobj_Error.StackTrace = ex.StackTrace
        mobj_Error.ErrorMessage = ex.Message

        If Not ex.InnerException Is Nothing Then
            mobj_Error.InnerException = ex.InnerException.ToString
        End If
        mobj_Error.FormName = Me.Name
        mobj_Error.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    End Sub

    ''' <summary>
    ''' Handles the form's Resize event, not the browser's, reading the browser's current size;
    ''' every resize rewrites the temp file and reloads the page.
    ''' </summary>
    Private Sub WebBrowser1_resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            PopulateMap(WebBrowser1.Height, WebBrowser1.Width)

        Catch ex As Exception
        ' write error to database error table
        Dim mobj_Error As IG_Error = New IG_Error()
        mobj_Error.ErrorDate = DateTime.Now.ToString()
            mobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        mobj_Error.StackTrace = ex.StackTrace
        mobj_Error.ErrorMessage = ex.Message

        If Not ex.InnerException Is Nothing Then
            mobj_Error.InnerException = ex.InnerException.ToString
        End If
        mobj_Error.FormName = Me.Name
        mobj_Error.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    End Sub

End Class
