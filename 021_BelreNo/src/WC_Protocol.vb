Namespace Global.WelviNo

    ''' <summary>
    ''' Numbers of lookup rows that SQL text names in code (the owner profile type manager's
    ''' relation and profile-type filters).
    ''' </summary>
    Public Class WC_Protocol

        Public Class WC_DataStructureEnumerations

            ''' <summary>
            ''' RelationType rows as stored from the owner's side; the property listing expansion
            ''' reads the owner relation back as InvRelationTypeID 9.
            ''' </summary>
            Public Enum WC_RelationTypeId As Integer
                LandlordTenantRelation = 9
            End Enum

            ''' <summary>
            ''' Profile types (WC_ProfileType.VerticalProfileType numbers).
            ''' </summary>
            Public Enum WC_ProfileTypeId As Integer
                [Property] = WC_ProfileType.VerticalProfileType.Properties
            End Enum

        End Class

    End Class

End Namespace
