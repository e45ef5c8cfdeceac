' Converts a Windows Forms menu into an indented XML document and opens reports with parameter
' picklists loaded from the database. To write the menu, a caller opens the document, writes an
' open tag and a close tag around each menu item so that child items nest inside their parent,
' then finishes by writing the whole string to a file. The two writer fields hold the state shared
' by those calls, so the calls must run in that order on one instance. The shared GetReport maps a
' report file name to the picklist its parameter needs, fills it from a one-column SQL query, and
' passes the path, picklists and selection formula to the matching Report_ViewReport overload.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Controls
Imports System.Collections.Generic

Imports System.Configuration

Imports BelreNo
Imports WelviNo
Imports System.ComponentModel

Public Class WC_WindowsFormHelper

#Region "Menu XML File"

	''' <summary>
	''' Shared by every menu-writing method: the StringWriter collects the text produced by the
	''' XmlTextWriter, and BeginMenuXMLWrite replaces both, so starting again before EndMenuXMLWrite
	''' discards the unfinished document.
	''' </summary>
	Private mobj_StringWriter As StringWriter
	Private mobj_XmlTextWriter As XmlTextWriter

	''' <summary>
	''' Must run before any WriteMenuNode call, because those calls use the writer created here; it
	''' opens the root element that EndMenuXMLWrite closes.
	''' </summary>
	Public Sub BeginMenuXMLWrite()

		mobj_StringWriter = New StringWriter()
		mobj_XmlTextWriter = New XmlTextWriter(mobj_StringWriter)

		'sw setting up the indentation to create a clean and readable XML file format
		mobj_XmlTextWriter.Formatting = Formatting.Indented
		mobj_XmlTextWriter.WriteStartDocument()

		mobj_XmlTextWriter.WriteStartElement("belbenix:WC_Menu")

	End Sub

	''' <summary>
	''' Opens an item element and leaves it open, so any items written before the matching
	''' WriteMenuNodeCloseTag become its children; each call needs exactly one later close call.
	''' </summary>
	Public Sub WriteMenuNodeOpenTag(Menu As ToolStripMenuItem)

		' Removing every ampersand drops the access-key marker, so "E&xit" becomes "Exit".
		Dim menuItemHeader As String = Menu.Text.Replace("&", "")

		mobj_XmlTextWriter.WriteStartElement("belbenix:WC_MenuItem")
		mobj_XmlTextWriter.WriteAttributeString("x:Name", Menu.Name)
		mobj_XmlTextWriter.WriteAttributeString("Header", menuItemHeader)

		' A separator item has the exact text "-", which is what marks it here; its Header
		' attribute is still written as "-".
		If Menu.Text = "-" Then
			mobj_XmlTextWriter.WriteAttributeString("IsSeparator", "True")
		End If

		' The icon is written as a nested element inside the open item, and both icon elements are
		' closed here so the item is again the innermost open element for any later children.
		If Menu.Image IsNot Nothing Then

			Dim MenuIconRef As String = Menu.Text & ".png"
			' The path comes from the menu text, not the image. For example, "Save As..." loses
			' its space and dots and gives "/Images/MainMenu/SaveAs.png"; any other punctuation
			' stays in the file name.
			Dim menuPath As String = "/Images/MainMenu/" & Menu.Text.Replace(" ", "").Replace(".", "") & ".png"

			mobj_XmlTextWriter.WriteStartElement("belbenix:WC_MenuItem.Icon")
			mobj_XmlTextWriter.WriteStartElement("Image")
			mobj_XmlTextWriter.WriteAttributeString("Source", menuPath)
			mobj_XmlTextWriter.WriteAttributeString("Stretch", "None")
			mobj_XmlTextWriter.WriteEndElement()
			mobj_XmlTextWriter.WriteEndElement()

		End If

	End Sub

	''' <summary>
	''' Closes the innermost open element, which is the item opened most recently and still open.
	''' </summary>
	Public Sub WriteMenuNodeCloseTag()
		mobj_XmlTextWriter.WriteEndElement()
	End Sub

	''' <summary>
	''' The first WriteEndElement closes the root only if every item has already been closed;
	''' WriteEndDocument closes whatever is still open in either case.
	''' </summary>
	Public Sub EndMenuXMLWrite()

		' Close the Elements (write the end tags)
		mobj_XmlTextWriter.WriteEndElement()

		' End the document (closes any open elements or attributes)
		mobj_XmlTextWriter.WriteEndDocument()

		' Flush the XmlTextWriter (write pending data to the underlying Stream)
		mobj_XmlTextWriter.Flush()

		' Close the XmlTextWriter (closes the underlying stream too so StringBuilder contains data)
		mobj_XmlTextWriter.Close()

		mobj_XmlTextWriter.Flush()
		Dim contents As String = mobj_StringWriter.ToString()
		' Passing False as the third argument overwrites the file instead of appending to it.
		My.Computer.FileSystem.WriteAllText("C:\Users\devuser\documents\visual studio 2010\Projects\SampleSolution\SelvaTix\UserControls\MainContainer\MainMenu\MainMenu.xml", contents, False)

	End Sub


#End Region


	''' <summary>
	''' Creates and shows the main form, copies the entries of its MainMenuStrip.Items into a new
	''' list in menu order (separators included), then closes the form before returning the list.
	''' </summary>
	Public Function GetWindowsTopLevelMainMenuItems() As List(Of ToolStripItem)

		Dim returnList As New List(Of ToolStripItem)

		Dim mainMenu As Belbenix.frmMain = New Belbenix.frmMain
		mainMenu.Show()

		For Each topLevelMenu As ToolStripItem In mainMenu.MainMenuStrip.Items
			returnList.Add(topLevelMenu)
		Next

		mainMenu.Close()

		Return returnList

	End Function

	Public Function GetWindowsMainMenuItemChilddren(Item As ToolStripMenuItem) As List(Of ToolStripItem)

		Dim returnList As List(Of ToolStripItem) = New List(Of ToolStripItem)

		If returnList Is Nothing Then

			returnList = New List(Of ToolStripItem)

			Dim mainMenu As Belbenix.frmMain = New Belbenix.frmMain

			For Each menuItem As ToolStripItem In Item.DropDownItems
				returnList.Add(menuItem)
			Next

		End If

		Return returnList

	End Function

#Region "Report"

	''' <summary>
	''' Opens a report by its file name. The Select Case decides, for each name, which single
	''' picklist the report's parameter gets and whether the report runs in the background; a name
	''' not listed gets no picklist and RunInBackground stays False. For example,
	''' "Committees_Roster.rpt" with no selection and no full path loads committee names into the
	''' picklist "Committee" and uses the path "\Reports\Committees_Roster.rpt".
	''' </summary>
	Public Shared Sub GetReport(ByVal reportName As String,
								Optional ByVal SelectionCriteria As String = "",
								Optional ByVal IgnoreCustomDirectoryLocation As Boolean = False,
								Optional ByVal ReportFullPath As String = "")
		Dim reportPath As String

		' One connection is built from the application's connection string and used by whichever
		' Case runs; that Case opens and closes it, so each call runs at most one query.
		Dim conn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
		Dim com As New SqlCommand
		com.Connection = conn

		Dim cmh As New WC_WPFCommands

		'PickList - initialize the Report Parameter Picklist
		Dim ReportParameterPickListCollection As New List(Of WC_ReportParameterPickList)

		' Only "Revenue_Transactions.rpt" sets this to True; the flag is passed to every
		' Report_ViewReport call.
		Dim RunInBackground As Boolean = False

		Select Case reportName

#Region "Profile"

			' Every Case that loads a picklist follows the same pattern: it names the picklist,
			' runs a one-column query, adds each row's value in query order, and adds the picklist
			' to the collection. Parameter names differ between Cases even where the query is the
			' same, for example "Affiliation Codes", "Affiliation Code" and "AffiliationCode", so
			' merging two Cases would change the name their reports receive.
			Case "Profiles_ProfilesByAffiliation.rpt",
				 "Profile_AffiliationGroup.rpt",
				 "MailingLabels_Avery5160.rpt",
				 "MailingExport_Affiliation.rpt",
				 "Profiles_Envelopes.rpt"

				'Get the Picklist for the Affiliation Codes
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Affiliation Codes"
				com.CommandText = "Select AffCode From Affiliation Order By AffCode ASC"

				'Get the Affiliation Codes for the picklist
				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					' GetString throws on a NULL or non-text value, so the queried column must
					' hold non-null text; an empty table still adds a picklist that has no values.
					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Contact"

			Case "Contact_ContactsSince.rpt"

				'Get the Picklist for the Affiliation Codes
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Affiliation Code"
				com.CommandText = "Select AffCode From Affiliation Order By AffCode ASC"

				'Get the Affiliation Codes for the picklist
				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Labels"

			Case "MailingLabels_Avery5160AffiliationWithAddressTypeParam.rpt"

				'Get the Picklist for the Affiliation Codes
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "AffiliationCode"
				com.CommandText = "Select AffCode From Affiliation Order By AffCode ASC"

				'Get the Affiliation Codes for the picklist
				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Zip Code Report"

			Case "Profiles_ProfileAddresses.rpt"

				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Zip Code"
				' DISTINCT lists each ZIP code once, because many addresses share the same ZIP
				' code.
				com.CommandText = "Select distinct Zip from ProfileAddress order by Zip"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While
				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)


#End Region

#Region "ListingsByCategory"

			Case "MailingLabels_Avery5160MembersbyCategory.rpt",
				 "Members_ListingsByCategory.rpt",
				 "Member_CategoriesKeywords.rpt",
				 "Referrals_SelectedCategoriesDateRange.rpt"

				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Category"
				com.CommandText = "select Category from ListingCategory order by Category ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Assigned By"

			Case "Contacts_ContactListing.rpt"

				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Contactee"
				com.CommandText = "Select UserName From Users Order By UserName ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Committee_CommitteeSummary.rpt"

			Case "Committees_CommitteeSummary.rpt"

				'Get the Picklist for the Committe
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Committee Name"
				com.CommandText = "Select Name from Committee order by Name ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Committee_Roster"

			Case "Committees_Roster.rpt",
				 "Committees_AttendanceSheet.rpt"

				'Get the Picklist for the Committe
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Committee"
				com.CommandText = "Select Name from Committee order by Name ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Committee_MeetingDetails"

			Case "Committees_MeetingDetails.rpt"

				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Committee_Name"
				' Only this committee query uses Distinct, so the other committee picklists can
				' show a repeated name.
				com.CommandText = "Select Distinct Name From Committee order by Name ASC"
				conn.Open()

				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "BILLINGS REPORTS"
			'Billings
			'Aging Summary By Revenue Item
			'Aging Detail Report

			'BillingRecords
			Case "Revenue_AgingSummaryOverview.rpt",
				 "Revenue_AgingSummaryByRevItem.rpt",
				 "Revenue_AgingSummaryByRevenueItemWithAsOfDate.rpt",
				 "Revenue_AgingDetailsReport.rpt",
				 "Revenue_BillingsByMonthBreakdown.rpt",
				 "Revenue_ProjectedBillingsByRevenueItem.rpt",
				 "Revenue_NewBillingRecords.rpt",
				 "Revenue_RevenueRecognition.rpt",
				 "Revenue_RevenueTypeAndProfileCrossTab.rpt",
				 "Revenue_RevenueByType.rpt"

				'Get the Picklist for the RevenueItems
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "Revenue Items"
				com.CommandText = "Select ItemName From RevenueItems Order By ItemName ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Transaction Reports"

			Case "Revenue_Transactions.rpt"

				' This report gets no picklist, so only the background flag changes and one of the
				' no-parameter calls is used.
				RunInBackground = True

			Case "Revenue_DebitCreditTransactionsForSelectedAccount.rpt"

				'Get the Picklist for the AccountNumber
				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "AccountNumber"
				com.CommandText = "Select AccountNum From Accounts Order By AccountNum ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

			Case "Revenue_DebitCreditTransactionsForSelectedClassSubclass.rpt"

				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "ClassSubclass"
				com.CommandText = "Select ClassType From ClassType Order By ClassType ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

#Region "Membership Reports"

			Case "Member_MemberJoined.rpt",
				 "Member_MemberDropped.rpt",
				 "Member_RetentionReport.rpt",
				 "Members_NewMembers_ByDate.rpt",
				 "Member_MemberRenewed.rpt"

				Dim rptParameterPickList As New WC_ReportParameterPickList
				rptParameterPickList.ParameterName = "MemberLevel"
				com.CommandText = "Select Name From MembershipLevel Order By Name ASC"

				conn.Open()
				Dim myReader As SqlDataReader = com.ExecuteReader()

				While myReader.Read

					rptParameterPickList.ParameterPickListValues.Add(myReader.GetString(0))

				End While

				myReader.Close()
				conn.Close()

				ReportParameterPickListCollection.Add(rptParameterPickList)

#End Region

		End Select

		' A ReportFullPath that is not blank replaces the default relative path completely;
		' because of Trim, a value of only whitespace counts as blank.
		reportPath = "\Reports\" & reportName
		'Override the default reportpath if needed.
		If ReportFullPath.Trim <> "" Then
			reportPath = ReportFullPath
		End If

		' The four Report_ViewReport overloads cover selection criteria present or blank combined
		' with picklists present or absent. All four get the background flag, 0, two False values
		' and IgnoreCustomDirectoryLocation, and the last one also gets False and an empty string.
		If SelectionCriteria.Trim <> "" Then

			'Displaying Report with Selection Criteria

			If ReportParameterPickListCollection.Count > 0 Then
				'Report with Selection and Parameters

				WC_WPFCommands.Report_ViewReport(reportPath, ReportParameterPickListCollection, SelectionCriteria, RunInBackground, 0, False, False, IgnoreCustomDirectoryLocation)
			Else

				'Report with just Selection (No Parameter(s))
				WC_WPFCommands.Report_ViewReport(reportPath, SelectionCriteria, RunInBackground, 0, False, False, IgnoreCustomDirectoryLocation)

			End If
		Else

			'Displaying Report without Selection Criteria

			If ReportParameterPickListCollection.Count > 0 Then
				'Report with Parameters and no Selection

				WC_WPFCommands.Report_ViewReport(reportPath, ReportParameterPickListCollection, RunInBackground, 0, False, False, IgnoreCustomDirectoryLocation)

			Else

				'Report without Selection and Parameters
				WC_WPFCommands.Report_ViewReport(reportPath, RunInBackground, 0, False, False, IgnoreCustomDirectoryLocation, False, "")

			End If

		End If

	End Sub

#End Region

End Class
