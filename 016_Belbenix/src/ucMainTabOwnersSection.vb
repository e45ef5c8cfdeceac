''' <summary>
''' Shows how many units members and non-members own and lets the user either accept a portfolio
''' total equal to their sum or override it by hand. The owner object passed to the constructor is
''' shared state: Load writes the computed total into it unless the override flag is set, then binds
''' the override checkbox and the total box to it, so each edit is written back at once. Clearing
''' the override by clicking restores the sum, and IsDirty compares the focused control against the
''' object's original values.
''' </summary>
Public Class ucMainTabOwnersSection
    Implements Belbenix.IProfileTypeUserControl
    Private mobj_VertAptAssoc_ProfileType_Owner As WelviNo.WC_VertAptAssoc_ProfileType_Owner
    ''' <summary>
    ''' Held as Integer: a Boolean True assigned here becomes -1 and False becomes 0, which is why
    ''' Load tests for -1.
    ''' </summary>
    Private mbool_MembersExist As Integer = 0
    ''' <summary>
    ''' Assigned straight from an Integer argument, so only a caller passing -1 makes the non-member
    ''' count display.
    ''' </summary>
    Private mbool_NonMembersExist As Integer = 0
    Private mint_TotalMemberUnits As Integer = 0
    Private mint_TotalNonMemberUnits As Integer = 0

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged
    ''' <summary>
    ''' Only the focused control is checked, and only when it is a TextBox or NumericUpDown; edits
    ''' already moved off another control are not reported here.
    ''' </summary>
    Public ReadOnly Property IsDirty As Boolean Implements Belbenix.IProfileVerticalUserControl.IsDirty
        Get
            If TypeOf Me.ActiveControl Is TextBox OrElse TypeOf Me.ActiveControl Is NumericUpDown Then
                For Each dataBinding As Binding In Me.ActiveControl.DataBindings
                    Dim propertyInfo As Reflection.PropertyInfo = Me.ActiveControl.GetType.GetProperty(dataBinding.PropertyName)
                    ' Reads the control's bound property by reflection and compares it with the
                    ' original value the owner object keeps for the bound member.
                    If propertyInfo.GetValue(Me.ActiveControl, Nothing) <> mobj_VertAptAssoc_ProfileType_Owner.GetObjectPropertyOriginalValue(dataBinding.BindingMemberInfo.BindingMember) Then
                        Return True
                    End If
                Next
            End If
            Return False
        End Get
    End Property
    Public Property ProfileId As Integer Implements Belbenix.IProfileUserControl.ProfileId
        Get
            Return mobj_VertAptAssoc_ProfileType_Owner.ProfileId
        End Get
        Set(value As Integer)
            mobj_VertAptAssoc_ProfileType_Owner.ProfileId = value
        End Set
    End Property


    Public Sub New(ByRef vertAptAssoc_ProfileType_Owner As WelviNo.WC_VertAptAssoc_ProfileType_Owner, membersExist As Boolean, nonMembersExist As Integer, totalMemberUnits As Integer, totalNonMemberUnits As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mobj_VertAptAssoc_ProfileType_Owner = vertAptAssoc_ProfileType_Owner
        mbool_MembersExist = membersExist
        mbool_NonMembersExist = nonMembersExist
        mint_TotalMemberUnits = totalMemberUnits
        mint_TotalNonMemberUnits = totalNonMemberUnits
    End Sub
    Private Sub ucMainTabOwnersSection_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If mbool_MembersExist = -1 Then
            lblNumberUnitsMemberValue.Text = mint_TotalMemberUnits.ToString
            lblNumberUnitsMemberValue.Enabled = True
        Else
            lblNumberUnitsMemberValue.Text = "[None]"
            lblNumberUnitsMemberValue.Enabled = False
        End If
        If mbool_NonMembersExist = -1 Then
            lblNumberUnitsNonMemberValue.Text = mint_TotalNonMemberUnits.ToString
            lblNumberUnitsNonMemberValue.Enabled = True
        Else
            lblNumberUnitsNonMemberValue.Text = "[None]"
            lblNumberUnitsNonMemberValue.Enabled = False
        End If

        ' When not overridden, the total is recomputed from the counts, e.g. 12 member units plus
        ' 8 non-member units gives 20; this happens before binding so the box shows it.
        If Not mobj_VertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverridden Then
            mobj_VertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolio = mint_TotalMemberUnits + mint_TotalNonMemberUnits
        End If

        ' OnPropertyChanged pushes every change to the owner object immediately, not only when the
        ' control loses focus.
        chkOverride.DataBindings.Add("Checked", mobj_VertAptAssoc_ProfileType_Owner, "TotalUnitsInPortfolioOverridden", True, DataSourceUpdateMode.OnPropertyChanged)
        numTotalUnitsOwned.DataBindings.Add("Value", mobj_VertAptAssoc_ProfileType_Owner, "TotalUnitsInPortfolio", True, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Also runs when the binding sets Checked from the loaded override flag, so the box's
    ''' editability follows the stored state.
    ''' </summary>
    Private Sub chkOverride_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverride.CheckedChanged
        If chkOverride.Checked Then
            numTotalUnitsOwned.Enabled = True
            numTotalUnitsOwned.ReadOnly = False
        Else
            numTotalUnitsOwned.Enabled = False
            numTotalUnitsOwned.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Reads Checked after the click has toggled it; unchecking here also resets the total to the
    ''' computed sum, which the binding writes back to the owner object.
    ''' </summary>
    Private Sub chkOverride_Click(sender As Object, e As EventArgs) Handles chkOverride.Click
        If chkOverride.Checked Then
            numTotalUnitsOwned.Enabled = True
            numTotalUnitsOwned.ReadOnly = False
        Else
            numTotalUnitsOwned.Value = mint_TotalMemberUnits + mint_TotalNonMemberUnits
            numTotalUnitsOwned.Enabled = False
            numTotalUnitsOwned.ReadOnly = True
        End If
    End Sub

    Private Sub IProfileVerticalUserControl_GetData() Implements IProfileVerticalUserControl.GetData

    End Sub


    Private Sub IProfileVerticalUserControl_RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData
    End Sub

    Private Sub IProfileVerticalUserControl_Save() Implements IProfileVerticalUserControl.Save

    End Sub

End Class
