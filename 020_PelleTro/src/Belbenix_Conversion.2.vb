Imports System.Collections.Generic
Imports System.Diagnostics
Imports BelreNo
Imports WelviNo
Imports BraraLin
Imports Belbenix_Ext
Imports PrisaLin
Imports System.Data.SqlClient
Imports System.ComponentModel.TypeConverter

Partial Public Class Belbenix_Conversion
	Inherits System.ComponentModel.Component


#Region " Component Designer generated code "

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		' MyClass.New runs this class's own parameterless constructor, so InitializeComponent has
		' already run before the component is added to the container.
		MyClass.New()

		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub

	''' <summary>
	''' DebuggerNonUserCode makes the debugger step over this designer code.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

	'Component overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Owned components are released only on an explicit Dispose. When called from a finalizer
		' (disposing False), they may already be collected and are left alone.
		If disposing Then
			' components stays Nothing unless the designer creates it, so it must be checked
			' before it is disposed.
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		' Base cleanup runs on both paths, after this class's own members are released.
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Component Designer

#End Region

	Private mstr_ConnectionString As String = ""

	''' <summary>
	'''         Key will be the Application table Name and the data will be the procname used to populate the
	''' table when data is temporary taken out of the table to retrieve primary key values, addresses, etc.
	''' </summary>
	' Declared once, in Belbenix_Conversion.3.vb: Private mary_TablesWithSpecificPopulationMethods As New System.Collections.ArrayList
	'A list of temporary variables Used to hold default values being passed
	''' <summary>
	''' Used as a temporary storage bucket for the first name of the
	''' contact.Used When the ApplicantName needed to be split apart
	''' into its components to determine Primary Keys
	''' </summary>
	Private mstr_FName As String = ""
	''' <summary>
	''' Used as a temporary storage bucket for the last name of the
	''' contact.Used When the ApplicantName needed to be split apart
	''' into its components to determine Primary Keys
	''' </summary>
	Private mstr_LName As String = ""
	''' <summary>
	''' Used as a temporary storage bucket for the middle initial of the
	''' contact.Used When the ApplicantName needed to be split apart
	''' into its components to determine Primary Keys
	''' </summary>
	Private mstr_MI As String = ""
	''' <summary>
	''' Used as a temporary storage bucket for the prefix of the
	''' contact.Used When the ApplicantName needed to be split apart
	''' into its components to determine Primary Keys
	''' </summary>
	Private mstr_Prefix As String = ""
	''' <summary>
	''' Used as a temporary storage bucket for the suffix of the
	''' contact.Used When the ApplicantName needed to be split apart
	''' into its components to determine Primary Keys
	''' </summary>
	Private mstr_Suffix As String = ""
	''' <summary>
	''' Used as a temporary storage bucket for the report name of the
	''' incoming record.Used When the BatchID is to be determined from
	''' the report name of the record types that come with a report name
	''' </summary>
	Private mstr_ReportName As String = ""

	Private mstr_ASF As String = ""
End Class
