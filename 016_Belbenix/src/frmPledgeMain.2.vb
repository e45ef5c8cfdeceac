Option Strict On
Imports System.Web
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports Xceed.Grid.Collections
Imports Belbenix.Support


Partial Public Class frmPledgeMain
    Inherits WC_WindowsForm


#Region "  Declarations  "

    ''' <summary>
    ''' Untyped list, so with Option Strict On every element read back must be cast to its real type
    ''' explicitly.
    ''' </summary>
    Dim mary_PledgeIDs As New ArrayList
    ''' <summary>
    ''' Decimal keeps money sums exact in base ten, so 0.10 + 0.20 gives exactly 0.30, where Double
    ''' would not.
    ''' </summary>
    Dim mdec_TotalPaid As Decimal = 0

#End Region

    ''' <summary>
    ''' Collects the pledges to show (as frmTasksMain.AddTaskID does); they are loaded when the form loads.
    ''' </summary>
    Public Sub AddPledgeID(ByVal PledgeID As Integer)
        mary_PledgeIDs.Add(PledgeID)
    End Sub

    Public Sub New()
        ' The base form must be built before InitializeComponent creates and wires the controls
        ' declared below.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from a finalizer; other managed objects must only be
        ' touched when it is True.
        If disposing Then
            ' components is Nothing when the designer added nothing that needs it, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
