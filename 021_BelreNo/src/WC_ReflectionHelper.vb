' Loads a named assembly from disk, finds one type in it by namespace and type name, and either
' reflects over that type's properties, methods and parameters or builds and calls it at run time.
' The settings kept in properties (namespace, type name, method name, parameter values and
' instance property values) are shared state that the lookup and invoke methods read, so they must
' be set before those calls. InvokeFunction ties the pieces together: it resolves the type,
' matches named parameter values to the method's declared parameters, picks a static or instance
' call and reports any failure through properties rather than by throwing. Two further helpers
' copy like-named properties between objects and convert strings to a property's type.
Imports System.Reflection
Imports System.Activator
Imports System.Reflection.BindingFlags
Imports System.Reflection.MethodInfo
Imports System.Reflection.FieldInfo
Imports System.Reflection.ParameterInfo
Imports System.Reflection.PropertyInfo
Imports System.Reflection.ConstructorInfo
Imports WelviNo

Public Class WC_ReflectionHelper
#Region "Class Properties"
    Private mstr_AssemblyNameSpace As String = "BelreNo"
    Property AssemblyNamespace() As String
        Get
            Return Me.mstr_AssemblyNameSpace
        End Get
        Set(ByVal value As String)
            Me.mstr_AssemblyNameSpace = value
        End Set
    End Property

    Private mstr_TypeName As String = ""
    Property TypeName() As String
        Get
            Return Me.mstr_TypeName
        End Get
        Set(ByVal value As String)
            Me.mstr_TypeName = value
        End Set
    End Property
    ReadOnly Property FullTypeName() As String
        Get
            ' For a TypeName of "Customer" and the default namespace this gives
            ' "BelreNo.Customer".
            Return Me.AssemblyNamespace & "." & Me.TypeName
        End Get
    End Property

    Private mstr_MethodName As String = ""
    Property MethodName() As String
        Get
            Return Me.mstr_MethodName
        End Get
        Set(ByVal value As String)
            Me.mstr_MethodName = value
        End Set
    End Property

    ''' <summary>
    ''' Named argument values for InvokeFunction; names are matched against the method's parameter
    ''' names ignoring case and surrounding spaces, and a Nothing or empty list results in a call
    ''' with no arguments.
    ''' </summary>
    Private mobj_ParameterValues As New List(Of WC_NameValue)
    Public Property ParameterValues() As List(Of WC_NameValue)
        Get
            Return mobj_ParameterValues
        End Get
        Set(ByVal value As List(Of WC_NameValue))
            mobj_ParameterValues = value
        End Set
    End Property

    ''' <summary>
    ''' Values assigned to public instance properties of a freshly created object before an instance
    ''' method is called; names here must match the property name exactly, since the lookup in
    ''' InvokeFunction passes no ignore-case flag.
    ''' </summary>
    Private mobj_ObjectInstancePropertyValues As New List(Of WC_NameValue)
    Public Property ObjectInstancePropertyValues() As List(Of WC_NameValue)
        Get
            Return mobj_ObjectInstancePropertyValues
        End Get
        Set(ByVal value As List(Of WC_NameValue))
            mobj_ObjectInstancePropertyValues = value
        End Set
    End Property

    ''' <summary>
    ''' Name given to a DataTable returned by InvokeFunction when that table's name is blank.
    ''' </summary>
    Private mstr_DefaultDataTableName As String = "WC_DataTable"
    Public Property DefaultDataTableName() As String
        Get
            Return Me.mstr_DefaultDataTableName
        End Get
        Set(ByVal value As String)
            Me.mstr_DefaultDataTableName = value
        End Set
    End Property
    Private mstr_DefaultDataSetName As String = "WC_DataSet"
    Public Property DefaultDataSetName() As String
        Get
            Return Me.mstr_DefaultDataSetName
        End Get
        Set(ByVal value As String)
            Me.mstr_DefaultDataSetName = value
        End Set
    End Property

    Private mstr_AssemblyDirectoryPath As String = ""
    Property AssemblyDirectoryPath() As String
        Get
            ' Only when no path has been set does the getter try the web application's bin folder,
            ' and it stores what it finds, so later reads skip the lookup; outside a web request,
            ' or if the folder is missing, the path stays empty.
            If Me.mstr_AssemblyDirectoryPath.Trim = "" Then
                If Not System.Web.HttpContext.Current Is Nothing Then
                    Dim lstr_PotentialAssemblyPath As String = System.Web.HttpContext.Current.Server.MapPath("~/bin")
                    If System.IO.Directory.Exists(lstr_PotentialAssemblyPath) Then
                        Me.mstr_AssemblyDirectoryPath = lstr_PotentialAssemblyPath
                    End If
                End If
            End If
            Return Me.mstr_AssemblyDirectoryPath
        End Get
        Set(ByVal value As String)
            Me.mstr_AssemblyDirectoryPath = value
        End Set
    End Property

    Private mstr_AssemblyFileExtension As String = ".dll"
    Property AssemblyFileExtension() As String
        Get
            Return Me.mstr_AssemblyFileExtension
        End Get
        Set(ByVal value As String)
            Me.mstr_AssemblyFileExtension = value
        End Set
    End Property

    ReadOnly Property AssemblyPath() As String
        Get
            ' The namespace also names the file, so "BelreNo" with ".dll" gives
            ' "<bin>\BelreNo.dll".
            Return Me.AssemblyDirectoryPath & "\" & Me.AssemblyNamespace & Me.AssemblyFileExtension
        End Get
    End Property

    ''' <summary>
    ''' Assembly.LoadFrom runs on every read, and each lookup method below reads this, so each call
    ''' resolves the assembly from AssemblyPath again; changing the namespace, directory or
    ''' extension between calls switches the target file.
    ''' </summary>
    ReadOnly Property AssemblyToExecuteAgainst() As Assembly
        Get
            If Me.AssemblyPath.Trim = "" Then
                Return Nothing
            Else
                Return System.Reflection.Assembly.LoadFrom(Me.AssemblyPath)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Set to True by InvokeFunction when anything inside it throws; nothing here sets it back to
    ''' False, so a caller reusing the instance must clear it before the next call.
    ''' </summary>
    Private mobl_InvokeFunctionFailed As Boolean = False
    Public Property InvokeFunctionFailed() As Boolean
        Get
            Return mobl_InvokeFunctionFailed
        End Get
        Set(ByVal value As Boolean)
            mobl_InvokeFunctionFailed = value
        End Set
    End Property
    Private mstr_InvokeFunctionFailedErrorMessage As String = ""
    Public Property InvokeFunctionFailedErrorMessage() As String
        Get
            Return mstr_InvokeFunctionFailedErrorMessage
        End Get
        Set(ByVal value As String)
            mstr_InvokeFunctionFailedErrorMessage = value
        End Set
    End Property
#End Region

#Region "Get Types"
    ''' <summary>
    ''' Returns every type the target assembly defines, public or not, as Assembly.GetTypes gives
    ''' them.
    ''' </summary>
    Function GetClasses() As List(Of System.Type)
        Dim lobj_Return As New List(Of System.Type)
        For Each lobj_Type As Type In Me.AssemblyToExecuteAgainst.GetTypes
            lobj_Return.Add(lobj_Type)
        Next
        Return lobj_Return
    End Function

    ''' <summary>
    ''' Keeps only public instance properties whose DeclaringType is the target type itself, so
    ''' properties inherited from a base class are dropped. The type lookup passes True for
    ''' throwOnError and ignoreCase, so a missing type raises an exception and "customer" finds
    ''' "Customer".
    ''' </summary>
    Function GetProperties_NonInherited() As List(Of System.Reflection.PropertyInfo)
        Dim lobj_Return As New List(Of System.Reflection.PropertyInfo)
        Dim lo_Type As Type = Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True)
        For Each lobj_PropertyInfo As PropertyInfo In lo_Type.GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            If lobj_PropertyInfo.DeclaringType Is lo_Type Then
                lobj_Return.Add(lobj_PropertyInfo)
            End If
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Same lookup as above without the declaring-type filter, so inherited public instance
    ''' properties are included too.
    ''' </summary>
    Function GetProperties() As List(Of System.Reflection.PropertyInfo)
        Dim lobj_Return As New List(Of System.Reflection.PropertyInfo)
        For Each lobj_PropertyInfo As PropertyInfo In Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            lobj_Return.Add(lobj_PropertyInfo)
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Returns the first public instance property whose name matches ignoring case and surrounding
    ''' spaces, or Nothing when none does.
    ''' </summary>
    Function GetProperty(ByVal PropertyName As String) As System.Reflection.PropertyInfo
        Dim lobj_Return As System.Reflection.PropertyInfo = Nothing
        For Each lobj_PropertyInfo As PropertyInfo In Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            If lobj_PropertyInfo.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                lobj_Return = lobj_PropertyInfo
                Exit For
            End If
        Next
        Return lobj_Return
    End Function

    Function GetMembers() As List(Of System.Reflection.MethodInfo)
        Dim lobj_Return As New List(Of System.Reflection.MethodInfo)
        For Each lobj_MethodInfo As MethodInfo In Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True).GetMethods(BindingFlags.InvokeMethod)
            lobj_Return.Add(lobj_MethodInfo)
        Next
        Return lobj_Return
    End Function
    Function GetMember(ByVal MemberName As String) As System.Reflection.MethodInfo
        Dim lobj_Return As System.Reflection.MethodInfo = Nothing
        For Each lobj_MethodInfo As MethodInfo In Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True).GetMethods(Reflection.BindingFlags.InvokeMethod)
            If lobj_MethodInfo.Name.ToLower.Trim = MemberName.ToLower.Trim Then
                lobj_Return = lobj_MethodInfo
                Exit For
            End If
        Next
        Return lobj_Return
    End Function

    ''' <summary>
    ''' Public static and instance methods declared on the target type itself; property accessors
    ''' such as get_Name and set_Name are public methods and appear here as well.
    ''' </summary>
    Function GetMethods_NonInherited() As List(Of System.Reflection.MethodInfo)
        Dim lobj_Return As New List(Of System.Reflection.MethodInfo)
        Dim lo_Type As Type = Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True)
        For Each lobj_MethodInfo As MethodInfo In lo_Type.GetMethods(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public)
            If lobj_MethodInfo.DeclaringType Is lo_Type Then
                lobj_Return.Add(lobj_MethodInfo)
            End If
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Unlike the non-inherited version, public instance methods from base classes, for example
    ''' ToString and GetHashCode from Object, are included.
    ''' </summary>
    Function GetMethods() As List(Of System.Reflection.MethodInfo)
        Dim lobj_Return As New List(Of System.Reflection.MethodInfo)
        For Each lobj_MethodInfo As MethodInfo In Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True).GetMethods(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public)
            lobj_Return.Add(lobj_MethodInfo)
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Matches on name only, so with overloads the first match in the order GetMethods returns them
    ''' wins and the rest are never considered.
    ''' </summary>
    Function GetMethod(ByVal MethodName As String) As System.Reflection.MethodInfo
        Dim lobj_Return As System.Reflection.MethodInfo = Nothing
        For Each lobj_MethodInfo As MethodInfo In Me.GetMethods()
            If lobj_MethodInfo.Name.ToLower.Trim = MethodName.ToLower.Trim Then
                lobj_Return = lobj_MethodInfo
                Exit For
            End If
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' True if any public method with this name, ignoring case, is static; InvokeFunction uses it
    ''' to decide whether to create an instance first.
    ''' </summary>
    Function IsMethodStatic(ByVal MethodName As String) As Boolean
        Dim lo_Type As Type = Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True)

        Dim llo_Return As Boolean = False
        For Each lobj_MethodInfo As MethodInfo In Me.GetMethods()
            If lobj_MethodInfo.Name.ToLower.Trim = MethodName.ToLower.Trim AndAlso
                    lobj_MethodInfo.IsStatic Then
                llo_Return = True
                Exit For
            End If
        Next
        Return llo_Return
    End Function

    ''' <summary>
    ''' Reads the MethodName property, not an argument, so MethodName must be set first; parameters
    ''' come from the first overload with that name, and an unknown name yields an empty list.
    ''' </summary>
    Function GetMethodParameters() As List(Of System.Reflection.ParameterInfo)
        Dim lobj_Return As New List(Of System.Reflection.ParameterInfo)
        Dim list_Methods As List(Of System.Reflection.MethodInfo) = Me.GetMethods
        For Each lobj_MethodInfo As MethodInfo In list_Methods
            If lobj_MethodInfo.Name.ToLower.Trim = Me.MethodName.ToLower.Trim Then
                For Each lobj_Parameter As ParameterInfo In lobj_MethodInfo.GetParameters()
                    lobj_Return.Add(lobj_Parameter)
                Next
                Exit For
            End If
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Checks only the first overload with a matching name: if MethodName is "Load" and the first
    ''' Load found takes two parameters while ExpectedParameterCount is 1, the result is empty even
    ''' if another Load takes one.
    ''' </summary>
    Function GetMethodParameters(ByVal ExpectedParameterCount As Integer) As List(Of System.Reflection.ParameterInfo)
        Dim lobj_Return As New List(Of System.Reflection.ParameterInfo)
        For Each lobj_MethodInfo As MethodInfo In Me.GetMethods()
            If lobj_MethodInfo.Name.ToLower.Trim = Me.MethodName.ToLower.Trim Then
                ' Leaving the loop here rather than moving on to the next overload is what makes a
                ' count mismatch return the empty list.
                If lobj_MethodInfo.GetParameters.Count <> ExpectedParameterCount Then
                    Exit For
                End If
                For Each lobj_Parameter As ParameterInfo In lobj_MethodInfo.GetParameters()
                    lobj_Return.Add(lobj_Parameter)
                Next
                Exit For
            End If
        Next
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Searches the parameters of the method named by MethodName, so ParameterName is matched,
    ''' ignoring case, within that method's first overload.
    ''' </summary>
    Function GetMethodParameter(ByVal ParameterName As String) As System.Reflection.ParameterInfo
        Dim lobj_Return As System.Reflection.ParameterInfo = Nothing
        Dim lo_Type As Type = Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True)

        For Each lobj_ParameterInfo As ParameterInfo In Me.GetMethodParameters
            If lobj_ParameterInfo.Name.ToLower.Trim = ParameterName.ToLower.Trim Then
                lobj_Return = lobj_ParameterInfo
                Exit For
            End If
        Next
        Return lobj_Return
    End Function
#End Region
#Region "Create Object"
    ''' <summary>
    ''' The True argument lets Activator use a non-public parameterless constructor; a type without
    ''' any parameterless constructor makes this throw.
    ''' </summary>
    Function CreateObject() As Object
        Dim lobj_Return As Object =
            Activator.CreateInstance(
            Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True),
            True)
        Return lobj_Return
    End Function
    ''' <summary>
    ''' Overwrites AssemblyNamespace and TypeName on the helper, so every later call on this
    ''' instance targets the new type, and because the namespace also names the assembly file, the
    ''' new assembly as well.
    ''' </summary>
    Function CreateObjectFromNamespaceAndTypeName(ByVal ObjectNamespace As String, ByVal ObjectTypeName As String) As Object
        Me.AssemblyNamespace = ObjectNamespace
        Me.TypeName = ObjectTypeName
        Dim lobj_Return As Object =
            Activator.CreateInstance(
            Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True),
            True)
        Return lobj_Return
    End Function
#End Region
#Region "Invoke Function"
    ''' <summary>
    ''' Returns the invoked method's result, or Nothing on failure; exceptions do not reach the
    ''' caller but are recorded in InvokeFunctionFailed and InvokeFunctionFailedErrorMessage, so
    ''' callers must check the flag to tell a failed call from a method that returned Nothing.
    ''' </summary>
    Function InvokeFunction() As Object
        Dim lobj_Return As Object = Nothing
        Try
            Dim lo_Type As Type = Me.AssemblyToExecuteAgainst.GetType(Me.FullTypeName, True, True)
            Dim list_Parameters As List(Of System.Reflection.ParameterInfo) = Me.GetMethodParameters
            Dim lobj_ParameterValueArray() As Object
            If Me.ParameterValues Is Nothing Then
                ' An empty Object array makes InvokeMember look for an overload with no
                ' parameters.
                ReDim lobj_ParameterValueArray(-1)
            ElseIf Me.ParameterValues.Count = 0 Then
                ReDim lobj_ParameterValueArray(-1)
            Else
                ReDim lobj_ParameterValueArray(Me.ParameterValues.Count - 1)
                Dim UserInputtedParameterValueCounter As Integer = 0
                ' Walking the declared parameters in order and filling slot by slot puts supplied
                ' values into the method's positional order regardless of list order: for Save(id,
                ' name) with ParameterValues {name="A", id=5}, the array becomes {5, "A"}.
                For Each lobj_ParameterInfo As ParameterInfo In list_Parameters
                    Try
                        Dim FoundMatchingParameter As Boolean = False
                        For Each ParameterValue As WC_NameValue In Me.ParameterValues
                            If ParameterValue.Name.ToLower.Trim = lobj_ParameterInfo.Name.ToLower.Trim Then
                                lobj_ParameterValueArray(UserInputtedParameterValueCounter) = ParameterValue.Value
                                FoundMatchingParameter = True
                                Exit For
                            End If
                        Next
                        'at this stage it is possible that the user didn't input a value for this parameter and the parameter
                        'is optional so its value will not be set in the previous loop
                        'in this case the parameter info default value is used to set the value
                        If FoundMatchingParameter = False Then
                            If lobj_ParameterInfo.IsOptional Then
                                lobj_ParameterValueArray = New ArrayList(lobj_ParameterValueArray) From {lobj_ParameterInfo.DefaultValue}.ToArray
                            End If
                        End If
                        UserInputtedParameterValueCounter += 1
                    Catch exParameter As Exception
                        ' Wraps any per-parameter failure with the parameter's name so the
                        ' recorded error message shows which argument could not be placed.
                        Throw New Exception(lobj_ParameterInfo.Name & "  " & exParameter.GetBaseException.ToString)
                    End Try
                Next
            End If
            ' Static methods are called with a Nothing target; otherwise a new instance is created
            ' through a possibly non-public parameterless constructor and the method runs against
            ' it, so no object state survives between calls.
            If Me.IsMethodStatic(Me.MethodName) Then
                lobj_Return = lo_Type.InvokeMember(Me.MethodName, System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, lobj_ParameterValueArray)
            Else
                Dim InstanceOfObject As Object = Activator.CreateInstance(lo_Type, True)

                For Each ObjectInstancePropertyValue As WC_NameValue In Me.ObjectInstancePropertyValues


                    ' GetProperty returns Nothing for an unknown name, and calling SetValue on it
                    ' then throws, which the outer Catch turns into a failed invocation; the value
                    ' is not converted, so it must already be of the property's type.
                    lo_Type.GetProperty(ObjectInstancePropertyValue.Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public) _
                        .SetValue(InstanceOfObject, ObjectInstancePropertyValue.Value, Nothing)

                Next

                ' InvokeMember picks among overloads by the count and types of the values in the
                ' array, so the values supplied must fit an existing overload.
                lobj_Return = lo_Type.InvokeMember(Me.MethodName, System.Reflection.BindingFlags.InvokeMethod, Nothing, InstanceOfObject, lobj_ParameterValueArray)
            End If
            If Not lobj_Return Is Nothing Then
                ' The check is for the exact DataTable type, so a class derived from DataTable
                ' keeps a blank name.
                If lobj_Return.GetType Is GetType(System.Data.DataTable) Then
                    If CType(lobj_Return, System.Data.DataTable).TableName.Trim = "" Then
                        CType(lobj_Return, System.Data.DataTable).TableName = Me.DefaultDataTableName
                    End If
                End If
            End If
        Catch ex As Exception
            Me.InvokeFunctionFailed = True
            Dim lo_APpManager As New WC_ApplicationManager
            ' Internal selects the detailed form: the full text of the innermost exception,
            ' including its stack trace, instead of just its message.
            If lo_APpManager.Internal Then
                Me.InvokeFunctionFailedErrorMessage = ex.GetBaseException.ToString
            Else
                Me.InvokeFunctionFailedErrorMessage = ex.GetBaseException.Message
            End If
        End Try
        Return lobj_Return
    End Function
#End Region
#Region "Link Objects"
    ''' <summary>
    ''' For each public instance property on the source, the first writable destination property
    ''' whose trimmed name matches ignoring case receives the source value; source properties with
    ''' no match are skipped. No type conversion happens, so a same-named property of an
    ''' incompatible type makes SetValue throw. The destination object itself is changed and
    ''' returned.
    ''' </summary>
    Public Function SetObjectPropertyValuesIfTheyExist(ByVal SourceObject As Object, ByVal DestinationObject As Object) As Object
        ' Iterate the Properties of the source instance and  
        ' populate their destination counterparts from them  
        Dim SourceProperties As PropertyInfo() = SourceObject.[GetType]().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
        For Each SourceProperty As PropertyInfo In SourceProperties
            ' Destination properties are read again for every source property; the list is the
            ' same each time.
            Dim DestinationProperties As PropertyInfo() = DestinationObject.[GetType]().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            For Each DestinationProperty As PropertyInfo In DestinationProperties
                If DestinationProperty.CanWrite Then
                    ' Check whether property names are the same and  
                    ' assign destination value if so  
                    If SourceProperty.Name.Trim.Equals(DestinationProperty.Name.Trim, StringComparison.InvariantCultureIgnoreCase) Then
                        Dim SourceValue As Object = SourceProperty.GetValue(SourceObject, Nothing)
                        DestinationProperty.SetValue(DestinationObject, SourceValue, Nothing)
                        Exit For
                    End If
                End If
            Next
        Next
        Return DestinationObject
    End Function

    'Casting values that come in as string to object to cast for the property
    ' ------------------------------------------------------------------------
    Public Function CastPropertyValue(ByVal [Property] As PropertyInfo, ByVal value As String) As Object
        ' A missing property or a null or empty string gives Nothing, even for value types such as
        ' Integer, so callers must treat Nothing as no value.
        If [Property] Is Nothing OrElse String.IsNullOrEmpty(value) Then
            Return Nothing
        End If

        ' enum
        If [Property].PropertyType.IsEnum Then
            Dim enumType As Type = [Property].PropertyType
            ' Enum.IsDefined with a string compares member names case-sensitively, so for an enum
            ' with a member Active, "Active" parses but "active" does not pass this check.
            If [Enum].IsDefined(enumType, value) Then
                Return [Enum].Parse(enumType, value)
            End If
        End If

        ' special handling for Boolean
        If [Property].PropertyType = GetType(Boolean) Then
            ' Only these exact lowercase strings count as True; any other text, including "True"
            ' or "TRUE", gives False instead of an error.
            Return (value = "1" OrElse value = "true" OrElse value = "on" OrElse value = "checked")
        End If

        If [Property].PropertyType = GetType(Uri) Then
            ' The single-argument Uri constructor expects an absolute address and throws on a
            ' relative one.
            Return New Uri(Convert.ToString(value))
        End If

        ' Convert.ChangeType with no format provider uses the current culture, so for a Double
        ' property "1,5" and "1.5" parse differently depending on the server's culture settings.
        Return Convert.ChangeType(value, [Property].PropertyType)
    End Function

#End Region
End Class
