' Partial declaration of a form derived from WC_WindowsForm that holds its designer-declared
' controls and the private state fields shared by the rest of the class.
Imports TeltaTia
Imports System.ComponentModel

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents tblAffCodeMain As TableLayoutPanel
    Friend WithEvents tblAffCodeAddRemove As TableLayoutPanel
    Friend WithEvents trvSelectedAffCodes As TreeView
    Friend WithEvents membershipLevelIndicator As ucOrgIndMemberIndicator
    Friend WithEvents lblMembershipLevel As Label
    Friend WithEvents cbMembershipLevel As ComboBox
    Friend WithEvents tpVoterVoice As TabPage

#Region "Fields"

    Private _tabUserControl As UserControl
    Private _mainUserControl As UserControl
    Private mobj_FadeEndTime As DateTime
    Private mobj_FadeLabelstartColor As Color
    ''' <summary>
    ''' Nullable, so the field stays Nothing until a color is stored, which keeps "unset" apart from
    ''' any real color.
    ''' </summary>
    Private mobj_chkMemberEnabledColor As Color?
    Private mobj_linkEnabledColor As Color?
    Private mbol_SaveSucceeded As Boolean
    Private mbol_SaveCanceled As Boolean
    Private mobj_WatchedTables As List(Of DataTable)
    ''' <summary>
    ''' Signed 16-bit, so unlike a Color's Byte channels these can hold negative values.
    ''' </summary>
    Private mint_rDistance As Int16
    Private mint_gDistance As Int16
    Private mint_bDistance As Int16

    Private _lastSelectedSelectedNode As TreeNode
    Private _lastSelectedSelectedAvailableAffCodeNode As TreeNode

    Private _membershipLevels As List(Of WC_MembershipLevel)
    ''' <summary>
    ''' Stays Nothing until a load time is assigned, so no default date is mistaken for a real load.
    ''' </summary>
    Private _membershipLevelsLastLoaded As DateTime?


    Private mobj_HbaDetailUserControl As ucHbaProfile
    Private mobj_HbaHotZoneUserControl As ucHbaHotZone

#End Region

End Class
