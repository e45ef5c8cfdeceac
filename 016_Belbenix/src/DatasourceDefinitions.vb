' Opens a SQL Server connection to read per-customer data, and fills a Windows Forms combo box
' with a fixed list of region entries. ConfigData builds its connection and command in
' InitializeComponent, and New then replaces the connection string with the one held by
' WC_ApplicationManager.ApplicationInstance, so queries use that value. Its private helpers read
' ClientID from the same shared instance: one compares it with zero, and the other reads the
' UserLicenses column for that customer. Both classes set the calling thread's culture to en-US
' when constructed, and that setting stays on the thread after the object is gone.
Imports System.Data.SqlClient
Imports BelreNo

Public Class ConfigData
	Inherits System.ComponentModel.Component

	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		' MyClass.New runs the parameterless constructor first, so the connection is ready before
		' the component joins the container. A Nothing Container throws at Add.
		MyClass.New()

		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

		' Overwrites the string that InitializeComponent read from app settings; the
		' ApplicationInstance value is the one every query uses.
		SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

		'Add any initialization after the InitializeComponent() call

	End Sub

	'Component overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Nothing check keeps Dispose from throwing when no designer container was ever
		' created.
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.
	'Do not modify it using the code editor.
	Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
	''' <summary>
	''' InitializeComponent below switches the thread culture to en-US and reads
	''' CustomerConnectionString from app settings. AppSettingsReader.GetValue throws when that key
	''' is missing, even though New replaces the value right afterward.
	''' </summary>
	Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
		Dim ar As System.Configuration.AppSettingsReader

		'Then we can instantiate it with the name of your connection string as the argument for GetValue: 
		ar = New System.Configuration.AppSettingsReader

		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
		Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand

		'
		'SqlConnection1
		'
		Me.SqlConnection1.ConnectionString = CStr(ar.GetValue("CustomerConnectionString", GetType(System.String)))
		'
		'SqlCommand1
		'
		Me.SqlCommand1.Connection = Me.SqlConnection1

	End Sub

	''' <summary>
	''' Returns False only when ClientID is 0; any other value, including a negative one, gives
	''' True. Example: ClientID 42 returns True.
	''' </summary>
	Private Function GetConfigDataFromServer() As Boolean
		Dim toReturn As Boolean

		If WC_ApplicationManager.ApplicationInstance.ClientID = 0 Then
			toReturn = False
		Else
			toReturn = True
		End If

		Return toReturn

	End Function

	Private Function GetUserLicnesesFromServer() As Integer

		Try
			Dim reader As SqlDataReader
			' Stays 0 when no row matches, so a missing customer and a customer with zero licenses
			' look the same to the caller.
			Dim toReturn As Integer = 0
			'Seed with default values.


			'Configure the command.
			SqlCommand1.CommandText = "Select UserLicenses From Customer Where CustomerID = " & WC_ApplicationManager.ApplicationInstance.ClientID.ToString()


			'The command must be attached to a connection.
			SqlConnection1.Open()

			'Get the data now.
			reader = SqlCommand1.ExecuteReader()
			' If several rows match, each one overwrites the previous value, so the last row read
			' wins.
			While reader.Read()

				' Implicit conversion from Object to Integer; a DBNull value throws
				' InvalidCastException, which the Catch rethrows.
				toReturn = reader("UserLicenses")

			End While

			reader.Close()

			Return toReturn

		Catch ex As Exception

			Throw ex

		Finally
			' Closing on both success and failure lets the shared SqlConnection1 be opened again
			' by the next call, since Open throws on a connection that is already open.
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

		End Try

	End Function
End Class


Public Class CALLANIXStateList
	Public Sub New()
		' Changes the culture of the whole thread, not just this object, and the change outlasts
		' the instance.
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
	End Sub

	''' <summary>
	''' Appends entries without clearing the box first, so a second call lists everything twice.
	''' With the ComboBox Sorted property off, entries keep the order written here.
	''' </summary>
	Public Sub PopulateDropDownListWithStates(ByVal objDropDownList As System.Windows.Forms.ComboBox)

		' The first 51 entries are the US two-letter state postal codes plus DC, in nearly
		' alphabetical order.
		objDropDownList.Items.Add("AK")
		objDropDownList.Items.Add("AL")
		objDropDownList.Items.Add("AR")
		objDropDownList.Items.Add("AZ")
		objDropDownList.Items.Add("CA")
		objDropDownList.Items.Add("CO")
		objDropDownList.Items.Add("CT")
		objDropDownList.Items.Add("DE")
		objDropDownList.Items.Add("DC")
		objDropDownList.Items.Add("FL")
		objDropDownList.Items.Add("GA")
		objDropDownList.Items.Add("HI")
		objDropDownList.Items.Add("IA")
		objDropDownList.Items.Add("ID")
		objDropDownList.Items.Add("IL")
		objDropDownList.Items.Add("IN")
		objDropDownList.Items.Add("KS")
		objDropDownList.Items.Add("KY")
		objDropDownList.Items.Add("LA")
		objDropDownList.Items.Add("ME")
		objDropDownList.Items.Add("MD")
		objDropDownList.Items.Add("MA")
		objDropDownList.Items.Add("MI")
		objDropDownList.Items.Add("MN")
		objDropDownList.Items.Add("MS")
		objDropDownList.Items.Add("MO")
		objDropDownList.Items.Add("MT")
		objDropDownList.Items.Add("NC")
		objDropDownList.Items.Add("ND")
		objDropDownList.Items.Add("NE")
		objDropDownList.Items.Add("NH")
		objDropDownList.Items.Add("NJ")
		objDropDownList.Items.Add("NM")
		objDropDownList.Items.Add("NV")
		objDropDownList.Items.Add("NY")
		objDropDownList.Items.Add("OH")
		objDropDownList.Items.Add("OK")
		objDropDownList.Items.Add("OR")
		objDropDownList.Items.Add("PA")
		objDropDownList.Items.Add("RI")
		objDropDownList.Items.Add("SC")
		objDropDownList.Items.Add("SD")
		objDropDownList.Items.Add("TN")
		objDropDownList.Items.Add("TX")
		objDropDownList.Items.Add("UT")
		objDropDownList.Items.Add("VA")
		objDropDownList.Items.Add("VT")
		objDropDownList.Items.Add("WA")
		objDropDownList.Items.Add("WV")
		objDropDownList.Items.Add("WI")
		objDropDownList.Items.Add("WY")

		' The remaining 49 entries mix codes and names. "AB " and "NT " keep a trailing space, so
		' code that compares the selected text must include it.
		objDropDownList.Items.Add("Outside USA")
		objDropDownList.Items.Add("AE")
		objDropDownList.Items.Add("AP")
		objDropDownList.Items.Add("FP")
		objDropDownList.Items.Add("AB ")
		objDropDownList.Items.Add("BC")
		objDropDownList.Items.Add("Guam")
		objDropDownList.Items.Add("MB")
		objDropDownList.Items.Add("NB")
		objDropDownList.Items.Add("NF")
		objDropDownList.Items.Add("NT ")
		objDropDownList.Items.Add("NS")
		objDropDownList.Items.Add("NU")
		objDropDownList.Items.Add("ON")
		objDropDownList.Items.Add("Puerto Rico")
		objDropDownList.Items.Add("PE")
		objDropDownList.Items.Add("QC")
		objDropDownList.Items.Add("SK")
		objDropDownList.Items.Add("Virgin Islands")
		objDropDownList.Items.Add("YT")
		objDropDownList.Items.Add("AG")
		objDropDownList.Items.Add("BN")
		objDropDownList.Items.Add("BS")
		objDropDownList.Items.Add("CH")
		objDropDownList.Items.Add("CL")
		objDropDownList.Items.Add("CM")
		objDropDownList.Items.Add("CP")
		objDropDownList.Items.Add("DF")
		objDropDownList.Items.Add("DU")
		objDropDownList.Items.Add("GR")
		objDropDownList.Items.Add("GT")
		objDropDownList.Items.Add("JA")
		objDropDownList.Items.Add("MC")
		objDropDownList.Items.Add("MR")
		objDropDownList.Items.Add("MX")
		objDropDownList.Items.Add("NA")
		objDropDownList.Items.Add("OA")
		objDropDownList.Items.Add("PU")
		objDropDownList.Items.Add("QE")
		objDropDownList.Items.Add("QR")
		objDropDownList.Items.Add("SI")
		objDropDownList.Items.Add("SL")
		objDropDownList.Items.Add("SO")
		objDropDownList.Items.Add("TB")
		objDropDownList.Items.Add("TL")
		objDropDownList.Items.Add("TM")
		objDropDownList.Items.Add("VE")
		objDropDownList.Items.Add("YU")
		objDropDownList.Items.Add("ZA")
	End Sub
End Class
