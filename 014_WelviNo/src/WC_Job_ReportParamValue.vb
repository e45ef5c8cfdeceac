''' <summary>
''' Links one job to one report parameter value. ID and JobID carry the WC_DataStructure attribute,
''' while the parameter value object does not. That object starts as a new WC_ReportParameterValue,
''' so it is not Nothing until a caller sets it so. WC_Job.HasDateReportParameterValue reads its
''' ParameterType to spot Date parameters.
''' </summary>
Public Class WC_Job_ReportParamValue
    Inherits WC_DataStructureBase

#Region "DeclareVariables"
    Private mint_ID As Integer = 0
    Private mint_JobID As Integer = 0
    Private mobj_ReportParameterValue As New WC_ReportParameterValue
#End Region

#Region "Properties"
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property JobID As Integer
        Get
            Return mint_JobID
        End Get
        Set(value As Integer)
            mint_JobID = value
            OnPropertyChanged("JobID")
        End Set
    End Property

    Public Property ReportParameterValue() As WC_ReportParameterValue
        Get
            Return mobj_ReportParameterValue
        End Get
        Set(ByVal value As WC_ReportParameterValue)
            mobj_ReportParameterValue = value
            OnPropertyChanged("ReportParameterValue")
        End Set
    End Property

#End Region

End Class
