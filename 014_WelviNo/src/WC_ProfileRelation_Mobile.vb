' Extends WC_ProfileRelation with a WC_Profile_Mobile for the related side, held apart from the
' inherited RelatedProfile; its setter raises no change notification.
Imports System

<Serializable>
Public Class WC_ProfileRelation_Mobile
    Inherits WC_ProfileRelation

    Private mobj_RelatedProfileMobile As WC_Profile_Mobile

    Public Sub New()

    End Sub
    Public Property RelatedProfileMobile As WC_Profile_Mobile
        Get
            Return mobj_RelatedProfileMobile
        End Get
        Set(value As WC_Profile_Mobile)
            mobj_RelatedProfileMobile = value
        End Set
    End Property
End Class
