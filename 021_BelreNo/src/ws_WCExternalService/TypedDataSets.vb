Option Strict Off
Option Explicit On

''' <summary>
''' The typed DataSets that the service's methods return. The service sends each with its schema inline,
''' so the tables and columns are read from the answer; nothing in this program reads them by typed member.
''' </summary>
Namespace ws_WCExternalService

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsAffPro")>  _
    Partial Public Class dsAffPro
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsAffPro"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsAffiliations")>  _
    Partial Public Class dsAffiliations
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsAffiliations"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsProfileRelation")>  _
    Partial Public Class dsProfileRelation
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsProfileRelation"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsProfile_Districts")>  _
    Partial Public Class dsProfile_Districts
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsProfile_Districts"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsProfile_Officials")>  _
    Partial Public Class dsProfile_Officials
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsProfile_Officials"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsRelatedProfileList")>  _
    Partial Public Class dsRelatedProfileList
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsRelatedProfileList"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsRelationType")>  _
    Partial Public Class dsRelationType
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsRelationType"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsProfile")>  _
    Partial Public Class dsProfile
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsProfile"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsProfileNA")>  _
    Partial Public Class dsProfileNA
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsProfileNA"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsEventList")>  _
    Partial Public Class dsEventList
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsEventList"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

End Namespace
