' Declares the form's controls as WithEvents fields: a related-profile grid, member-relation check
' boxes, SQL and Excel actions, menu items, a criteria-wizard tab with its own grid, and an
' advanced SQL tab. Nothing here creates or sets up these objects, so each field stays Nothing
' until other code of the partial class assigns it. Because they are WithEvents, any Handles
' clause in the class follows whatever object the field holds at the time, and reassigning a field
' moves those handlers to the new object.
Imports Xceed.Grid
Imports Xceed.Grid.Editors

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    Public WithEvents cmdAddRelatedProfiles As Button
    Public WithEvents dgRelatedProfiles As GridControl
    ''' <summary>
    ''' Fully qualified so the name cannot resolve to another DataRow type imported elsewhere in the
    ''' project.
    ''' </summary>
    Public WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Public WithEvents ColumnManagerRow3 As ColumnManagerRow
    Public WithEvents Label28 As Label
    ''' <summary>
    ''' The column, template-row cell and column-manager cell fields come in matching ProfileId and
    ''' ASF pairs, one of each per grid column.
    ''' </summary>
    Public WithEvents colProfileId1 As DataBoundColumn
    Public WithEvents colASF1 As DataBoundColumn
    Public WithEvents celldataRowTemplate3ProfileId As DataCell
    Public WithEvents celldataRowTemplate3ASF As DataCell
    Public WithEvents DsProfileLookup1 As dsProfileLookup
    Public WithEvents cellColumnManagerRow3ProfileId As ColumnManagerCell
    Public WithEvents cellColumnManagerRow3ASF As ColumnManagerCell
    Public WithEvents TabControl2 As TabControl
    Public WithEvents TabPage10 As TabPage
    Public WithEvents TabPage11 As TabPage
    Public WithEvents chkIncludeRelatedProfiles As CheckBox
    Public WithEvents TabPage12 As TabPage
    ''' <summary>
    ''' Each must and must-not pair is two separate check boxes, so any exclusion between them rests
    ''' with the handlers.
    ''' </summary>
    Public WithEvents chkProfileMustNOTBeRelatedToAMember As CheckBox
    Public WithEvents chkProfileMustBeRelatedToAMember As CheckBox
    Public WithEvents Label29 As Label
    Public WithEvents chkProfileMustNOTReceiveCommunicationFromAMember As CheckBox
    Public WithEvents chkProfileMustReceiveCommunicationFromAMember As CheckBox
    Public WithEvents chkProfileMustNOTBeMainContactOfAMember As CheckBox
    Public WithEvents chkProfileMustBeMainContactOfAMember As CheckBox
    Public WithEvents GetSQLToolStripMenuItem As ToolStripMenuItem
    Public WithEvents chkAllowOrDisallowRelatedMemberInResults As CheckBox
    Public WithEvents cmdExcelExport As Button
    Public WithEvents lnkViewSQL As LinkLabel
    Public WithEvents MenuItem12 As MenuItem
    Public WithEvents MenuItem14 As MenuItem
    Public WithEvents MenuItem15 As MenuItem
    Public WithEvents MenuItem16 As MenuItem
    Public WithEvents MenuItem17 As MenuItem
    Public WithEvents tpCapWiz As TabPage
    Public WithEvents Label30 As Label
    Public WithEvents ddCapWizFields As ComboBox
    Public WithEvents ddCapWizValues As ComboBox
    Public WithEvents ddCapWizExpression As ComboBox
    Public WithEvents cmdCapWizRemove As Button
    Public WithEvents cmdCapWizAdd As Button
    Public WithEvents dgCapWizCriteria As GridControl
    ''' <summary>
    ''' Four criteria columns but only three ComboBoxEditor fields are declared, so one column has
    ''' no editor field here.
    ''' </summary>
    Public WithEvents Column9 As Column
    Public WithEvents ComboBoxEditor4 As ComboBoxEditor
    Public WithEvents Column10 As Column
    Public WithEvents ComboBoxEditor5 As ComboBoxEditor
    Public WithEvents Column11 As Column
    Public WithEvents Column12 As Column
    Public WithEvents ComboBoxEditor6 As ComboBoxEditor
    ''' <summary>
    ''' DataCell1 to DataCell4 and ColumnManagerCell1 to ColumnManagerCell4 give one data cell and
    ''' one header cell for each of Column9 to Column12.
    ''' </summary>
    Public WithEvents DataRow1 As Xceed.Grid.DataRow
    Public WithEvents DataCell1 As DataCell
    Public WithEvents DataCell2 As DataCell
    Public WithEvents DataCell3 As DataCell
    Public WithEvents DataCell4 As DataCell
    Public WithEvents ColumnManagerRow4 As ColumnManagerRow
    Public WithEvents ColumnManagerCell1 As ColumnManagerCell
    Public WithEvents ColumnManagerCell2 As ColumnManagerCell
    Public WithEvents ColumnManagerCell3 As ColumnManagerCell
    Public WithEvents ColumnManagerCell4 As ColumnManagerCell
    Public WithEvents tpAdvanced As TabPage
    ''' <summary>
    ''' Free-text SQL entry on the advanced tab.
    ''' </summary>
    Public WithEvents txtAdvancedSQL As TextBox
    Public WithEvents Label31 As Label
    Public WithEvents chkInactiveBilling As CheckBox
End Class
