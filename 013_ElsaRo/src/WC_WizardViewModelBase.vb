' Abstract base for wizard view models: it keeps an ordered page collection, the current page
' index, the current page and an optional summary page. NextPage and BackPage check both the index
' bounds and the subclass's CanNext/CanBack. They then take the target index from NextSlideNumber
' or PreviousSlideNumber, and UpdateCurrentWizardPage turns that index into a page and runs the
' new-page hook. The setters raise change notifications for dependent properties so bound
' navigation buttons re-evaluate. The index must be set before UpdateCurrentWizardPage runs,
' because that method only reads the stored index.
Imports WelviNo
Imports BeltaNo


Public MustInherit Class WC_WizardViewModelBase
    Inherits ElsaRo.WC_ViewModelBase


    Protected Sub New()


    End Sub


#Region "Abstract Functions"

    ''' <summary>
    ''' Subclass rules that apply on top of the bounds checks in NextPage and BackPage; the setters
    ''' below announce them whenever the index or page changes.
    ''' </summary>
    Public MustOverride ReadOnly Property CanNext() As Boolean
    Public MustOverride ReadOnly Property CanBack() As Boolean
    Public MustOverride ReadOnly Property CanFinish() As Boolean


    ''' <summary>
    ''' The returned index need not be adjacent to the current one. However, it must be a valid
    ''' position in WizardControlCollection, because UpdateCurrentWizardPage indexes the collection
    ''' without a range check.
    ''' </summary>
    Public MustOverride ReadOnly Property NextSlideNumber() As Integer
    Public MustOverride ReadOnly Property PreviousSlideNumber() As Integer

    Public MustOverride Sub FinishCommand()
    Public MustOverride ReadOnly Property FinishCommandPreExecutionConfirmationMessage As String
    Public MustOverride ReadOnly Property FinishCommandExecutedConfirmationMessage As String

#End Region

#Region "Wizard Control Methods"

    Public Sub NextPage()
        ' `And` does not short-circuit, so CanNext is evaluated even at the last page. With 3
        ' pages and index 1, the bounds check passes (1 < 2); at index 2 it fails and nothing
        ' changes.
        If WizardPageCanGoNext() And CanNext() = True Then
            WizardCurrentPageIndex = NextSlideNumber
            UpdateCurrentWizardPage()
        End If
    End Sub

    Public Sub BackPage()
        ' At index 0 the bounds check fails, so going back from the first page never moves.
        If WizardPageCanGoBack() And CanBack() = True Then
            WizardCurrentPageIndex = PreviousSlideNumber
            UpdateCurrentWizardPage()
        End If
    End Sub
    Public Sub UpdateCurrentWizardPage()
        ' The page is looked up from the stored index, and the hook runs afterwards so overrides
        ' see the new current page.
        WizardCurrentPage = mobj_WizardControlCollection(mint_WizardCurrentPageIndex)
        WizardOnNewPageCommand()
    End Sub
    Public Sub StartPage()
        ' With an empty collection the current page and index are left as they were.
        If WizardPagesCount > 0 Then
            WizardCurrentPageIndex = 0
            UpdateCurrentWizardPage()
        End If
    End Sub
    Public Sub SummaryPage()
        ' Only the current page changes here; the index keeps its last value, so the bounds checks
        ' still answer for the last numbered page.
        If WizardHasSummaryPage() Then
            WizardCurrentPage = WizardSummaryPage
            WizardOnSummaryPageCommand()
        End If
    End Sub
    ''' <summary>
    ''' Empty hooks that subclasses may override to react to page changes or to finishing from the
    ''' summary page.
    ''' </summary>
    Public Overridable Sub WizardOnNewPageCommand()

    End Sub
    Public Overridable Sub SummaryFinishCommand()

    End Sub
    Public Overridable Sub WizardOnSummaryPageCommand()

    End Sub
    Public Overridable ReadOnly Property SummaryCanFinish As Boolean
        Get
            ' By default finishing from the summary is allowed only while the summary page is the
            ' current page.
            Return WizardIsOnSummaryPage()
        End Get

    End Property

#End Region


#Region "Properties"


    Private mint_WizardCurrentPageIndex As Integer = 0
    Public Property WizardCurrentPageIndex() As Integer
        Get
            Return mint_WizardCurrentPageIndex
        End Get
        Set(ByVal Value As Integer)
            ' Setting the index does not change WizardCurrentPage; the notifications only tell
            ' bindings to re-read the dependent values.
            mint_WizardCurrentPageIndex = Value
            OnPropertyChanged("WizardCurrentPageIndex")
            OnPropertyChanged("WizardCurrentPage")
            OnPropertyChanged("CanNext")
            OnPropertyChanged("CanBack")
            OnPropertyChanged("CanFinish")
            OnPropertyChanged("SummaryCanFinish")

        End Set
    End Property
    ''' <summary>
    ''' Replacing the collection does not reset the index or the current page.
    ''' </summary>
    Private mobj_WizardControlCollection As New WC_ObservableCollection(Of WC_WizardPage)
    Public Property WizardControlCollection() As WC_ObservableCollection(Of WC_WizardPage)
        Get
            Return mobj_WizardControlCollection
        End Get
        Set(ByVal Value As WC_ObservableCollection(Of WC_WizardPage))
            mobj_WizardControlCollection = Value
            OnPropertyChanged("WizardControlCollection")
        End Set
    End Property
    ''' <summary>
    ''' Only the WizardSummaryPage setter changes this flag: it becomes true for any non-null page
    ''' and false for Nothing.
    ''' </summary>
    Dim mbol_HasSummaryPage As Boolean = False
    Public ReadOnly Property WizardHasSummaryPage() As Boolean
        Get
            Return mbol_HasSummaryPage
        End Get
    End Property
    Private mobj_WizardSummaryPage As New WC_WizardPage
    Public Property WizardSummaryPage() As WC_WizardPage
        Get
            Return mobj_WizardSummaryPage
        End Get
        Set(ByVal Value As WC_WizardPage)
            mobj_WizardSummaryPage = Value
            If Value Is Nothing Then
                mbol_HasSummaryPage = False
            Else
                mbol_HasSummaryPage = True
            End If
            OnPropertyChanged("WizardHasSummaryPage")
            OnPropertyChanged("WizardSummaryPage")

        End Set
    End Property
    ''' <summary>
    ''' Starts as a separate new page, so before any navigation it is not the summary page unless
    ''' Equals treats the two pages as equal.
    ''' </summary>
    Private mobj_WizardCurrentPage As New WC_WizardPage
    Public Property WizardCurrentPage() As WC_WizardPage
        Get
            Return mobj_WizardCurrentPage
        End Get
        Set(ByVal Value As WC_WizardPage)
            mobj_WizardCurrentPage = Value
            OnPropertyChanged("WizardCurrentPage")
            OnPropertyChanged("WizardCurrentPageIndex")
            OnPropertyChanged("CanNext")
            OnPropertyChanged("CanBack")
            OnPropertyChanged("CanFinish")
            OnPropertyChanged("SummaryCanFinish")

        End Set
    End Property

    Public ReadOnly Property WizardPagesCount() As Integer
        Get
            ' With no pages this is 0, so the last-page index used below becomes -1.
            Return WizardControlCollection.Count
        End Get
    End Property

    Private mstr_WizardInformationMessage As String = ""
    Public Property WizardInformationMessage() As String
        Get
            Return mstr_WizardInformationMessage
        End Get
        Set(ByVal value As String)

            mstr_WizardInformationMessage = value
            OnPropertyChanged("WizardInformationMessage")

        End Set
    End Property

    Public Function WizardPageCanGoNext() As Boolean
        Dim bol_Can As Boolean
        ' With 4 pages, index 2 passes (2 < 3) but index 3 does not, so the last page never allows
        ' Next.
        If mint_WizardCurrentPageIndex < WizardPagesCount - 1 Then
            bol_Can = True
        Else
            bol_Can = False
        End If
        Return bol_Can

    End Function
    Public Function WizardPageCanGoBack() As Boolean
        Dim bol_Can As Boolean
        If mint_WizardCurrentPageIndex > 0 Then
            bol_Can = True
        Else
            bol_Can = False
        End If
        Return bol_Can

    End Function
    Public Function WizardIsOnLastPage() As Boolean
        Dim bol_Can As Boolean
        ' With an empty collection this compares against -1, so index 0 does not count as the last
        ' page.
        If mint_WizardCurrentPageIndex = WizardPagesCount - 1 Then
            bol_Can = True
        Else
            bol_Can = False
        End If
        Return bol_Can

    End Function
    Public ReadOnly Property WizardIsOnSummaryPage() As Boolean
        Get
            ' Uses the page's Equals rather than the index, because the summary page is not part
            ' of the numbered collection.
            Return WizardCurrentPage.Equals(WizardSummaryPage)
        End Get
    End Property
    Public Function WizardIsOnFirstPage() As Boolean
        Dim bol_Can As Boolean
        If mint_WizardCurrentPageIndex = 0 Then
            bol_Can = True
        Else
            bol_Can = False
        End If
        Return bol_Can

    End Function

    ''' <summary>
    ''' Only stores the value and notifies; nothing in this class reads it.
    ''' </summary>
    Private mbol_IsLoading As Boolean = False
    Public Property IsLoading() As Boolean
        Get
            Return mbol_IsLoading
        End Get
        Set(ByVal value As Boolean)

            mbol_IsLoading = value
            OnPropertyChanged("IsLoading")

        End Set
    End Property

    ''' <summary>
    ''' These help-text properties hold display values for bindings and raise a notification on
    ''' every set, even when the value does not change.
    ''' </summary>
    Private mstr_VideoHelpKeyword As String = String.Empty
    Public Property VideoHelpKeyword() As String
        Get
            Return mstr_VideoHelpKeyword
        End Get
        Set(ByVal value As String)

            mstr_VideoHelpKeyword = value
            OnPropertyChanged("VideoHelpKeyword")

        End Set
    End Property

    Private mstr_InformationHelpText As String = String.Empty
    Public Property InformationHelpText() As String
        Get
            Return mstr_InformationHelpText
        End Get
        Set(ByVal value As String)

            mstr_InformationHelpText = value
            OnPropertyChanged("InformationHelpText")

        End Set
    End Property

    Private mstr_HelpButtonText As String = String.Empty
    Public Property HelpButtonText() As String
        Get
            Return mstr_HelpButtonText
        End Get
        Set(ByVal value As String)

            mstr_HelpButtonText = value
            OnPropertyChanged("HelpButtonText")

        End Set
    End Property

#End Region

End Class
