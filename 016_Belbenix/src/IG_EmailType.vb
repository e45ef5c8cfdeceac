Imports System
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Public Class IG_EmailType
#Region "Properties"

    Private mint_EmailAddressTypeID As Integer = 0
    Private mstr_Name As String = "''"
    Private mstr_Description As String = "''"

    Public Property EmailAddressTypeID() As Integer
        Get
            Return mint_EmailAddressTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_EmailAddressTypeID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal Value As String)
            mstr_Name = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal Value As String)
            mstr_Description = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


#End Region
#Region "Methods"

    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        'Only set the Thread current culture to en-US for functions that rely on date parsing based on the
        'current culture setting.
        'DO NOT leave the thread current culture to en-US unless there is a reason to do so.
        'changing this to en-US when it was set as en-EN causes unexpected results
    End Sub

    Public Function InsertEmailType() As String
        Try
            Dim dat_Data As New IG_Data("")
            dat_Data.ExecuteInsertCommand("Insert Into EmailAddressType(Name, Description)" & _
                "VALUES(" & mstr_Name & ", " & mstr_Description & ")")
            dat_Data.Dispose()

            Return "Email Type Saved"

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function UpdateEmailType() As String
        Try
            Dim dat_Data As New IG_Data("")
            dat_Data.ExecuteUpdateCommand("Update EmailAddressType Set Name = " & mstr_Name & " , Description = " & mstr_Description & " Where EmailAddressTypeID = " & mint_EmailAddressTypeID.ToString)
            dat_Data.Dispose()

            Return "Email Type Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function DeleteEmailType() As String
        Try
            Dim dat_Data As New IG_Data("")
            dat_Data.ExecuteUpdateCommand("Delete From EmailAddressType Where EmailAddressTypeID = " & mint_EmailAddressTypeID.ToString)
            dat_Data.Dispose()

            Return "Email Type Deleted"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
