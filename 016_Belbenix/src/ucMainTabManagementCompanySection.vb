' Shows a management company's member and non-member unit counts and lets the user override its
' total portfolio units. The constructor stores the profile object and the unit figures. The Load
' handler fills the labels, defaults the total to the sum of both figures unless it is already
' overridden, then binds the override check box and the numeric box to the profile object. The
' check box handlers switch the numeric box between editable and locked, and IsDirty compares the
' focused control's bound values with the object's original values.
Imports System.Reflection
Imports TeltaTia

Public Class ucMainTabManagementCompanySection : Implements Belbenix.IProfileTypeUserControl

#Region "Member Variables"
    ''' <summary>
    ''' Profile object that the bindings read and write; ProfileId passes straight through to it.
    ''' </summary>
    Private mobj_VertAptAssoc_ProfileType_ManagementCompany As WC_VertAptAssoc_ProfileType_ManagementCompany
    ''' <summary>
    ''' Used as flags by the Load handler to choose between showing a unit total and the "[None]"
    ''' placeholder.
    ''' </summary>
    Private mbool_MembersExist As Integer = 0
    Private mbool_NonMembersExist As Integer = 0
    ''' <summary>
    ''' Unit totals supplied by the caller; their sum is the default portfolio total, e.g. 120
    ''' member and 30 non-member units give 150.
    ''' </summary>
    Private mint_TotalMemberUnits As Integer = 0
    Private mint_TotalNonMemberUnits As Integer = 0
#End Region

#Region "IProfileVerticalUserControl Custom Events"
    Public Event ProfileVerticalUserControlPropertyValueChanged(ByVal sender As Object, ByVal e As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventArgs) Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged

#End Region

#Region "Public Read\Write Properties"
    Public ReadOnly Property IsDirty() As Boolean Implements Belbenix.IProfileVerticalUserControl.IsDirty
        Get
            ' Only a focused TextBox or NumericUpDown is checked; any other focused control yields
            ' False.
            If TypeOf (Me.ActiveControl) Is TextBox OrElse TypeOf (Me.ActiveControl) Is NumericUpDown Then
                Dim ind As Object

                For Each ind In Me.ActiveControl.DataBindings
                    Dim bind As Binding = DirectCast(ind, Binding)
                    ' Reads the control's bound property by name through reflection and compares
                    ' it with the original value the profile object holds for the bound member;
                    ' the first mismatch returns True.
                    Dim prop As PropertyInfo = ActiveControl.GetType.GetProperty(bind.PropertyName)
                    If prop.GetValue(ActiveControl, Nothing) <> mobj_VertAptAssoc_ProfileType_ManagementCompany.GetObjectPropertyOriginalValue(bind.BindingMemberInfo.BindingMember) Then
                        Return True
                    End If
                Next
                Return False
            Else
                Return False
            End If
        End Get
    End Property
    Public Property ProfileId() As Integer Implements Belbenix.IProfileVerticalUserControl.ProfileId
        Get
            Return mobj_VertAptAssoc_ProfileType_ManagementCompany.ProfileId
        End Get
        Set(ByVal intVal As Integer)
            mobj_VertAptAssoc_ProfileType_ManagementCompany.ProfileId = intVal
        End Set
    End Property

#End Region

#Region "Constructors, Destructors"
    ''' <summary>
    ''' Only stores its arguments; labels and bindings are set up later in the Load handler, once
    ''' InitializeComponent has created the controls.
    ''' </summary>
    Public Sub New(ByRef vertAptAssoc_ProfileType_ManagementCompany As WC_VertAptAssoc_ProfileType_ManagementCompany, ByVal membersExist As Boolean, ByVal nonMembersExist As Integer, ByVal totalMemberUnits As Integer, ByVal totalNonMemberUnits As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        mobj_VertAptAssoc_ProfileType_ManagementCompany = vertAptAssoc_ProfileType_ManagementCompany
        mbool_MembersExist = membersExist
        mbool_NonMembersExist = nonMembersExist
        mint_TotalMemberUnits = totalMemberUnits
        mint_TotalNonMemberUnits = totalNonMemberUnits

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Private Methods, Functions and Events"
    Private Sub ucMainTabManagementCompanysSection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If mbool_MembersExist = True Then
            lblNumberUnitsMemberValue.Text = mint_TotalMemberUnits.ToString
            lblNumberUnitsMemberValue.Enabled = True
        Else
            lblNumberUnitsMemberValue.Text = "[None]"
            lblNumberUnitsMemberValue.Enabled = False
        End If
        If mbool_NonMembersExist = True Then
            lblNumberUnitsNonMemberValue.Text = mint_TotalNonMemberUnits.ToString
            lblNumberUnitsNonMemberValue.Enabled = True
        Else
            lblNumberUnitsNonMemberValue.Text = "[None]"
            lblNumberUnitsNonMemberValue.Enabled = False
        End If
        ' A stored override is kept; otherwise the total is recomputed from the two unit figures
        ' before binding.
        If Not mobj_VertAptAssoc_ProfileType_ManagementCompany.TotalUnitsInPortfolioOverridden Then
            mobj_VertAptAssoc_ProfileType_ManagementCompany.TotalUnitsInPortfolio = mint_TotalMemberUnits + mint_TotalNonMemberUnits
        End If
        ' Binding after the default is set lets the numeric box show it; OnPropertyChanged writes
        ' each change back to the profile object at once.
        chkOverride.DataBindings.Add("Checked", mobj_VertAptAssoc_ProfileType_ManagementCompany, "TotalUnitsInPortfolioOverridden", True, DataSourceUpdateMode.OnPropertyChanged)
        numTotalUnitsManaged.DataBindings.Add("Value", mobj_VertAptAssoc_ProfileType_ManagementCompany, "TotalUnitsInPortfolio", True, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Also runs when the binding sets Checked from the stored override flag, so the numeric box
    ''' starts in the matching state.
    ''' </summary>
    Private Sub chkOverride_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverride.CheckedChanged
        If chkOverride.Checked Then
            numTotalUnitsManaged.Enabled = True
            numTotalUnitsManaged.ReadOnly = False
        Else
            numTotalUnitsManaged.Enabled = False
            numTotalUnitsManaged.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking here also resets the box to the computed sum, which the binding then writes back
    ''' to TotalUnitsInPortfolio.
    ''' </summary>
    Private Sub chkOverride_Click(sender As Object, e As EventArgs) Handles chkOverride.Click
        If chkOverride.Checked Then
            numTotalUnitsManaged.Enabled = True
            numTotalUnitsManaged.ReadOnly = False
        Else
            numTotalUnitsManaged.Value = mint_TotalMemberUnits + mint_TotalNonMemberUnits
            numTotalUnitsManaged.Enabled = False
            numTotalUnitsManaged.ReadOnly = True
        End If
    End Sub
#End Region

#Region "Public Methods, Functions and Events"
    Private Sub GetData() Implements IProfileVerticalUserControl.GetData

    End Sub

    Private Sub RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData

    End Sub

    Private Sub Save() Implements IProfileVerticalUserControl.Save

    End Sub

#End Region

End Class
