''' <summary>
''' Numbers of lookup rows that SQL text names in code.
''' </summary>
Public Class WC_EnumHelper

    ''' <summary>
    ''' RelationType rows, as profile relations store them from the organisation's side. The
    ''' property listing expansion reads the same numbers back as InvRelationTypeID.
    ''' </summary>
    Public Enum WC_ProfileRelationType As Integer
        Managed_Property = 11
    End Enum

    ''' <summary>
    ''' Profile types of the apartment association vertical (WC_ProfileType.VerticalProfileType).
    ''' </summary>
    Public Enum WC_ProfileType As Integer
        VertApt_Property_LessorProperties = WelviNo.WC_ProfileType.VerticalProfileType.Properties
    End Enum

End Class
