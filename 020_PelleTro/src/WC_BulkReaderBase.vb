''' <summary>
''' Presents an IEnumerable(Of T) as a forward-only IDataReader with a single result set. Read
''' creates an enumerator over the source on first use and advances it. That enumerator is the only
''' state that changes, and IsClosed, Current, Dispose and Close all act on it. Each typed getter
''' calls the abstract GetValue, which a subclass answers from Current and the column index, then
''' converts the result either with Visual Basic's runtime conversion or with DirectCast. Column
''' names, field types and schema are not available.
''' </summary>
Public MustInherit Class WC_BulkReaderBase(Of T)
#Region " Variable Declarations "
    Implements IDataReader
    ''' <summary>
    ''' Nothing before the first Read, after Read reaches the end, and after Dispose or Close;
    ''' IsClosed reports exactly whether it is Nothing.
    ''' </summary>
    Private _sourceEnumerator As IEnumerator(Of T) = Nothing
    Private _source As IEnumerable(Of T)
    Private ReadOnly _FieldCount As Integer
    Private _affectedRows As Integer = 0
#End Region

#Region " Constructors "

    Public Sub New(source As IEnumerable(Of T), fieldCount As Integer)
        If source Is Nothing Then Throw New ArgumentException("source cannot be null")
        ' Zero or negative counts are rejected, so FieldCount is always at least 2.
        If fieldCount <= 0 Then Throw New ArgumentException("fieldCount must be greater than 0")

        ' One is added to the requested count, so new WC_BulkReader(items, 3, f) reports a
        ' FieldCount of 4.
        _FieldCount = fieldCount + 1
        _source = source
    End Sub

#End Region

#Region " Properties "

    Protected ReadOnly Property Current As T
        Get
            ' _source is set once in the constructor and never cleared. The case that matters is
            ' _sourceEnumerator being Nothing before the first Read or after the end, where the
            ' next line raises NullReferenceException.
            If _source Is Nothing Then
                Throw New InvalidOperationException("The reader is closed")
            End If
            Return _sourceEnumerator.Current
        End Get
    End Property
#End Region

#Region " IDataReader "

    ''' <summary>
    ''' Close only drops the enumerator, so a later Read starts again from the first item.
    ''' </summary>
    Public Sub Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Depth is fixed at 1 and NextResult always returns False, so the reader exposes one flat
    ''' result set.
    ''' </summary>
    Public ReadOnly Property Depth As Integer
        Get
            Return 1
        End Get
    End Property

    Public Function GetSchemaTable() As DataTable
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' True before the first Read as well as after the end or a Dispose, since all three leave the
    ''' enumerator Nothing.
    ''' </summary>
    Public ReadOnly Property IsClosed As Boolean
        Get
            Return _sourceEnumerator Is Nothing
        End Get
    End Property

    Public Function NextResult() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' With a two-item source, Read returns True with RecordsAffected 1, then True with 2, then
    ''' False and resets the count to 0. A fourth Read gets a fresh enumerator and returns the first
    ''' item again with a count of 1.
    ''' </summary>
    Public Function Read() As Boolean
        If _sourceEnumerator Is Nothing Then _sourceEnumerator = _source.GetEnumerator()
        ' The counter is raised before MoveNext, so during a pass it equals the number of rows
        ' read; the final failing call resets it to 0 rather than leaving it one too high.
        _affectedRows += 1
        Dim moveNextResult As Boolean = _sourceEnumerator.MoveNext()
        If Not moveNextResult Then
            _sourceEnumerator = Nothing
            _affectedRows = 0
        End If
        Return moveNextResult
    End Function

    Public ReadOnly Property RecordsAffected As Integer
        Get
            Return _affectedRows
        End Get
    End Property
#End Region

#Region " IDisposeable "

    ''' <summary>
    ''' Only the enumerator reference is dropped and the source is kept, so the reader can be read
    ''' again.
    ''' </summary>
    Public Sub Dispose()
        _sourceEnumerator = Nothing
    End Sub

#End Region

#Region " IDataRecord "

    Public ReadOnly Property FieldCount As Integer
        Get
            Return _FieldCount
        End Get
    End Property

    ''' <summary>
    ''' Implemented by subclasses, where i is the column ordinal and the row is whatever Current
    ''' holds.
    ''' </summary>
    Public MustOverride Function GetValue(i As Integer) As Object


    ''' <summary>
    ''' These typed getters rely on implicit narrowing from Object, so Visual Basic converts the
    ''' value at run time: a String 5 becomes 5 for GetInt32, and Nothing becomes 0 or False.
    ''' </summary>
    Public Function GetBoolean(i As Integer) As Boolean
        Return GetValue(i)
    End Function

    Public Function GetByte(i As Integer) As Byte
        Return GetValue(i)
    End Function

    Public Function GetBytes(i As Integer, fieldOffset As Long, buffer() As Byte, bufferoffset As Integer, length As Integer) As Long
        Throw New NotSupportedException()
    End Function

    Public Function GetChar(i As Integer) As Char
        Return GetValue(i)
    End Function

    Public Function GetChars(i As Integer, fieldoffset As Long, buffer() As Char, bufferoffset As Integer, length As Integer) As Long
        Throw New NotSupportedException()
    End Function

    Public Function GetData(i As Integer) As IDataReader
        Throw New NotSupportedException()
    End Function

    Public Function GetDataTypeName(i As Integer) As String
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' GetFieldType, GetName, GetOrdinal, GetDataTypeName and GetSchemaTable all throw, so columns
    ''' can only be reached by ordinal.
    ''' </summary>
    Public Function GetFieldType(i As Integer) As Type
        Throw New NotSupportedException()
    End Function

    Public Function GetName(i As Integer) As String
        Throw New NotSupportedException()
    End Function

    Public Function GetOrdinal(name As String) As Integer
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' A value counts as null only when GetValue returns Nothing, and DBNull.Value is reported as
    ''' not null, so mapping functions should return Nothing for missing values.
    ''' </summary>
    Public Function IsDBNull(i As Integer) As Boolean
        Return GetValue(i) Is Nothing
    End Function

    Public Function GetValues(values() As Object) As Integer
        Throw New NotSupportedException()
    End Function

    ''' <summary>
    ''' DirectCast needs the value to already be a Date, so a date held as text throws
    ''' InvalidCastException here.
    ''' </summary>
    Public Function GetDateTime(i As Integer) As Date
        Return DirectCast(GetValue(i), Date)
    End Function

    Public Function GetDecimal(i As Integer) As Decimal
        Return GetValue(i)
    End Function

    Public Function GetDouble(i As Integer) As Double
        Return GetValue(i)
    End Function

    Public Function GetFloat(i As Integer) As Single
        Return GetValue(i)
    End Function

    Public Function GetGuid(i As Integer) As Guid
        ' CType from Object to Guid unboxes, so the value must be a boxed Guid; a Guid string is
        ' not parsed.
        Return CType(GetValue(i), Guid)
    End Function

    Public Function GetInt16(i As Integer) As Short
        Return GetValue(i)
    End Function

    Public Function GetInt32(i As Integer) As Integer
        Return GetValue(i)
    End Function

    Public Function GetInt64(i As Integer) As Long
        Return GetValue(i)
    End Function

    ''' <summary>
    ''' DirectCast passes Nothing through as Nothing but throws InvalidCastException for a
    ''' non-String value such as a boxed Integer.
    ''' </summary>
    Public Function GetString(i As Integer) As String
        Return DirectCast(GetValue(i), String)
    End Function


#Region " Not Implemented "

    Public Sub Close1() Implements System.Data.IDataReader.Close

    End Sub

    Private ReadOnly Property Depth1 As Integer Implements System.Data.IDataReader.Depth
        Get

        End Get
    End Property

    Public Function GetSchemaTable1() As System.Data.DataTable Implements System.Data.IDataReader.GetSchemaTable
    End Function

    Private ReadOnly Property IsClosed1 As Boolean Implements System.Data.IDataReader.IsClosed
        Get

        End Get
    End Property

    Public Function NextResult1() As Boolean Implements System.Data.IDataReader.NextResult
    End Function

    Public Function Read1() As Boolean Implements System.Data.IDataReader.Read

    End Function

    Private ReadOnly Property RecordsAffected1 As Integer Implements System.Data.IDataReader.RecordsAffected
        Get

        End Get
    End Property

    Private ReadOnly Property FieldCount1 As Integer Implements System.Data.IDataRecord.FieldCount
        Get

        End Get
    End Property


    Public Sub Dispose1() Implements System.IDisposable.Dispose

    End Sub


    Public Function GetBoolean1(i As Integer) As Boolean Implements System.Data.IDataRecord.GetBoolean

    End Function

    Public Function GetByte1(i As Integer) As Byte Implements System.Data.IDataRecord.GetByte

    End Function

    Public Function GetBytes1(i As Integer, fieldOffset As Long, buffer() As Byte, bufferoffset As Integer, length As Integer) As Long Implements System.Data.IDataRecord.GetBytes

    End Function

    Public Function GetChar1(i As Integer) As Char Implements System.Data.IDataRecord.GetChar

    End Function

    Public Function GetChars1(i As Integer, fieldoffset As Long, buffer() As Char, bufferoffset As Integer, length As Integer) As Long Implements System.Data.IDataRecord.GetChars

    End Function

    Public Function GetData1(i As Integer) As System.Data.IDataReader Implements System.Data.IDataRecord.GetData

    End Function

    Public Function GetDataTypeName1(i As Integer) As String Implements System.Data.IDataRecord.GetDataTypeName

    End Function

    Public Function GetDateTime1(i As Integer) As Date Implements System.Data.IDataRecord.GetDateTime

    End Function

    Public Function GetDecimal1(i As Integer) As Decimal Implements System.Data.IDataRecord.GetDecimal

    End Function

    Public Function GetDouble1(i As Integer) As Double Implements System.Data.IDataRecord.GetDouble

    End Function

    Public Function GetFieldType1(i As Integer) As Type Implements System.Data.IDataRecord.GetFieldType

    End Function

    Public Function GetFloat1(i As Integer) As Single Implements System.Data.IDataRecord.GetFloat

    End Function

    Public Function GetGuid1(i As Integer) As Guid Implements System.Data.IDataRecord.GetGuid

    End Function

    Public Function GetInt161(i As Integer) As Short Implements System.Data.IDataRecord.GetInt16

    End Function

    Public Function GetInt321(i As Integer) As Integer Implements System.Data.IDataRecord.GetInt32

    End Function

    Public Function GetInt641(i As Integer) As Long Implements System.Data.IDataRecord.GetInt64

    End Function

    Public Function GetName1(i As Integer) As String Implements System.Data.IDataRecord.GetName

    End Function

    Public Function GetOrdinal1(name As String) As Integer Implements System.Data.IDataRecord.GetOrdinal

    End Function

    Public Function GetString1(i As Integer) As String Implements System.Data.IDataRecord.GetString

    End Function

    Public Function GetValue1(i As Integer) As Object Implements System.Data.IDataRecord.GetValue

    End Function

    Public Function GetValues1(values() As Object) As Integer Implements System.Data.IDataRecord.GetValues

    End Function

    Public Function IsDBNull1(i As Integer) As Boolean Implements System.Data.IDataRecord.IsDBNull

    End Function

    Public ReadOnly Property Item(i As Integer) As Object Implements System.Data.IDataRecord.Item
        Get

        End Get
    End Property

    Public ReadOnly Property Item(name As String) As Object Implements System.Data.IDataRecord.Item
        Get

        End Get
    End Property

#End Region

#End Region

End Class
