''' <summary>
''' The header texts of the apartment association maintenance screens (their resource "ViewModel"):
''' the singular name of what each list holds. The rows themselves are loaded by the screens'
''' code through the web API client.
''' </summary>
Public Class WC_VertAptAssoc_OtherAssociationViewModel

    Public ReadOnly Property OtherAssociationSingluar As String
        Get
            Return "Other Association"
        End Get
    End Property

End Class

''' <summary>
''' See WC_VertAptAssoc_OtherAssociationViewModel (ucVertAptAssoc_ProfileDesignation's "ViewModel").
''' </summary>
Public Class WC_VertAptAssoc_ProfileDesignationViewModel

    Public ReadOnly Property ProfileDesignationSingluar As String
        Get
            Return "Profile Designation"
        End Get
    End Property

End Class
