' Creates a contact in the local Outlook profile through late-bound COM automation, optionally
' inside a new contacts subfolder, which is why Option Strict is left off. It logs on to the MAPI
' namespace and scans the target folder for a contact with the same first and last name, or the
' same company name for organisations. If it finds one, it asks the user whether to continue. It
' then fills and saves a new contact and reports success in a message box. The Finally block logs
' off and releases the Outlook COM objects.
Option Explicit On

Imports System.Globalization.CultureInfo

Public Class IG_OutlookExport

    Public Sub New()

        'required to ensure that programs behave the same on every computer
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")

    End Sub

    Public Sub CreateOutlookContact(ByVal OrgInd As Boolean, _
                                    ByVal OrgName As String, _
                                    ByVal FirstName As String, _
                                     ByVal LastName As String, _
                                    ByVal Fullname As String, _
                                     ByVal HomeTelephoneNumber As String, _
                                ByVal EmailAddress As String, _
                                    ByVal JobTitle As String, _
                                    ByVal HomeAddressStreet As String, _
                                ByVal HomeAddressCity As String, _
                               ByVal HomeAddressState As String, _
                               ByVal HomeAddressZip As String, _
                               ByVal BusinessFaxNumber As String, _
                               ByVal WebPage As String, _
                               ByVal Suffix As String, _
                               ByVal MiddleName As String, _
                               ByVal BusinessTelephoneNumber As String, _
                               ByVal ZipCode As String, _
                               ByVal boolGroup As Boolean, ByVal MobileTelephoneNumber As String)

        ' CreateObject and Logon run before the Try, so a failure in them skips the Finally
        ' cleanup.
        Dim app As Object = CreateObject("Outlook.Application")
        'Add a reference to the namespace if required for access 
        Dim ns As Object = app.GetNamespace("MAPI")
        ns.Logon()
        Dim aFolder As Object
        Dim oContact As Object
        Dim colItems As Object
        Dim contact As Object
        Try
            ' 10 is Outlook's default Contacts folder identifier.
            aFolder = ns.GetDefaultFolder(10)

            If boolGroup = True Then

                ' The subfolder name joins month, day and year without padding, an underscore, and
                ' the time of day with ":" and "." removed, so the name changes with the moment of
                ' the call.
                Dim strGroupID As String = "Contact_Group" & System.DateTime.Today.Month & System.DateTime.Today.Day & System.DateTime.Today.Year & "_" & Now.TimeOfDay.ToString()
                strGroupID = strGroupID.Replace(":", "")
                strGroupID = strGroupID.Replace(".", "")

                aFolder = aFolder.Folders.Add(strGroupID)

            End If

            ' For a new group folder the collection is empty, so the duplicate scan only has
            ' effect when adding to the default folder; Outlook collections are 1-based, hence 1
            ' To Count.
            colItems = aFolder.Items
            Dim i As Integer = 0
            For i = 1 To colItems.Count
                ' Items that are not contacts, such as distribution lists, are skipped by checking
                ' the COM type name.
                If TypeName(colItems.Item(i)) = "ContactItem" Then
                    oContact = colItems.Item(i)
                    If OrgInd = False Then
                        If oContact.FirstName = FirstName And oContact.LastName = LastName Then
                            ' DialogResult.No.ToString() is "No", so only that answer aborts; ns
                            ' is set to Nothing before Exit Sub, so the Finally block skips its
                            ' Logoff and release on this path.
                            If System.Windows.Forms.MessageBox.Show("There already is an Outlook Contact with this Profile's Name.  Do you want to add it anyway?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question).ToString() = "No" Then
                                ns.Logoff()
                                aFolder = Nothing
                                oContact = Nothing
                                colItems = Nothing
                                ns = Nothing
                                contact = Nothing
                                app = Nothing
                                Exit Sub
                            End If
                        End If
                    Else
                        ' For organisations only CompanyName is compared.
                        If oContact.CompanyName = OrgName Then
                            If System.Windows.Forms.MessageBox.Show("There already is an Outlook Contact with this Profile's Name.  Do you want to add it anyway?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question).ToString() = "No" Then
                                ns.Logoff()
                                aFolder = Nothing
                                oContact = Nothing
                                colItems = Nothing
                                ns = Nothing
                                contact = Nothing
                                app = Nothing
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
            'Add 2 - sets the contact type to Contact
            If boolGroup = True Then
                ' Inside a group the item is added to the new subfolder; otherwise CreateItem
                ' makes a contact that Save stores in the default Contacts folder.
                contact = aFolder.Items.Add(2)
            Else
                contact = app.CreateItem(2)
            End If
            With contact
                .FullName = Fullname
                .CompanyName = OrgName
                .HomeTelephoneNumber = HomeTelephoneNumber
                .Email1Address = EmailAddress
                .JobTitle = JobTitle
                .HomeAddressStreet = HomeAddressStreet
                .HomeAddressCity = HomeAddressCity
                .HomeAddressState = HomeAddressState
                .HomeAddressPostalCode = HomeAddressZip
                .BusinessFaxNumber = BusinessFaxNumber
                .WebPage = WebPage
                .FirstName = FirstName
                .LastName = LastName
                .Suffix = Suffix
                .MiddleName = MiddleName
                .BusinessTelephoneNumber = BusinessTelephoneNumber
                .MobileTelephoneNumber = MobileTelephoneNumber
            End With
            contact.Save()
            System.Windows.Forms.MessageBox.Show("Outlook Contact Created", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs after success or an exception; ReleaseComObject decrements the runtime callable
            ' wrappers' reference counts on app and ns instead of waiting for garbage collection.
            If Not ns Is Nothing Then
                ns.Logoff()
                aFolder = Nothing
                oContact = Nothing
                colItems = Nothing
                contact = Nothing
                System.Runtime.InteropServices.Marshal.ReleaseComObject(app)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(ns)
            End If
        End Try

    End Sub

End Class
