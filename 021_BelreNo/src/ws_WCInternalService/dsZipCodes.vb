Option Strict Off
Option Explicit On

''' <summary>
''' The typed DataSets that the service's methods return. The service sends each with its schema inline,
''' so the tables and columns are read from the answer; nothing in this program reads them by typed member.
''' </summary>
Namespace ws_WCInternalService

    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsZipCodes")>  _
    Partial Public Class dsZipCodes
        Inherits Global.System.Data.DataSet

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsZipCodes"
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

End Namespace
