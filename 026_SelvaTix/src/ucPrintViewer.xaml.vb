'************************************************************************************
' User control to implement a document viewer. 
'************************************************************************************
Partial Public Class ucPrintViewer

    Public Sub New()

        ' Created before InitializeComponent so Document already holds an empty FixedDocument
        ' while the markup loads, instead of Nothing.
        mobj_Document = New System.Windows.Documents.FixedDocument

        Me.InitializeComponent()

    End Sub

#Region "Properties"

    Private mobj_Document As System.Windows.Documents.FixedDocument

    ''' <summary>
    ''' A Fixed Document to be displayed.
    ''' </summary>
    Public Property Document() As System.Windows.Documents.FixedDocument
        Get
            Return Me.mobj_Document
        End Get
        Set(ByVal value As System.Windows.Documents.FixedDocument)
            ' The setter only swaps the reference and raises no change notification here, so the
            ' new document is not pushed to anything by this call.
            Me.mobj_Document = value
        End Set
    End Property
#End Region


End Class
