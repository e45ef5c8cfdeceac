' Converts text to and from a character-substitution string, adding one random filler character
' after each input character. Encrypt and Decrypt both call GetEncryptionDataSet, which fills the
' one DataSet built by InitializeComponent with 38 character pairs: column 0 holds a plain
' character and column 1 holds its replacement. Encrypt looks up column 0 and writes column 1.
' Decrypt looks up column 1, writes column 0, and skips every second character. The constructor
' must run InitializeComponent before either method so that Tables(0) and its two columns exist.
' Both methods catch any exception and return its message as the result.
Imports System
Imports System.Text

Imports BelreNo
Imports WelviNo

Public Class IG_Encryption
#Region " Component Designer generated code "

    ''' <summary>
    ''' Builds the lookup DataSet through InitializeComponent. That call also switches the calling
    ''' thread's culture to en-US, and the change stays after the constructor returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

#End Region

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dsQueryStringEncryption As System.Data.DataSet
    ''' <summary>
    ''' DataTable1 is Tables(0) of dsQueryStringEncryption. Encrypt, Decrypt and
    ''' GetEncryptionDataSet read its columns by index, so OriginalText must stay at index 0 and
    ''' EncryptedText at index 1. Reordering the AddRange call would reverse the mapping.
    ''' </summary>
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        'Only set the Thread current culture to en-US for functions that rely on date parsing based on the
        'current culture setting.
        'DO NOT leave the thread current culture to en-US unless there is a reason to do so.
        'changing this to en-US when it was set as en-EN causes unexpected results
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
    ''' <summary>
    ''' Produces a replacement character followed by a filler for each mapped character. For
    ''' example, "AB" becomes "B", a filler, "C", a filler, so it could come out as "BSCK". When
    ''' every character is mapped, the output is twice the input length.
    ''' </summary>
    Public Function Encrypt(ByVal Text As String) As String

        Try
            ' Uppercasing lets lowercase letters match the uppercase table entries. If Text is
            ' Nothing, Text.Length throws, and the Catch block returns the exception message
            ' instead.
            Dim strEncryption As String = UCase(Text)
            Dim sb As New StringBuilder("")
            Dim StrLen As Integer = Text.Length
            Dim intCnt As Integer = 1
            Dim strChar As String
            Dim dat_EncryptionDat As DataSet = Me.GetEncryptionDataSet
            Dim drw_Row As DataRow
            ' Mid is 1-based, so intCnt runs from 1 to StrLen inclusive.
            Do Until intCnt > StrLen
                strChar = Mid(strEncryption, intCnt, 1)
                ' The table is searched row by row, and the first match wins. A character with no
                ' row adds nothing here, but it still gets a filler below, so its output is a
                ' single character.
                For Each drw_Row In dat_EncryptionDat.Tables(0).Rows
                    If (strChar = drw_Row(0).ToString) Then
                        sb.Append(drw_Row(1).ToString)
                        Exit For
                    End If
                Next
                strChar = Nothing
                ' Randomize reseeds the generator from the system timer before each filler is
                ' drawn.
                Randomize()
                Dim strRnd = "ABCDEFGHIJKLMONPQRSTUVWXYZ0123456789"
                ' Rnd returns a value in [0, 1), so 36 * Rnd() + 1 lies in [1, 37) and Int gives a
                ' position from 1 to 36 in the 36-character string. For example, Rnd 0.5 gives
                ' Int(19) = 19, which picks "S".
                sb.Append(Mid(strRnd, CInt(Int((36 * Rnd()) + 1)), 1))
                intCnt += 1
            Loop

            Encrypt = sb.ToString

        Catch ex As Exception
            ' Callers always receive a string, so an exception message cannot be told apart from a
            ' normal result by its type.
            Encrypt = ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Reads characters 1, 3, 5 and so on, and maps each back through column 1 to column 0.
    ''' Characters 2, 4, 6 are treated as filler and dropped. For example, "BSCK" decodes to "AB",
    ''' "_" decodes to a space, and "~" decodes to an apostrophe.
    ''' </summary>
    Public Function Decrypt(ByVal Text As String) As String

        Try
            ' Uppercasing means lowercase letters in the encoded text decode the same as their
            ' uppercase forms.
            Dim strEncryption As String = UCase(Text)
            Dim sb As New StringBuilder("")
            Dim StrLen As Integer = Text.Length
            Dim intCnt As Integer = 1
            Dim strChar As String
            Dim dat_EncryptionDat As DataSet = Me.GetEncryptionDataSet
            Dim drw_Row As DataRow
            ' While blnIncrement is True, the current character is treated as filler and skipped.
            ' The flag starts False, so the first character is always decoded.
            Dim blnIncrement As Boolean = False

            Do Until intCnt > StrLen
                If (blnIncrement) Then
                    blnIncrement = False
                Else
                    strChar = Mid(strEncryption, intCnt, 1)
                    For Each drw_Row In dat_EncryptionDat.Tables(0).Rows
                        ' Matches against the replacement column. A character with no match adds
                        ' nothing to the output, but the flag still flips, so the next character
                        ' is skipped either way.
                        If (strChar = drw_Row(1).ToString) Then
                            sb.Append(drw_Row(0).ToString)
                            Exit For
                        End If
                    Next
                    strChar = Nothing
                    blnIncrement = True
                End If
                intCnt += 1
            Loop

            Decrypt = sb.ToString

        Catch ex As Exception
            Decrypt = ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Appends 38 rows to the instance's single table on every call and returns that DataSet
    ''' itself. Each Encrypt or Decrypt call therefore adds another full set of rows. Both lookups
    ''' stop at the first match, so the repeated rows do not change results. Letters shift forward
    ''' by one and digits by one.
    ''' </summary>
    Private Function GetEncryptionDataSet() As DataSet

        Dim drw_Row As DataRow

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "A"
        drw_Row(1) = "B"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "B"
        drw_Row(1) = "C"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "C"
        drw_Row(1) = "D"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "D"
        drw_Row(1) = "E"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "E"
        drw_Row(1) = "F"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "F"
        drw_Row(1) = "G"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "G"
        drw_Row(1) = "H"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "H"
        drw_Row(1) = "I"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "I"
        drw_Row(1) = "J"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "J"
        drw_Row(1) = "K"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "K"
        drw_Row(1) = "L"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "L"
        drw_Row(1) = "M"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "M"
        drw_Row(1) = "N"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "N"
        drw_Row(1) = "O"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "O"
        drw_Row(1) = "P"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "P"
        drw_Row(1) = "Q"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "Q"
        drw_Row(1) = "R"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "R"
        drw_Row(1) = "S"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "S"
        drw_Row(1) = "T"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "T"
        drw_Row(1) = "U"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "U"
        drw_Row(1) = "V"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "V"
        drw_Row(1) = "W"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "W"
        drw_Row(1) = "X"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "X"
        drw_Row(1) = "Y"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "Y"
        drw_Row(1) = "Z"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        ' Wrapping Z to A, like 9 to 0 below, gives every plain character a distinct replacement,
        ' so each reverse lookup in Decrypt maps back to exactly one character.
        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "Z"
        drw_Row(1) = "A"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "0"
        drw_Row(1) = "1"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "1"
        drw_Row(1) = "2"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "2"
        drw_Row(1) = "3"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "3"
        drw_Row(1) = "4"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "4"
        drw_Row(1) = "5"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "5"
        drw_Row(1) = "6"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "6"
        drw_Row(1) = "7"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "7"
        drw_Row(1) = "8"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "8"
        drw_Row(1) = "9"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "9"
        drw_Row(1) = "0"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        ' Space and apostrophe map to "_" and "~", which do not appear in the filler alphabet used
        ' by Encrypt.
        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = " "
        drw_Row(1) = "_"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        drw_Row = Me.dsQueryStringEncryption.Tables(0).NewRow
        drw_Row(0) = "'"
        drw_Row(1) = "~"
        Me.dsQueryStringEncryption.Tables(0).Rows.Add(drw_Row)

        ' Returns the field, so every caller works on the same table.
        Return Me.dsQueryStringEncryption

    End Function

End Class
