Partial Public Class frmPostTransactions
  Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

  Public Sub New()
    ' MyBase.New must come first. Field initializers such as mobj_AP run after it and before
    ' InitializeComponent, so they already exist when the controls are built.
    MyBase.New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Managed members may be released only on an explicit Dispose. On the finalizer path,
    ' disposing is False and those objects may already have been finalized.
    If disposing Then
      ' components stays Nothing when the designer adds no component needing a container, so the
      ' check avoids a NullReferenceException.
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' Runs on both paths so the base form always releases its window handle. It comes last so the
    ' base is cleaned up after this form's own resources.
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer.

#End Region

#Region "form variables"

  ''' <summary>
  ''' A new instance is created for every form, so no state is shared between open copies of this
  ''' screen.
  ''' </summary>
  Private mobj_AP As New IG_AccountingPackages

  ''' <summary>
  ''' These flags start False on every new form instance.
  ''' </summary>
  Private mbol_NeedsBlankCheck As Boolean = False
  Private mbol_JournalEntiresCreated As Boolean = False
  Private mbol_TransactionsPosted As Boolean = False
#End Region

End Class
