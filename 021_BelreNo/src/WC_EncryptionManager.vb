Imports System.Diagnostics
Imports System.Text
Public Class WC_EncryptionManager
    Friend WithEvents dsQueryStringEncryption As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dsQueryStringEncryption = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        CType(Me.dsQueryStringEncryption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'dsQueryStringEncryption
        '
        Me.dsQueryStringEncryption.DataSetName = "NewDataSet"
        Me.dsQueryStringEncryption.EnforceConstraints = False
        Me.dsQueryStringEncryption.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsQueryStringEncryption.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "OriginalText"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "EncryptedText"
        CType(Me.dsQueryStringEncryption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Function Encrypt(ByVal Text As String) As String
        Try
            Dim strText As String = UCase(Text)
            Dim sb As New StringBuilder("")
            Dim DRow As DataRow
            Dim len As Integer = Text.Length
            Dim count As Integer = 1
            Dim dsData As DataSet = Me.GetEncryptionDataSet()
            While count <= len
                Dim strEncrypt As String = (Mid(strText, count, 1))
                For Each DRow In dsData.Tables(0).Rows
                    If (strEncrypt = DRow(0).ToString()) Then
                        sb.Append(DRow(1).ToString())
                        Exit For
                    End If
                Next
                strEncrypt = Nothing
                ' Append a random string to the encrypted value also it is appended

                Randomize()
                Dim str As String = "ABCDEFGHIJKLMONPQRSTUVWXYZ0123456789"
                sb.Append(Mid(str, Int(Rnd() * 36 + 1), 1))
                count = count + 1
            End While
            'Increase the length of the string, and pad with nonnumeric characters
            'when converting an alphanumeric string to a number it will be interpreted incorrectly by SQL server.
            'earlier the conversion into number was failing on SQL Server as it detects the alphabets in the numer.
            If (IsNumeric(sb.ToString().Trim())) Then
                'Change again the O, A and other alphabets with some other value.
                Dim secEnc As New WC_EncryptionManager
                Return secEnc.Encrypt(strText)
            Else
                Return sb.ToString()
            End If
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function Decrypt(ByVal Text As String) As String
        Try
            Dim strText As String = UCase(Text)
            Dim sb As New StringBuilder("")
            Dim DRow As DataRow
            Dim len As Integer = Text.Length
            Dim count As Integer = 1
            Dim dsData As DataSet = Me.GetEncryptionDataSet()
            Dim flag As Boolean = False
            'here we are not decrypting with the start of first element of the encrypted text as we don't have any "" char
            'in our scheme.
            While count <= len
                ' this flag will toggle between ON and OFF if it is ON it means skip current iteration
                ' and if it OFF it means decrypt and toggle ON 
                If flag = True Then
                    ' we are maintaining the flag and it will have an impact in next iteration so that the current 
                    ' iteration of adding the garbage random char will be escaped.
                    flag = False
                Else
                    Dim DecryptChar As String = (Mid(strText, count, 1))
                    For Each DRow In dsData.Tables(0).Rows

                        ' Encrypted Text has to be in reversed manner so we have to chk 1 index in
                        'the dataset which is encrypted text against this we will pick original text
                        If (DecryptChar = DRow(1).ToString()) Then
                            'If a matching character is found in the dictionary, and it is not the 
                            'garbage from adding random char to the encrypted text then it is decoded
                            sb.Append(DRow(0).ToString())
                            Exit For
                        End If
                    Next

                    DecryptChar = Nothing
                    ' this flag is intentionaly set to ON such that the next iteration will be escaped
                    flag = True
                End If
                count = count + 1
            End While
            Return sb.ToString()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function GetEncryptionDataSet() As DataSet

        Dim newRow As DataRow = Me.dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "A"
        newRow(1) = "B"

        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "B"
        newRow(1) = "C"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "C"
        newRow(1) = "D"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "D"
        newRow(1) = "E"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "E"
        newRow(1) = "F"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "F"
        newRow(1) = "G"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "G"
        newRow(1) = "H"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "H"
        newRow(1) = "I"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "I"
        newRow(1) = "J"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "J"
        newRow(1) = "K"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "K"
        newRow(1) = "L"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "L"
        newRow(1) = "M"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "M"
        newRow(1) = "N"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "N"
        newRow(1) = "O"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "O"
        newRow(1) = "P"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "P"
        newRow(1) = "Q"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "Q"
        newRow(1) = "R"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "R"
        newRow(1) = "S"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "S"
        newRow(1) = "T"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "T"
        newRow(1) = "U"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "U"
        newRow(1) = "V"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "V"
        newRow(1) = "W"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "W"
        newRow(1) = "X"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "X"
        newRow(1) = "Y"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "Y"
        newRow(1) = "Z"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "Z"
        newRow(1) = "A"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "0"
        newRow(1) = "1"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "1"
        newRow(1) = "2"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "2"
        newRow(1) = "3"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "3"
        newRow(1) = "4"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "4"
        newRow(1) = "5"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "5"
        newRow(1) = "6"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "6"
        newRow(1) = "7"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "7"
        newRow(1) = "8"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "8"
        newRow(1) = "9"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "9"
        newRow(1) = "0"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = " "
        newRow(1) = "_"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        newRow = dsQueryStringEncryption.Tables(0).NewRow()
        newRow(0) = "'"
        newRow(1) = "~"
        dsQueryStringEncryption.Tables(0).Rows.Add(newRow)
        Return Me.dsQueryStringEncryption
    End Function


    Public Shared Function EnCryptString(ByVal strToEncrypt As String) As String
        Dim objSE As New BelreNo.WC_Encryption
        Return objSE.Encrypt(strToEncrypt.ToUpper().Trim())
    End Function

    Public Shared Function DeCryptString(ByVal strToDecrypt As String) As String
        Dim objSE As New BelreNo.WC_Encryption
        Return objSE.Decrypt(strToDecrypt.ToUpper().Trim())

    End Function

End Class
