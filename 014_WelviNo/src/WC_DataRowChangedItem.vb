' Records one field's change within a data row: the field name, its original and proposed values
' as text, and whether the row was deleted, detached or added. It holds data only, raises no
' change notifications, and ToString turns it into one readable line.
#Region "WC_DataRowChange"

Public Class WC_DataRowChangedItem

    Private mstr_FieldName As String = ""
    Private mstr_OriginalValue As String = ""
    Private mstr_ProposedValue As String = ""
    Private mbol_Deleted As Boolean = False
    Private mbol_Detached As Boolean = False
    Private mbol_Added As Boolean = False

    ''' <summary>
    ''' Name, original and proposed values always appear; each flag is appended only when True, in
    ''' the order Detached, Deleted, Added. Example: Qty changing from 1 to 2 on a deleted row gives
    ''' "FieldName:  Qty  Original Value: 1  Proposed Value: 2  Deleted: True".
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim strResult As String
        strResult = ""
        strResult = "FieldName: " & " " & FieldName & " " & " Original Value:" & " " & OriginalValue & " " & " Proposed Value: " & ProposedValue
        If Detached = True Then
            strResult = strResult & " " & " Detached:" & " " & Detached.ToString
        End If
        If Deleted = True Then
            strResult = strResult & " " & " Deleted:" & " " & Deleted.ToString
        End If
        If Added = True Then
            strResult = strResult & " " & " Added:" & " " & Added.ToString
        End If
        Return strResult
    End Function

#Region "Properties"
    Public Property FieldName As String
        Get
            Return mstr_FieldName
        End Get
        Set(value As String)
            mstr_FieldName = value
        End Set
    End Property

    Public Property OriginalValue As String
        Get
            Return mstr_OriginalValue
        End Get
        Set(value As String)
            mstr_OriginalValue = value
        End Set
    End Property

    Public Property ProposedValue As String
        Get
            Return mstr_ProposedValue
        End Get
        Set(value As String)
            mstr_ProposedValue = value
        End Set
    End Property

    Public Property Deleted As Boolean
        Get
            Return mbol_Deleted
        End Get
        Set(value As Boolean)
            mbol_Deleted = value
        End Set
    End Property

    Public Property Detached As Boolean
        Get
            Return mbol_Detached
        End Get
        Set(value As Boolean)
            mbol_Detached = value
        End Set
    End Property

    Public Property Added As Boolean
        Get
            Return mbol_Added
        End Get
        Set(value As Boolean)
            mbol_Added = value
        End Set
    End Property
#End Region
End Class
#End Region
