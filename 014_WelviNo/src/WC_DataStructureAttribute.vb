''' <summary>
''' Custom attribute holding one Boolean, set only through the constructor and read back through
''' PropertyRequiresDatabasePersistence; since its usage flags include AttributeTargets.All, it can
''' be placed on any kind of target.
''' </summary>
<AttributeUsage((AttributeTargets.Class Or (AttributeTargets.All Or AttributeTargets.Struct)))> _
Public Class WC_DataStructureAttribute
    Inherits System.Attribute
    Private mbol_PropertyRequiresDatabasePersistence As Boolean = false
    
    Public ReadOnly Property PropertyRequiresDatabasePersistence() As Boolean
        Get
            Return mbol_PropertyRequiresDatabasePersistence
        End Get
    End Property
    
    Public Sub New(ByVal PropertyRequiresDatabasePersistence As Boolean)
        MyBase.New
        mbol_PropertyRequiresDatabasePersistence = PropertyRequiresDatabasePersistence
    End Sub
End Class
