''' <summary>
''' A marker attribute with no members, allowed on any target, so applying it conveys information
''' only by being present.
''' </summary>
<AttributeUsage(AttributeTargets.All)>
Public Class WC_GatewayMethodOutputsXMLAttribute
    Inherits Attribute

End Class
