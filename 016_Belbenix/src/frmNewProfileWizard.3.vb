' Drives a step-by-step wizard that collects a new profile's organization, main contact, address,
' phone, contact-history and listing-style details, showing one tab page at a time. On load it
' fills the lookup lists, applies the prospect check box security, clears the fields and seeds one
' data row with defaults read from the database, then shows "tp1". All tab pages are kept in
' mobj_MasterTabControl. ShowTabControl empties TabControl1 and moves back only the requested
' page, and the Next and Back handlers return the current page to that store before picking the
' next page from a fixed name map. Finish asks for confirmation and calls SaveData, while the
' affiliation buttons add and delete rows in dsAffCodes.
Imports System.Data.SqlClient

Imports Belbenix.PayPoint
Imports BelreNo

Partial Public Class frmNewProfileWizard
    Inherits WC_WindowsForm

    Private Sub frmNewMemberWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FormObject As New FormSetUp
        FormObject.ApplyDefaults(Me)
        FormObject = Nothing

        ' The lookup lists are filled before CreateNewProfileWizardDataRow because that method
        ' sets SelectedValue on ddRelationType, ddInvRelationType, ddAssignedTo and ddSoldBy,
        ' which need their items first.
        GetRelationsTypes()

        GetStateDropDown()
        GetUsersDropDownItems()
        GetContactTypes()
        GetAffiliationCodeList()

        SetProspectCheckBoxSecurity()

        ' This must run before ShowTabControl, because it calls SetUpTabControl, which copies
        ' every page into mobj_MasterTabControl. ShowTabControl then empties TabControl1 and looks
        ' the page up only in that master store.
        CreateNewProfileWizardDataRow()

        'First we want to show tab control with ID tp1.
        ShowTabControl("tp1")

    End Sub

    Private Sub frmNewMemberWizard_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Maps the access type returned for the current role: 0 hides the check box, 1 shows it
    ''' disabled, and 2 or any other value leaves it as designed.
    ''' </summary>
    Private Sub SetProspectCheckBoxSecurity()

        Dim UserSecurityObject As New IG_UserSecurity
        Dim AccessType As Integer = 0

        AccessType = UserSecurityObject.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "         Set Profile As Prospect")

        Select Case AccessType

            Case 0
                Me.chkProspect.Visible = False
            Case 1
                Me.chkProspect.Enabled = False
            Case 2
                'just let it be whatever was set previously
        End Select

        UserSecurityObject = Nothing


    End Sub

    ''' <summary>
    ''' Resets the visible fields, rebuilds dsNewProfileWizard's first table so it holds a single
    ''' new row, and fills defaults from the RelationType and AssociationInfo tables and from the
    ''' logged-in user.
    ''' </summary>
    Private Sub CreateNewProfileWizardDataRow()


        Try

            Call SetUpTabControl()

            'Set Text fields to ""
            Me.txtOrgName.Text = ""
            Me.txtASF.Text = ""

            Me.txtReportName.Text = ""

            Me.txtAddress1.Text = ""
            Me.txtAddress2.Text = ""


            Me.txtEmail.Text = ""
            Me.txtWebsite.Text = ""

            Me.txtWorkPhone.Text = ""
            Me.txtHomePhone.Text = ""
            Me.txtExt.Text = ""
            Me.txtFax.Text = ""
            Me.txtMobilePhone.Text = ""

            Me.txtPrefix.Text = ""

            Me.txtFName.Text = ""
            Me.txtLName.Text = ""
            Me.txtMI.Text = ""
            Me.txtSuffix.Text = ""
            Me.txtTitle.Text = ""

            Me.txtMainContactTitle.Text = ""
            Me.txtMC_Email.Text = ""


            Me.txtDescr.Text = ""
            Me.ddTalkedWith.Text = ""
            Me.txtSubject.Text = ""
            Me.txtHours.Text = "0"


            ' Clearing first keeps the table at exactly one row, even when this method runs again.
            dsNewProfileWizard.Tables(0).Rows.Clear()


            Dim MyDataRow As DataRow = dsNewProfileWizard.Tables(0).NewRow


            Dim RelationTypeID As Integer = 0
            Dim InvRelationTypeID As Integer = 0

            ' If no relation type matches, the loop body never runs and both IDs stay 0, so the
            ' dropdowns are set to 0.
            SqlCommand1.CommandText = "Select top 1 RelationTypeID, InvRelationTypeID From RelationType Where RelationType Like '%EMPLOYER%'"

            SqlConnection1.Open()

            Dim RelationDR As System.Data.SqlClient.SqlDataReader

            RelationDR = SqlCommand1.ExecuteReader()

            While RelationDR.Read

                ' GetInt32 throws if either column is NULL or not an int, and the Catch block
                ' rethrows that error to the caller.
                RelationTypeID = CInt(RelationDR.GetInt32(0))
                InvRelationTypeID = CInt(RelationDR.GetInt32(1))

            End While

            RelationDR.Close()

            SqlConnection1.Close()

            Dim mState As String = ""
            Dim mCounty As String = ""
            Dim mZip As String = ""
            Dim mZipExt As String = ""
            Dim mCountry As String = ""

            ' All five columns must be non-NULL strings, because GetString throws on NULL. If the
            ' table is empty, every default stays "".
            SqlCommand1.CommandText = "Select top 1 State, County, Zip, ZipExt, Country From AssociationInfo"

            SqlConnection1.Open()

            Dim MyDR As System.Data.SqlClient.SqlDataReader

            MyDR = SqlCommand1.ExecuteReader()

            While MyDR.Read

                mState = MyDR.GetString(0)
                mCounty = MyDR.GetString(1)
                mZip = MyDR.GetString(2)
                mZipExt = MyDR.GetString(3)
                mCountry = MyDR.GetString(4)


            End While

            MyDR.Close()

            SqlConnection1.Close()

            Me.ddState.Text = mState
            Me.txtCounty.Text = mCounty
            ' An empty country, from a blank column or from no AssociationInfo row, falls back to
            ' "USA".
            If mCountry <> "" Then
                Me.txtCountry.Text = mCountry
            Else
                Me.txtCountry.Text = "USA"
            End If

            Me.txtZip.Text = mZip
            Me.txtZipExt.Text = mZipExt


            ' Kept in fields so that RunTabSpecificLogic can apply them again each time tp4 is
            ' shown.
            Me.mint_RelationTypeID = RelationTypeID
            Me.mint_InvRelationTypeID = InvRelationTypeID

            Me.ddRelationType.SelectedValue = RelationTypeID
            Me.ddInvRelationType.SelectedValue = InvRelationTypeID

            ' The logged-in user becomes the default assignee and seller. RunTabSpecificLogic
            ' reapplies these values whenever tp3 is shown.
            Me.mint_AssignedTo = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Me.mint_SoldBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum

            Me.ddAssignedTo.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Me.ddSoldBy.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum

            Me.txtContactee.Text = WC_ApplicationManager.ApplicationInstance.WC_Username

            Me.dteNextContactDate.Value = Date.Today
            Me.dteContactDate.Value = Date.Today

            ' The guard avoids an exception, because setting SelectedIndex to 0 on an empty list
            ' throws.
            If Me.ddContactType.Items.Count > 0 Then
                Me.ddContactType.SelectedIndex = 0
            End If
            dsNewProfileWizard.Tables(0).Rows.Add(MyDataRow)

        Catch ex As Exception

            Throw ex
        Finally
            ' Closes the connection when an exception was raised between an Open and its matching
            ' Close.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Stores every design-time page in mobj_MasterTabControl so that ShowTabControl can later show
    ''' them one at a time.
    ''' </summary>
    Private Sub SetUpTabControl()

        Try

            ' The first and last page names are read only once, while TabControl1 still holds
            ' every page in designer order. On later calls TabControl1 may hold only the one page
            ' on show.
            If mstr_FirstTabPageName = "" Then

                mstr_FirstTabPageName = TabControl1.TabPages(0).Name
                mstr_LastTabPageName = TabControl1.TabPages(TabControl1.TabPages.Count - 1).Name

            End If

            'Keep a reference to each TabPage of the form.
            Dim arrayTabPage(TabControl1.TabPages.Count - 1) As TabPage

            ' The pages are copied into an array first, so TabControl1.TabPages is not enumerated
            ' while the pages are being added to another control.
            For x As Integer = 0 To TabControl1.TabPages.Count - 1
                arrayTabPage(x) = TabControl1.TabPages(x)
            Next

            'Add this entire array to the master TabControl object that keeps track of all the tab pages.
            mobj_MasterTabControl.TabPages.AddRange(arrayTabPage)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub GetStateDropDown()

        Try


            ' Any exception while filling ddState is ignored, and the wizard continues with
            ' whatever items were added.
            Dim StateList As New CALLANIXStateList()

            StateList.PopulateDropDownListWithStates(ddState)


            StateList = Nothing

        Catch ex As Exception
        End Try


    End Sub

    Private Function FormIsValid() As Boolean


        ' Returns True without checking any field.
        FormIsValid = True

    End Function


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdCancel.Click

        ' The form closes only on Yes. No, or closing the message box, leaves the wizard open on
        ' the current page.
        Dim message As DialogResult = MessageBox.Show("Are you sure you want to cancel the New Member Wizard?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If message = DialogResult.Yes Then
            Me.Close()
        End If

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdNext.Click

        GetNextTabPage()

    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdBack.Click

        GetPreviousTabPage()

    End Sub

    Private Sub cmdFinish_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdFinish.Click

        ' The wait cursor is set before the confirmation prompt and reset after it. SaveData runs
        ' only when the user answers Yes.
        Me.Cursor = Cursors.WaitCursor

        Dim message As DialogResult = MessageBox.Show("Are you sure you want to save the Profile?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If message = DialogResult.Yes Then
            SaveData()
        End If

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Asks IG_Profile for the individual's ASF, built from the first and last name text boxes as
    ''' they are at call time.
    ''' </summary>
    Private Function GetIndASF() As String

        Dim ind_ASF As String = ""

        Dim ProfileObject As New IG_Profile()

        ind_ASF = ProfileObject.GetIndASF(Me.txtFName.Text, Me.txtLName.Text)

        ProfileObject = Nothing

        Return ind_ASF

    End Function

    Private Function GetOrgASF() As String

        Dim strOrgASF As String = ""

        Dim ProfileObject As New IG_Profile()

        ' Passes the current organization name text, so the result tracks whatever is typed at
        ' that moment.
        strOrgASF = ProfileObject.GetOrgASF(Me.txtOrgName.Text)

        ProfileObject = Nothing


        Return strOrgASF

    End Function

    Private Function GetOrgReportName() As String

        Dim strOrgReportName As String = ""

        Dim ProfileObject As New IG_Profile()

        strOrgReportName = ProfileObject.GetOrgReportName(Me.txtOrgName.Text)

        ProfileObject = Nothing

        Return strOrgReportName

    End Function


    Private Function GetIndReportName() As String

        Dim strIndReportName As String = ""

        Dim ProfileObject As New IG_Profile()

        ' All five name parts are passed as typed, so blank parts are passed as empty strings.
        strIndReportName = ProfileObject.GetIndReportName(Me.txtPrefix.Text, Me.txtFName.Text, Me.txtMI.Text, Me.txtLName.Text, Me.txtSuffix.Text)

        ProfileObject = Nothing

        Return strIndReportName

    End Function

    ''' <summary>
    ''' Runs on every change to the organization name, including the reset to "" during setup. It
    ''' rebuilds both derived fields each time, so any hand edits to txtASF or txtReportName are
    ''' overwritten.
    ''' </summary>
    Private Sub OrgName_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles txtOrgName.TextChanged

        Try


            Me.txtASF.Text = GetOrgASF()
            Me.txtReportName.Text = GetOrgReportName()


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Example with pages tp1 to tp14 in designer order: showing "tp3" enables Next and Back and
    ''' disables Finish, while showing "tp1" also disables Back. The requested page must be in
    ''' mobj_MasterTabControl at call time.
    ''' </summary>
    Private Sub ShowTabControl(ByVal TabControlName As String)
        Try

            'Clear the TabPages Collection.
            'This is how we can trick the MSFT TabControl into actually only displaying
            'ONE TabPage at a time.
            Me.TabControl1.TabPages.Clear()
            'Only put this one TabPage back into the TabPages Collection to display.
            Me.TabControl1.TabPages.Add(Me.GetTabPageObject(TabControlName))
            'On the last TabPage disable the Next button and enable the Finish button,
            'otherwise do the opposite.
            If TabControlName = mstr_LastTabPageName Then
                Me.cmdNext.Enabled = False
                Me.cmdFinish.Enabled = True
            Else
                Me.cmdNext.Enabled = True
                Me.cmdFinish.Enabled = False
            End If
            'Next, check if the current tabpage is the first tabpage
            'If it was then disable the Back button.
            If TabControlName = mstr_FirstTabPageName Then
                Me.cmdBack.Enabled = False
            Else
                Me.cmdBack.Enabled = True
            End If

            'Run the logic specific to the TabPage being shown.
            Call Me.RunTabSpecificLogic(TabControlName)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Does a linear search of the master store by page Name. When no page matches, the loop ends
    ''' and the function returns Nothing, the VB default for the return value.
    ''' </summary>
    Private Function GetTabPageObject(ByVal TabPageName As String) As System.Windows.Forms.TabPage
        Try

            For Each myTabPage As TabPage In Me.mobj_MasterTabControl.TabPages
                If myTabPage.Name = TabPageName Then
                    Return myTabPage

                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Steps forward using a fixed map rather than the page order: tp1 goes to tp3, so tp2 is never
    ''' reached with Next, and tp6 jumps to tp11, past tp7 to tp10.
    ''' </summary>
    Private Sub GetNextTabPage()

        Try


            Dim newTab As New TabPage
            Dim strCurrentTabPageName As String
            strCurrentTabPageName = Me.TabControl1.SelectedTab.Name

            ' The page on show goes back into the master store before ShowTabControl clears
            ' TabControl1. Without this step GetTabPageObject could not find the page when the
            ' user later returns to it.
            newTab = Me.TabControl1.SelectedTab

            'add the current tab page to the control that keeps track of all the tab pages
            mobj_MasterTabControl.TabPages.Add(newTab)

            Select Case strCurrentTabPageName
                Case "tp1"
                    ShowTabControl("tp3")
                Case "tp2"
                    ShowTabControl("tp3")
                Case "tp3"
                    ShowTabControl("tp4")
                Case "tp4"
                    ShowTabControl("tp5")
                Case "tp5"
                    ShowTabControl("tp6")
                Case "tp6"
                    ShowTabControl("tp11")
                Case "tp11"
                    ShowTabControl("tp12")
                Case "tp12"
                    ShowTabControl("tp13")
                Case "tp13"
                    ShowTabControl("tp14")
                ' tp14 has no next page. ShowTabControl has already disabled Next there when tp14
                ' is the last designer page.
                Case "tp14"
            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the forward map. tp3 returns to tp1 and tp11 returns to tp6, so Back never lands on
    ''' a page that Next skips. tp1 has no previous page.
    ''' </summary>
    Private Sub GetPreviousTabPage()


        Try
            Dim newTab As New TabPage
            Dim strCurrentTabPageName As String
            strCurrentTabPageName = Me.TabControl1.SelectedTab.Name

            newTab = Me.TabControl1.SelectedTab

            'add the current tab page to the control that keeps track of all the tab pages
            mobj_MasterTabControl.TabPages.Add(newTab)
            Select Case strCurrentTabPageName

                Case "tp1"
                Case "tp2"
                    ShowTabControl("tp1")
                Case "tp3"
                    ShowTabControl("tp1")
                Case "tp4"
                    ShowTabControl("tp3")
                Case "tp5"
                    ShowTabControl("tp4")
                Case "tp6"
                    ShowTabControl("tp5")
                Case "tp11"
                    ShowTabControl("tp6")
                Case "tp12"
                    ShowTabControl("tp11")
                Case "tp13"
                    ShowTabControl("tp12")
                Case "tp14"
                    ShowTabControl("tp13")

            End Select


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub RunTabSpecificLogic(ByVal TabName As String)
        'Add custom tab wizard logic here for each TabPage
        Try

            Select Case TabName
                Case "tp1"

                    cmdNext.Focus()

                Case "tp2"

                Case "tp3"

                    txtOrgName.Focus()
                    ' The values stored at setup are applied again each time tp3 appears.
                    Me.ddAssignedTo.SelectedValue = mint_AssignedTo
                    Me.ddSoldBy.SelectedValue = mint_SoldBy
                Case "tp4"
                    txtPrefix.Focus()
                    ' The general email is copied into the main contact email only while the
                    ' latter is blank, so a value the user typed there is kept.
                    If Me.txtMC_Email.Text.Trim = "" Then
                        Me.txtMC_Email.Text = Me.txtEmail.Text.Trim
                    End If

                    ' Resets both relation dropdowns to the IDs stored in
                    ' CreateNewProfileWizardDataRow every time tp4 is shown.
                    Me.ddRelationType.SelectedValue = mint_RelationTypeID
                    Me.ddInvRelationType.SelectedValue = mint_InvRelationTypeID

                Case "tp5"

                    txtAddress1.Focus()

                Case "tp6"

                    txtWorkPhone.Focus()
                Case "tp7"

                Case "tp8"

                Case "tp9"

                Case "tp10"

                Case "tp11"

                Case "tp12"

                Case "tp13"

                    GetContactTabLogic()


                Case "tp14"

                    chkSendEmailToMainContact.Focus()


            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes the contact-history defaults every time tp13 is shown, so any earlier changes to
    ''' the contactee, dates and contact type are replaced.
    ''' </summary>
    Private Sub GetContactTabLogic()

        Try


            Me.txtContactee.Text = WC_ApplicationManager.ApplicationInstance.WC_Username

            Me.dteNextContactDate.Value = Date.Today
            Me.dteContactDate.Value = Date.Today

            If Me.ddContactType.Items.Count > 0 Then
                Me.ddContactType.SelectedIndex = 0
            End If

            ' The "talked with" list is rebuilt from the last and first names as "Last, First".
            ' When the last name is blank, the list and its text keep their earlier contents.
            If txtLName.Text.Trim <> "" Then
                Me.ddTalkedWith.Items.Clear()
                Dim strName As String
                strName = Me.txtLName.Text + ", " + Me.txtFName.Text
                Me.ddTalkedWith.Items.Add(strName)
                Me.ddTalkedWith.SelectedIndex = 0
                Me.ddTalkedWith.Text = strName
                strName = Nothing
            End If

            Me.ddContactType.Focus()

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Private Sub cmdColorHighlightBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHighlightBox.Click

        ' The dialog result is not checked, so Cancel still writes the dialog's current color.
        ' ColorTranslator.ToHtml gives "#FF0000" for Color.FromArgb(255, 0, 0) and a name such as
        ' "Red" for a named color.
        ColorDialog1.ShowDialog()
        txtHighlightBoxColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)

    End Sub

    Private Sub cmdColorFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorFont.Click

        ColorDialog1.ShowDialog()
        txtListingFontColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)

    End Sub

    Private Sub cmdColorBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorBorder.Click

        ColorDialog1.ShowDialog()
        txtListingBorderColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)

    End Sub

    ''' <summary>
    ''' Builds a CSS-style declaration from the chosen font. For example, 10pt bold Arial gives
    ''' "FONT-FAMILY: Arial;FONT-WEIGHT: bold;FONT-STYLE: none;FONT-SIZE:10pt".
    ''' </summary>
    Private Sub cmdFontStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFontStyle.Click

        Dim fontWeight As String
        Dim strFontStyle As String
        Dim fontSize As String

        Me.FontDialog1.ShowColor = False
        Me.FontDialog1.ShowApply = False
        Me.FontDialog1.ShowEffects = False

        FontDialog1.ShowDialog()

        If Me.FontDialog1.Font.Bold = True Then
            fontWeight = "FONT-WEIGHT: bold"
        Else
            fontWeight = "FONT-WEIGHT: normal"
        End If

        ' Style must equal Italic exactly. A bold italic font has Style Bold Or Italic, so it
        ' produces "FONT-STYLE: none".
        If Me.FontDialog1.Font.Style = FontStyle.Italic Then
            strFontStyle = "FONT-STYLE: italic"
        Else
            strFontStyle = "FONT-STYLE: none"

        End If

        fontSize = "FONT-SIZE:" & Me.FontDialog1.Font.Size.ToString & "pt"

        Me.txtListingFontSize.Text = Me.FontDialog1.Font.Size.ToString
        Me.txtListingFontStyle.Text = "FONT-FAMILY: " & FontDialog1.Font.Name.ToString & ";" & fontWeight & ";" & strFontStyle & ";" & fontSize

    End Sub

    ''' <summary>
    ''' Scans the inverse relation table for the row whose InvRelationType text equals the relation
    ''' type shown in ddRelationType, then selects that row's RelationTypeID in ddInvRelationType.
    ''' When several rows match, the last one wins. When none match, the selection is left
    ''' unchanged.
    ''' </summary>
    Private Sub SetSelectedInvRelationType()

        Dim MyDataRow As DataRow
        Dim CountVar As Integer = 0

        For Each MyDataRow In DsInvRelationTypes1.Tables(0).Rows

            If MyDataRow.Item("InvRelationType").ToString() = Me.ddRelationType.Text Then
                Me.ddInvRelationType.SelectedValue = CInt(MyDataRow.Item("RelationTypeID"))
            End If

            CountVar = CountVar + 1
        Next MyDataRow

    End Sub

    Private Sub ddRelationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles ddRelationType.SelectedIndexChanged

        SetSelectedInvRelationType()

    End Sub

    Private Sub GetRelationsTypes()


        Try

            DsRelationTypes1.Clear()
            DsInvRelationTypes1.Clear()

            ' The same query fills two separate datasets, so the relation and inverse relation
            ' dropdowns each have their own copy of the rows. Clearing both datasets first stops a
            ' reload from appending duplicates.
            daRelationTypes.SelectCommand.CommandText = "Select * From RelationType Order By RelationType ASC"

            daRelationTypes.Fill(DsRelationTypes1)
            daRelationTypes.Fill(DsInvRelationTypes1)

        Catch ex As Exception
            Throw ex


        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub


    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles txtTitle.TextChanged

        ' Every edit to the title overwrites the main contact title, including any text typed
        ' there directly.
        Me.txtMainContactTitle.Text = Me.txtTitle.Text

    End Sub

    ''' <summary>
    ''' Fills two trees with the same two-level list: affiliation code types as parents and codes as
    ''' children. Codes ALL and MEMBER, codes used by any committee, and affinity codes are left
    ''' out, and a missing type is shown as "None".
    ''' </summary>
    Public Sub GetAffiliationCodeList()

        Try

            Me.trvAffCodes.Nodes.Clear()
            Me.trvMC_AffCodes.Nodes.Clear()

            SqlCommand1.CommandText = "Select AffCode, IsNull(AffCodeType, 'None') As AffCodeType From Affiliation Left Outer Join AffCodeType ON " _
            & "Affiliation.AffCodeTypeID = AffCodeType.AffCodeTypeID " _
            & "Where NOT AffCode in ('ALL', 'MEMBER') And ISNULL((Select Count(*) From Committee Where Committee.AffCode = Affiliation.AffCode), 0) = 0 " _
            & "And IsAffinity = 0 Order By AffCodeType, AffCode"


            SqlConnection1.Open()

            Dim MyDR As SqlClient.SqlDataReader

            MyDR = SqlCommand1.ExecuteReader()

            Dim strNew As String = ""
            Dim strOld As String = ""

            Dim nodeTypeObject As TreeNode

            While MyDR.Read()

                strNew = MyDR.Item("AffCodeType").ToString()

                ' Rows arrive sorted by type and then code, so each type's codes are consecutive
                ' and a new parent node is made only when the type changes. For example, rows
                ' (None, A), (None, B), (X, C) give parent "None" with A and B, and parent "X"
                ' with C.
                If strNew <> strOld Then
                    Dim nodeType As New TreeNode
                    nodeType.Text = MyDR.Item("AffCodeType").ToString
                    nodeTypeObject = nodeType

                    Me.trvAffCodes.Nodes.Add(nodeTypeObject)
                    ' Each tree gets its own clone, because a TreeNode can belong to only one
                    ' tree.
                    Me.trvMC_AffCodes.Nodes.Add(CType(nodeTypeObject.Clone, TreeNode))
                End If

                Dim ix As Integer = Me.trvAffCodes.Nodes.IndexOf(nodeTypeObject)

                Dim nodeCode As New TreeNode()
                nodeCode.Text = MyDR.Item("AffCode").ToString()
                Me.trvAffCodes.Nodes.Item(Me.trvAffCodes.Nodes.IndexOf(nodeTypeObject)).Nodes.Add(nodeCode)
                ' The index comes from trvAffCodes. This works because both trees receive parent
                ' nodes in the same order, so their indexes match.
                Me.trvMC_AffCodes.Nodes.Item(Me.trvAffCodes.Nodes.IndexOf(nodeTypeObject)).Nodes.Add(CType(nodeCode.Clone, TreeNode))

                nodeCode = Nothing
                strOld = strNew

            End While

            MyDR.Close()

            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Only child nodes have a Parent, so choosing a type node shows the message instead. A node
    ''' must be selected, and txtProfileID must hold an integer for CInt to succeed. The same code
    ''' can be added more than once.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdAdd.Click

        Try

            If Me.trvAffCodes.SelectedNode.Parent IsNot Nothing Then

                Dim AffCodeRow As DataRow = dsAffCodes.Tables(0).NewRow

                AffCodeRow("ProfileID") = CInt(Me.txtProfileID.Text)
                AffCodeRow("AffCode") = Me.trvAffCodes.SelectedNode.Text

                Me.dsAffCodes.Tables(0).Rows.Add(AffCodeRow)
                AffCodeRow = Nothing

            Else

                MessageBox.Show("Please select a valid Affiliation Code, not an Affiliation Code Type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdRemove.Click

        Try

            ' The selection check uses the tree, but the code to remove comes from
            ' lstSelectedAffCodes and is compared without regard to case.
            If Me.trvAffCodes.SelectedNode.Parent IsNot Nothing Then

                Dim SelectedRowIndex As Integer

                Dim SearchDataRow As DataRow

                SelectedRowIndex = -1

                ' SelectedRowIndex counts rows until the first match. When the table is empty it
                ' stays -1 and nothing is deleted.
                For Each SearchDataRow In dsAffCodes.Tables(0).Rows

                    SelectedRowIndex += 1

                    If Me.lstSelectedAffCodes.SelectedValue.ToString().ToUpper() = SearchDataRow("AffCode").ToString().ToUpper() Then
                        Exit For
                    End If

                Next SearchDataRow

                SearchDataRow = Nothing

                If SelectedRowIndex < 0 Then
                Else

                    ' A row that was only added and never accepted is removed from the table
                    ' outright when Delete is called.
                    dsAffCodes.Tables(0).Rows(SelectedRowIndex).Delete()

                End If

            Else

                MessageBox.Show("Please select a valid Affiliation Code, not an Affiliation Code Type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

End Class
