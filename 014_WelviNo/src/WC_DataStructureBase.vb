' Provides a base class for data objects that tracks a collection state, keeps a reflection-built
' snapshot of original property values, and raises PropertyChanged from its setters. Callers load
' an object and call SetCurrentObjectValuesAsObjectOriginalPropertyValues to snapshot it. Later
' they ask ObjectPropertyHasChanges or
' GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges, which compare each live value
' against that snapshot. Name-based lookups scan the public instance properties with a
' case-insensitive, trimmed comparison, and missing values fall back to GetObjectDefaultValue.
' Shared helpers serialize objects to and from XML strings or files, clone by XML round trip, and
' inspect lists of these objects for selection or pending changes.
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports Newtonsoft.Json

''' <summary>
''' The XML helpers below use XmlSerializer, which works from public read/write properties. Members
''' marked XmlIgnore therefore stay out of ToXml output and out of CloneObject copies.
''' </summary>
<Serializable>
Public Class WC_DataStructureBase
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Per-object state read by ObjectCollectionHasChanges, which counts only Added and Modified as
    ''' pending changes. Removed, Hidden and Unchanged items never make a list report changes.
    ''' </summary>
    Public Enum WC_ObjectCollectionState

        Added

        Modified

        Removed
        'Tracks objects that are no longer applicable but should not be deleted
        Hidden

        Unchanged

    End Enum

    ''' <summary>
    ''' Starts as Unchanged and is reset to Unchanged each time a snapshot is taken. Nothing in this
    ''' class moves it to Added, Modified, Removed or Hidden, so callers set those states
    ''' themselves.
    ''' </summary>
    Private mobj_ObjectState As WC_ObjectCollectionState = WC_ObjectCollectionState.Unchanged
    Public Property ObjectCollectionState As WC_ObjectCollectionState
        Get
            Return mobj_ObjectState
        End Get
        Set(value As WC_ObjectCollectionState)
            mobj_ObjectState = value
        End Set
    End Property

    ''' <summary>
    ''' Snapshot filled by SetCurrentObjectValuesAsObjectOriginalPropertyValues and read by
    ''' GetObjectPropertyOriginalValue, which falls back to a type default for any name not found
    ''' here. It is excluded from XML and JSON, so a deserialized or cloned object starts with an
    ''' empty snapshot.
    ''' </summary>
    Private mobj_ObjectOriginalPropertyValues As List(Of WC_DataStructureProperty) = New List(Of WC_DataStructureProperty)
    <XmlIgnore>
    <JsonIgnore>
    Public Property ObjectOriginalPropertyValues As List(Of WC_DataStructureProperty)
        Get
            Return mobj_ObjectOriginalPropertyValues
        End Get
        Set(value As List(Of WC_DataStructureProperty))
            mobj_ObjectOriginalPropertyValues = value
        End Set
    End Property

    ''' <summary>
    ''' Becomes True only after a snapshot loop finishes without throwing; no code in this class
    ''' sets it back to False.
    ''' </summary>
    Private mbol_ObjectOriginalPropertyValuesSet As Boolean = False
    <XmlIgnore>
    <JsonIgnore>
    Public ReadOnly Property ObjectOriginalPropertyValuesSet As Boolean
        Get
            Return mbol_ObjectOriginalPropertyValuesSet
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the snapshot by reading every public instance property through reflection and
    ''' storing its name, declared type and current value. Values are stored as returned, so a
    ''' reference-type property's entry points at the same object the property holds. Call this
    ''' after loading or saving so that later change checks compare against that point.
    ''' </summary>
    Public Sub SetCurrentObjectValuesAsObjectOriginalPropertyValues()

        ' Clearing first keeps repeated calls from piling up duplicate entries; this matters
        ' because lookups stop at the first matching name.
        mobj_ObjectOriginalPropertyValues.Clear()

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

            Dim prop As WC_DataStructureProperty = New WC_DataStructureProperty
            ' A getter that throws, or a property that needs index arguments, is rethrown with the
            ' property name in the message. The snapshot is then left partly filled, and the Set
            ' flag keeps its earlier value.
            Try
                prop.PropertyName = currentProperty.Name
                prop.PropertyType = currentProperty.PropertyType
                prop.PropertyValue = currentProperty.GetValue(Me, Nothing)
                Me.mobj_ObjectOriginalPropertyValues.Add(prop)
            Catch ex As Exception
                Throw New Exception("Error trying to call SetCurrentObjectValuesAsObjectOriginalPropertyValues on " & currentProperty.Name)
            End Try

        Next
        mbol_ObjectOriginalPropertyValuesSet = True
        ' A fresh snapshot means the object matches its original again, so the state returns to
        ' Unchanged.
        Me.ObjectCollectionState = WC_ObjectCollectionState.Unchanged

    End Sub

    ''' <summary>
    ''' The five sort slots start as Nothing and are excluded from XML and JSON. Each setter raises
    ''' PropertyChanged with the property's own name so bound views can refresh.
    ''' </summary>
    <XmlIgnore>
    <JsonIgnore>
    Public Property ObjectSortValue1 As Object
        Get
            Return Me.mobj_ObjectSortValue1
        End Get
        Set(value As Object)
            Me.mobj_ObjectSortValue1 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectSortValue1"))
        End Set
    End Property
    <XmlIgnore>
    <JsonIgnore>
    Public Property ObjectSortValue2 As Object
        Get
            Return Me.mobj_ObjectSortValue2
        End Get
        Set(value As Object)
            Me.mobj_ObjectSortValue2 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectSortValue2"))
        End Set
    End Property
    <XmlIgnore>
    <JsonIgnore>
    Public Property ObjectSortValue3 As Object
        Get
            Return Me.mobj_ObjectSortValue3
        End Get
        Set(value As Object)
            Me.mobj_ObjectSortValue3 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectSortValue3"))
        End Set
    End Property
    <XmlIgnore>
    <JsonIgnore>
    Public Property ObjectSortValue4 As Object
        Get
            Return Me.mobj_ObjectSortValue4
        End Get
        Set(value As Object)
            Me.mobj_ObjectSortValue4 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectSortValue4"))
        End Set
    End Property
    <XmlIgnore>
    <JsonIgnore>
    Public Property ObjectSortValue5 As Object
        Get
            Return Me.mobj_ObjectSortValue5
        End Get
        Set(value As Object)
            Me.mobj_ObjectSortValue5 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectSortValue5"))
        End Set
    End Property
    Private mobj_ObjectSortValue1 As Object = Nothing
    Private mobj_ObjectSortValue2 As Object = Nothing
    Private mobj_ObjectSortValue3 As Object = Nothing
    Private mobj_ObjectSortValue4 As Object = Nothing
    Private mobj_ObjectSortValue5 As Object = Nothing

    Private mobj_ObjectIsSelected As Boolean = False
    ''' <summary>
    ''' Overridable so derived types can extend it; GetObjectsFlaggedAsSelected reads this flag to
    ''' filter lists.
    ''' </summary>
    Overridable Property ObjectIsSelected As Boolean
        Get
            Return Me.mobj_ObjectIsSelected
        End Get
        Set(value As Boolean)
            Me.mobj_ObjectIsSelected = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectIsSelected"))
        End Set
    End Property

    Public Sub New()

    End Sub

    Private mobj_ObjectData As Object = Nothing
    ''' <summary>
    ''' Untyped payload with no ignore attributes, so ToXml and CloneObject include it along with
    ''' the other serialized members.
    ''' </summary>
    Public Property ObjectData As Object
        Get
            Return Me.mobj_ObjectData
        End Get
        Set(value As Object)
            Me.mobj_ObjectData = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ObjectData"))
        End Set
    End Property

#Region "INotifyPropertyChanged Implementation"

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Both overloads raise the same event. A derived class that overrides one without calling the
    ''' base version stops that path from raising PropertyChanged.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
    End Sub
    Protected Overridable Sub OnPropertyChanged(PropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName))
    End Sub
#End Region

#Region "Static Custom functions"

    ''' <summary>
    ''' This function will return a List of WC_DataStructureProperty objects that contain all defined properties for the current object,
    ''' including getter-only properties.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetAllObjectProperties() As List(Of WC_DataStructureProperty)

        Dim lst_props As New List(Of WC_DataStructureProperty)

        Dim currentProperty As Reflection.PropertyInfo
        ' Only the name and type are filled and PropertyValue is left unset, so this list
        ' describes the object's shape rather than its contents.
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            Dim prop As WC_DataStructureProperty = New WC_DataStructureProperty
            prop.PropertyName = currentProperty.Name
            prop.PropertyType = currentProperty.PropertyType

            lst_props.Add(prop)
        Next
        Return lst_props

    End Function

    ''' <summary>
    ''' This function will return a List of WC_DataStructureProperty objects that contain all defined properties for the current object that can be written values to.
    ''' Getter-only properties such as "ObjectOriginalPropertyValuesSet" are not returned.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetAllObjectPropertiesThatAreWritable() As List(Of WC_DataStructureProperty)

        Dim lst_props As New List(Of WC_DataStructureProperty)

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            ' CanWrite is True whenever a setter exists, whatever its accessibility. The ReadOnly
            ' ObjectOriginalPropertyValuesSet is therefore excluded.
            If currentProperty.CanWrite = True Then
                Dim prop As WC_DataStructureProperty = New WC_DataStructureProperty
                prop.PropertyName = currentProperty.Name
                prop.PropertyType = currentProperty.PropertyType

                lst_props.Add(prop)
            End If
        Next
        Return lst_props

    End Function

    ''' <summary>
    ''' Keeps only properties whose first WC_DataStructureAttribute has
    ''' PropertyRequiresDatabasePersistence set to True, and skips properties without that
    ''' attribute. Inherited attributes are ignored because GetCustomAttributes is called with
    ''' inherit False.
    ''' </summary>
    Public Function GetAllObjectPropertiesThatRequireDatabasePersistence() As List(Of WC_DataStructureProperty)

        Dim lst_props As New List(Of WC_DataStructureProperty)

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

            If currentProperty.GetCustomAttributes(GetType(WC_DataStructureAttribute), False).Count > 0 Then

                Dim attr As Attribute = currentProperty.GetCustomAttributes(GetType(WC_DataStructureAttribute), False)(0)

                If Not attr Is Nothing AndAlso CType(attr, WC_DataStructureAttribute).PropertyRequiresDatabasePersistence = True Then

                    Dim prop As WC_DataStructureProperty = New WC_DataStructureProperty
                    prop.PropertyName = currentProperty.Name
                    prop.PropertyType = currentProperty.PropertyType

                    lst_props.Add(prop)

                End If

            End If


        Next
        Return lst_props

    End Function
    ''' <summary>
    ''' Same filter as GetAllObjectPropertiesThatRequireDatabasePersistence plus
    ''' ObjectPropertyHasChanges, so it is only meaningful after a snapshot. Without one, each value
    ''' is compared to its type default: an Integer property holding 5 is listed, while one holding
    ''' 0 is not.
    ''' </summary>
    Public Function GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges() As List(Of WC_DataStructureProperty)

        Dim lst_props As New List(Of WC_DataStructureProperty)

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

            If currentProperty.GetCustomAttributes(GetType(WC_DataStructureAttribute), False).Count > 0 Then

                Dim attr As Attribute = currentProperty.GetCustomAttributes(GetType(WC_DataStructureAttribute), False)(0)

                ' AndAlso short-circuits, so the change check and its extra reflection scans run
                ' only for properties already marked for persistence.
                If Not attr Is Nothing AndAlso CType(attr, WC_DataStructureAttribute).PropertyRequiresDatabasePersistence = True AndAlso Me.ObjectPropertyHasChanges(currentProperty.Name) = True Then

                    Dim prop As WC_DataStructureProperty = New WC_DataStructureProperty
                    prop.PropertyName = currentProperty.Name
                    prop.PropertyType = currentProperty.PropertyType

                    lst_props.Add(prop)

                End If

            End If


        Next
        Return lst_props

    End Function
    ''' <summary>
    ''' Starts from the type default, then takes the first snapshot entry whose name matches
    ''' case-insensitively after trimming. Before any snapshot, a Boolean property therefore returns
    ''' False and a String property returns an empty string.
    ''' </summary>
    Public Function GetObjectPropertyOriginalValue(PropertyName As String) As Object

        Dim obj_retVal As Object = WC_DataStructureBase.GetObjectDefaultValue(Me.GetObjectPropertyType(PropertyName))

        For Each prop As WC_DataStructureProperty In Me.ObjectOriginalPropertyValues
            If prop.PropertyName.ToLower.Trim = PropertyName.ToLower.Trim Then
                obj_retVal = prop.PropertyValue
                Exit For
            End If
        Next
        Return obj_retVal

    End Function
    ''' <summary>
    ''' Returns the live value of the first public property whose trimmed, lower-cased name matches.
    ''' An unknown name gets type Object from GetObjectPropertyType, which GetObjectDefaultValue
    ''' maps to an empty string.
    ''' </summary>
    Public Function GetObjectPropertyValue(PropertyName As String) As Object

        Dim obj_retVal As Object = WC_DataStructureBase.GetObjectDefaultValue(Me.GetObjectPropertyType(PropertyName))

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

            If currentProperty.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                obj_retVal = currentProperty.GetValue(Me, Nothing)
                Exit For
            End If
        Next
        Return obj_retVal

    End Function
    ''' <summary>
    ''' Same lookup as GetObjectPropertyValue, then ToString on the result. Numbers and dates are
    ''' therefore formatted with the current culture's default format.
    ''' </summary>
    Public Function GetObjectPropertyValueAsString(PropertyName As String) As String

        Dim obj_retVal As Object = WC_DataStructureBase.GetObjectDefaultValue(Me.GetObjectPropertyType(PropertyName))

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

            If currentProperty.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                obj_retVal = currentProperty.GetValue(Me, Nothing)
                Exit For
            End If
        Next
        Return obj_retVal.ToString

    End Function
    ''' <summary>
    ''' Falls back to GetType(Object) when no property matches; the value getters turn that into an
    ''' empty-string default.
    ''' </summary>
    Public Function GetObjectPropertyType(PropertyName As String) As Type

        Dim typ_retVal As Type = GetType(Object)

        Dim currentProperty As Reflection.PropertyInfo
        For Each currentProperty In Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            If currentProperty.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                typ_retVal = currentProperty.PropertyType
                Exit For
            End If
        Next
        Return typ_retVal

    End Function
    ''' <summary>
    ''' Compares the snapshot value with the live value using Visual Basic's late-bound &lt;&gt;
    ''' operator on the two boxed values, so VB comparison and conversion rules apply rather than
    ''' reference identity. A snapshot of 3 against a current 3 gives False; 3 against 4 gives True.
    ''' </summary>
    Public Function ObjectPropertyHasChanges(PropertyName As String) As Boolean

        Dim bol_retVal As Boolean = False

        'Get The original property value
        Dim prop_original As Object = Me.GetObjectPropertyOriginalValue(PropertyName)
        'Get The current property value
        Dim prop_value As Object = Me.GetObjectPropertyValue(PropertyName)
        'Compare 
        If prop_original <> prop_value Then
            bol_retVal = True
        End If
        Return bol_retVal

    End Function
    ''' <summary>
    ''' Type.GetMethod with only a name looks for a public method of that name on obj's runtime
    ''' type. obj must not be Nothing, because its type is read first.
    ''' </summary>
    Public Shared Function ObjectHasMethod(obj As Object, MethodName As String) As Boolean
        Dim bol_retVal As Boolean = False
        If obj.GetType.GetMethod(MethodName) Is Nothing = False Then
            bol_retVal = True
        End If
        Return bol_retVal
    End Function

    ''' <summary>
    ''' This function will return the appropriate default value for the specified object type.
    ''' </summary>
    ''' <param name="ObjectType"></param>
    ''' <returns></returns>
    Public Shared Function GetObjectDefaultValue(ObjectType As Type) As Object

        Dim obj_retVal As Object = Nothing

        ' Matches on the upper-cased full type name, so only the exact names listed here pick a
        ' typed default. GetType(Integer) prints as System.Int32 and gets 0, and GetType(Boolean)
        ' gets False. String, Object, Nullable and every other type reach Case Else and get an
        ' empty string.
        Select Case ObjectType.ToString.ToUpper

            Case "SYSTEM.BOOLEAN"
                obj_retVal = False
            Case "SYSTEM.DOUBLE", "SYSTEM.INT32", "SYSTEM.INT64", "SYSTEM.DECIMAL", "SYSTEM.INTEGER", "SYSTEM.INT16", "SYSTEM.INT8"
                ' The 0 here is a boxed Integer for every numeric case, not a value of the
                ' requested numeric type.
                obj_retVal = 0
            Case "SYSTEM.DATETIME", "SYSTEM.DATE"
                ' Date types get a fixed early date rather than DateTime.MinValue.
                obj_retVal = New Date(1900, 1, 1)
            Case Else
                obj_retVal = ""

        End Select
        Return obj_retVal

    End Function

    ''' <summary>
    ''' This function will return the appropriate default value for the specified object type.
    ''' </summary>
    ''' <param name="ObjectType"></param>
    ''' <returns></returns>
    Public Shared Function GetObjectDefaultValue(ObjectType As Type, UserCurrentDateForDateType As Boolean) As Object

        Dim obj_retVal As Object = Nothing

        ' Date types get today's date with the time at midnight; every other type is passed on to
        ' the one-argument overload.
        Select Case ObjectType.ToString.ToUpper

            Case "SYSTEM.DATETIME", "SYSTEM.DATE"
                obj_retVal = Date.Today
            Case Else
                obj_retVal = WC_DataStructureBase.GetObjectDefaultValue(ObjectType)

        End Select
        Return obj_retVal

    End Function

    ''' <summary>
    ''' Substitutes the type default only for Nothing; DBNull and any other non-null value are
    ''' returned unchanged.
    ''' </summary>
    Public Shared Function GetObjectValueOrDefaultValueIfNull(obj As Object, ExpectedType As Type) As Object

        Dim obj_retVal As Object = Nothing
        If obj Is Nothing Then
            obj_retVal = WC_DataStructureBase.GetObjectDefaultValue(ExpectedType)
        Else
            obj_retVal = obj
        End If
        Return obj_retVal

    End Function

    ''' <summary>
    ''' Accepts any enumerable as Object and reads each item's state by late binding. Items that are
    ''' not WC_DataStructureBase are skipped, and the loop stops at the first Added or Modified
    ''' item. An empty list returns False.
    ''' </summary>
    Public Shared Function ObjectCollectionHasChanges(list As Object) As Boolean

        Dim bol_retVal As Boolean = False
        For Each obj As Object In list
            If TypeOf obj Is WC_DataStructureBase Then
                If obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added Or obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified Then
                    bol_retVal = True
                    Exit For
                End If
            End If
        Next
        Return bol_retVal

    End Function

    ''' <summary>
    ''' Each item is cast to WC_DataStructureBase, so a list whose T does not derive from it throws
    ''' InvalidCastException on the first item. Matching items are added as the same references, in
    ''' their original order, and an empty input gives an empty result.
    ''' </summary>
    Public Shared Function GetObjectsFlaggedAsSelected(Of T)(ObjectList As List(Of T)) As List(Of T)

        Dim lst_retVal As List(Of T) = New List(Of T)
        For Each obj As Object In ObjectList
            If CType(obj, WC_DataStructureBase).ObjectIsSelected = True Then
                lst_retVal.Add(obj)
            End If
        Next
        Return lst_retVal

    End Function

    Public Shared Function GetAssemblyFullName() As String
        ' The executing assembly here is the one that contains this class, not the caller's.
        Return System.Reflection.Assembly.GetExecutingAssembly.FullName
    End Function

    ''' <summary>
    ''' Lets outside code raise PropertyChanged for a dependent or computed property after changing
    ''' a value that other bindings read.
    ''' </summary>
    Public Sub RaisePropertyChangedEvent(PropertyName As String)
        Me.OnPropertyChanged(New PropertyChangedEventArgs(PropertyName))
    End Sub

#Region "File and Serialization functions"
    ''' <summary>
    ''' Reads the string through an XmlTextReader whose XmlResolver is Nothing, so external
    ''' resources referenced by the document are not fetched. Failures are rethrown as a plain
    ''' Exception carrying the base exception text, and the caller must cast the returned Object.
    ''' </summary>
    Shared Function FromXml(Xml As String, ObjType As Type) As Object

        Dim obj_retVal As Object = Nothing

        Try
            Dim serializer As New System.Xml.Serialization.XmlSerializer(ObjType)
            Dim sr As New System.IO.StringReader(Xml)
            Dim reader As New System.Xml.XmlTextReader(sr)
            reader.XmlResolver = Nothing
            obj_retVal = serializer.Deserialize(reader)
            reader.Close()
            sr.Close()

        Catch ex As Exception
            Throw New Exception("Error calling FromXml.  " & ex.GetBaseException.ToString)
        End Try

        Return obj_retVal

    End Function
    Shared Function FromXmlFile(XmlFilePath As String, ObjType As Type) As Object

        ' ReadAllText detects the file's encoding from its byte order mark before the text is
        ' parsed by FromXml.
        Dim str_xml As String = My.Computer.FileSystem.ReadAllText(XmlFilePath)
        Return WC_DataStructureBase.FromXml(str_xml, ObjType)

    End Function

    ''' <summary>
    ''' This function will take an input object of the specified type, and return an XML string that represents the values of that object in XML with the 
    ''' root tag being the type name of the object.
    ''' </summary>
    ''' <param name="Obj">The Object to be serialized into XML.</param>
    ''' <param name="ObjType">The Type of the object</param>
    ''' <returns></returns>
    Shared Function ToXml(Obj As Object, ObjType As Type, Optional ListOfFieldsToSerialize As List(Of String) = Nothing) As String

        Dim str_retVal As String = ""
        Try
            Dim serializer As New Xml.Serialization.XmlSerializer(ObjType)
            Dim stream1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim writer As Xml.XmlTextWriter = New Xml.XmlTextWriter(stream1, System.Text.Encoding.UTF8)
            writer.Namespaces = True

            serializer.Serialize(writer, Obj)

            writer.Close()
            stream1.Close()

            ' GetBuffer returns the stream's whole internal buffer, which can extend past the
            ' written data with zero bytes, and the UTF-8 writer may put a byte order mark first.
            ' Cutting from the first '<' (char 60) to the last '>' (char 62) leaves only the
            ' document text.
            str_retVal = System.Text.UTF8Encoding.UTF8.GetString(stream1.GetBuffer())
            str_retVal = str_retVal.Substring(str_retVal.IndexOf(Convert.ToChar(60)))
            str_retVal = str_retVal.Substring(0, str_retVal.LastIndexOf(Convert.ToChar(62)) + 1)

            'Adding ability to remove xml fields dynamically based on list passed in
            If Not ListOfFieldsToSerialize Is Nothing Then
                'Load the XML into an XMLDocument
                Dim xml_doc As Xml.XmlDocument = New Xml.XmlDocument
                ' The optional field list is applied after serialization by loading the text into
                ' an XmlDocument and walking it. When the list is Nothing, this step is skipped
                ' and the serializer's text is returned as is.
                xml_doc.LoadXml(str_retVal)

                'Loop through the root node of the XMLDocument and the rest of the nodes remove any nodes for fields that are not present in the list of fields
                For Each node As Xml.XmlNode In xml_doc.ChildNodes
                    WC_DataStructureBase.RemoveUnspecifiedXMLNodes(ParentNode:=node, ListOfFieldsToSerialize:=ListOfFieldsToSerialize)
                Next
                ' The document is re-emitted through InnerXml, so its whitespace and formatting
                ' can differ from the serializer's original text.
                str_retVal = xml_doc.InnerXml

            End If

        Catch ex As Exception
            Throw New Exception("Error calling ToXML.  " & ex.GetBaseException.ToString)
        End Try

        Return str_retVal

    End Function

    Shared Sub ToXmlFile(Obj As Object, ObjType As Type, XmlFilePath As String, Optional ListOfFieldsToSerialize As List(Of String) = Nothing)

        Dim str_xml As String = WC_DataStructureBase.ToXml(Obj, ObjType, ListOfFieldsToSerialize)
        ' Append is False, so any existing file is replaced. WriteAllText without an encoding
        ' argument writes UTF-8.
        My.Computer.FileSystem.WriteAllText(XmlFilePath, str_xml, False)

    End Sub

    ''' <summary>
    ''' Copies by serializing to XML and reading back as the runtime type, so only what
    ''' XmlSerializer writes survives. XmlIgnore members such as the snapshot and the sort values
    ''' return at their defaults, while ObjectCollectionState, ObjectIsSelected and ObjectData are
    ''' carried over. OriginalObject must not be Nothing, since its type is read.
    ''' </summary>
    Shared Function CloneObject(OriginalObject As Object) As Object

        Dim obj_copy As Object = New Object

        Dim str_xml As String = WC_DataStructureBase.ToXml(OriginalObject, OriginalObject.GetType)
        obj_copy = WC_DataStructureBase.FromXml(str_xml, OriginalObject.GetType)

        Return obj_copy

    End Function

    Private Shared Sub RemoveUnspecifiedXMLNodes(ParentNode As Xml.XmlNode, ListOfFieldsToSerialize As List(Of String))

        ' An empty field list makes this return at once. Otherwise it visits each child of
        ' ParentNode and recurses into any child that has children of its own, so every level
        ' below the root is walked.
        If ListOfFieldsToSerialize.Count > 0 Then

            For Each node As Xml.XmlNode In ParentNode.ChildNodes

                Dim bol_fieldNameFound As Boolean = False
                For Each str_fieldName As String In ListOfFieldsToSerialize
                    bol_fieldNameFound = True
                    Exit For
                Next
                If bol_fieldNameFound = False Then
                    ParentNode.RemoveChild(node)
                End If
                If node.HasChildNodes = True Then
                    WC_DataStructureBase.RemoveUnspecifiedXMLNodes(ParentNode:=node, ListOfFieldsToSerialize:=ListOfFieldsToSerialize)
                End If

            Next

        End If

    End Sub

#End Region

#Region "Abstract Methods/property"

    ''' <summary>
    ''' Backing field for ThrowOnInvalidPropertyName; it starts False.
    ''' </summary>
    Private privateThrowOnInvalidPropertyName As Boolean
    ''' <summary>
    ''' Verifies that a property name exists in this ViewModel. This method
    ''' can be called before the property is used, for instance before
    ''' calling RaisePropertyChanged. It avoids errors when a property name
    ''' is changed but some places are missed.
    ''' <para>This method is only active in DEBUG mode.</para>
    ''' </summary>
    ''' <param name="propertyName">The name of the property to check.</param>
    <Diagnostics.Conditional("DEBUG"), Diagnostics.DebuggerStepThrough()> _
    Public Sub VerifyPropertyName(ByVal propertyName As String)
        ' Verify that the property name matches a real,
        ' public, instance property on this object.
        If (Debugger.IsAttached AndAlso (ComponentModel.TypeDescriptor.GetProperties(Me)(propertyName) Is Nothing)) Then
            ' The check runs only with a debugger attached, and the Conditional DEBUG attribute
            ' drops calls to this method from builds compiled without DEBUG. When
            ' ThrowOnInvalidPropertyName is False, an unknown name only builds the message and the
            ' method returns quietly.
            Dim msg As String = "Invalid property name: " & propertyName

            If Me.ThrowOnInvalidPropertyName Then
                Throw New Exception(msg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns whether an exception is thrown when an invalid property name
    ''' is passed to the VerifyPropertyName method.
    ''' The default value is False, but subclasses used by unit tests might 
    ''' override this property's getter to return true.
    ''' </summary>
    Protected Overridable Property ThrowOnInvalidPropertyName As Boolean
        Get
            ' Reads the private field, which stays False unless a caller or an overriding subclass
            ' changes the result.
            Return privateThrowOnInvalidPropertyName
        End Get
        Set(value As Boolean)
            privateThrowOnInvalidPropertyName = value
        End Set
    End Property

#End Region

#End Region


End Class
