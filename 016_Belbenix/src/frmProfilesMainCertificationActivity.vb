' Declares the disposal logic and the form-level state of a Windows Forms form: a profile id,
' lists of certification types, profile certifications, requirements, CE certification activities,
' CE credit types and activity sources, BindingSources for several of them, sort settings for
' three grids, and ErrorProviders. These fields are only declared here; none is filled or bound in
' this file.
Imports System.ComponentModel

Imports WelviNo
Imports TeltaTia

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProfilesMainCertificationActivity
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the components container
        ' throws.
        Try
            ' The container is disposed only when disposing is True, meaning Dispose was called
            ' explicitly; components stays Nothing if no designer component was ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Private Declarations"
    Private mint_ProfileId As Integer

    Private mlst_CertificationTypeDataRows As List(Of CertificationTypeDataRow)

    Private mlst_CertificationTypes As List(Of WC_CertificationType)
    Private mlst_CertificationTypesForDropdowns As List(Of WC_CertificationType)
    Private bsCertificationTypesForDropdowns As BindingSource

    Private mlst_ProfileCertifications As List(Of WC_ProfileCertificationType)

    Private mlst_CertificationRequirements As List(Of WC_CertificationRequirement)
    ''' <summary>
    ''' WithEvents lets handlers attach to this BindingSource's events through Handles clauses.
    ''' </summary>
    Friend WithEvents bsCertificationRequirements As BindingSource

    Private mlst_CEUCertificationActivities As List(Of TeltaTia.WC_CertificationActivity)
    Friend WithEvents bsCEUCertificationActivities As BindingSource
    Private mobj_CertificationActivityBeingEdited As TeltaTia.WC_CertificationActivity

    Private mlst_CECreditTypes As List(Of TeltaTia.WC_CE_CreditType)
    Private mlst_CECreditTypesForDropdowns As List(Of TeltaTia.WC_CE_CreditType)
    Friend WithEvents bsCE_CreditTypes As BindingSource
    Private mlst_CertificationActivitySources As List(Of WC_CertificationActivitySource)
    Private mlst_CertificationActivitySourcesForDropdowns As List(Of WC_CertificationActivitySource)
    Private bsCertificationActivitySources As BindingSource

    ''' <summary>
    ''' Each grid keeps its own pair of property name and ListSortDirection. Dim at class level
    ''' makes these fields Private.
    ''' </summary>
    Dim mstr_dgProfileCertificationSortPropertyName As String
    Dim mint_dgProfileCertificationSortDirection As ListSortDirection

    Dim mstr_dgCertificationRequirementSortPropertyName As String
    Dim mint_dgCertificationRequirementSortDirection As ListSortDirection

    Dim mstr_dgCEUCertificationActivitiesSortPropertyName As String
    Dim mint_dgCEUCertificationActivitiesSortDirection As ListSortDirection

    Private mobj_CEUCertificationTypeTypeErrorProvider As ErrorProvider
    Private mobj_CertificationStartErrorProvidor As ErrorProvider
    Private mobj_CEUActivitySourceErrorProvider As ErrorProvider
    Private mobj_CECreditTypeErrorProvider As ErrorProvider
    Private mobj_CEUsErrorProvider As ErrorProvider

#End Region

End Class
