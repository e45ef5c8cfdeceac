''' <summary>
''' Holds a name paired with four untyped values, with no behaviour beyond storing them. Constructor
''' overloads fill the values left to right, and any value not passed stays Nothing. Because the
''' class derives directly from WC_DataStructureBase, WC_ObservableCollection recognises it and sets
''' its ObjectCollectionState to Added or Removed as it enters or leaves that collection.
''' </summary>
Public Class WC_NameValueValueValueValue
  Inherits WC_DataStructureBase

#Region " Initialize objects of this class' member variables."
  ''' <summary>
  ''' Starts as an empty string rather than Nothing, so the parameterless constructor gives a usable
  ''' Name, though a caller may still pass Nothing explicitly.
  ''' </summary>
  Private mstr_Name As String = ""
  Private mobj_Value1 As Object = Nothing
  Private mobj_Value2 As Object = Nothing
  Private mobj_Value3 As Object = Nothing
  Private mobj_Value4 As Object = Nothing
#End Region

#Region " Constructors & destructors. "
  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(
      Name As String)
    MyBase.New()
    mstr_Name = Name
  End Sub

  Public Sub New(
      Name As String,
      Value1 As Object)
    MyBase.New()
    mstr_Name = Name
    mobj_Value1 = Value1
  End Sub

  ''' <summary>
  ''' For example, New("Row", 5, "x") sets Value1 to 5 and Value2 to "x", and leaves Value3 and
  ''' Value4 as Nothing.
  ''' </summary>
  Public Sub New(
      Name As String,
      Value1 As Object,
      Value2 As Object)
    MyBase.New()
    mstr_Name = Name
    mobj_Value1 = Value1
    mobj_Value2 = Value2
  End Sub

  Public Sub New(
      Name As String,
      Value1 As Object,
      Value2 As Object,
      Value3 As Object)
    MyBase.New()
    mstr_Name = Name
    mobj_Value1 = Value1
    mobj_Value2 = Value2
    mobj_Value3 = Value3
  End Sub

  Public Sub New(
      Name As String,
      Value1 As Object,
      Value2 As Object,
      Value3 As Object,
      Value4 As Object)
    MyBase.New()
    mstr_Name = Name
    mobj_Value1 = Value1
    mobj_Value2 = Value2
    mobj_Value3 = Value3
    mobj_Value4 = Value4
  End Sub
#End Region

#Region " Properties for the member variables."
  Public Property Name As String
    Get
      Return mstr_Name
    End Get
    Set(ByVal Value As String)
      mstr_Name = Value
    End Set
  End Property

  ''' <summary>
  ''' Each value is typed Object, so value types are boxed and readers must cast back to the type
  ''' they expect.
  ''' </summary>
  Public Property Value1 As Object
    Get
      Return mobj_Value1
    End Get
    Set(value As Object)
      mobj_Value1 = value
    End Set
  End Property

  Public Property Value2 As Object
    Get
      Return mobj_Value2
    End Get
    Set(value As Object)
      mobj_Value2 = value
    End Set
  End Property

  Public Property Value3 As Object
    Get
      Return mobj_Value3
    End Get
    Set(value As Object)
      mobj_Value3 = value
    End Set
  End Property

  Public Property Value4 As Object
    Get
      Return mobj_Value4
    End Get
    Set(value As Object)
      mobj_Value4 = value
    End Set
  End Property
#End Region

End Class
