' Turns text into a reversible scrambled string and back, using a lookup table of character pairs
' held in a designer-built DataSet. GetEncryptionDataSet fills that table with 38 pairs: each
' letter and digit is mapped to the next one, Z wraps to A and 9 to 0, a space becomes an
' underscore and an apostrophe becomes a tilde. Encrypt uppercases the input, replaces each
' character through the table and follows it with one random filler character. Decrypt reads only
' every other character, starting with the first, and maps it back. Both methods fill the same
' table on each call, and both report a failure by returning the exception's message as their
' result.
Option Strict On

Imports System.ComponentModel
Public Class WC_Encryption
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Lets a designer container hold the component; the parameterless constructor runs first, so
    ''' InitializeComponent has built the DataSet before Container.Add is called.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub
 
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents dsQueryStringEncryption As System.Data.DataSet
    ''' <summary>
    ''' The single table has OriginalText as column 0 and EncryptedText as column 1. Encrypt,
    ''' Decrypt and GetEncryptionDataSet use these columns only by index 0 and 1, so the order of
    ''' the columns in InitializeComponent must stay as it is.
    ''' </summary>
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    <DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Me.DataColumn1.Caption = "OriginalText"
        Me.DataColumn1.ColumnName = "OriginalText"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "EncryptedText"
        Me.DataColumn2.ColumnName = "EncryptedText"
        CType(Me.dsQueryStringEncryption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region


    ''' <summary>
    ''' Builds the result two characters per input character: the table substitute, then a filler
    ''' picked at random from 36 letters and digits. For example, "ab" is uppercased to "AB"; A maps
    ''' to B and B maps to C, giving "B?C?", where each ? is random, and Decrypt turns that back
    ''' into "AB". An input character with no row, such as a comma, adds only its filler. Empty Text
    ''' gives an empty string.
    ''' </summary>
    Public Function Encrypt(ByVal PassKey As String, ByVal Text As String) As String
        Try

            ' Uppercasing lets lowercase input match the uppercase table entries, so a round trip
            ' through Decrypt gives back uppercase text.
            Dim strInputText As String = UCase(Text)
            Dim strEncryptedString As String
            Dim sbResults As New System.Text.StringBuilder(""), iLenInput As Integer = Text.Length, I As Integer = 1

            Dim ds As DataSet = GetEncryptionDataSet()

            Dim D As DataRow, strChar As String
            Do While I <= iLenInput

                strChar = Mid(strInputText, I, 1)
                ' Linear scan of the rows. Exit For keeps only the first matching row, which
                ' matters because each call to GetEncryptionDataSet appends another copy of every
                ' pair.
                For Each D In ds.Tables(0).Rows
                    If strChar = D(0).ToString Then
                        sbResults.Append(D(1).ToString)
                        Exit For
                    End If
                Next
                strChar = Nothing
                ' Randomize reseeds Rnd from the system timer for every character. Rnd() returns a
                ' value from 0 up to but not including 1, so Int(36 * Rnd() + 1) is a position
                ' from 1 to 36; for example, Rnd() = 0.5 gives 19, the 19th character.
                Randomize()
                strEncryptedString = "ABCDEFGHIJKLMONPQRSTUVWXYZ0123456789"
                sbResults.Append(Mid(strEncryptedString, CInt(Int(36 * Rnd() + 1)), 1))
                I += 1
            Loop

            Return sbResults.ToString

        Catch ex As Exception
            ' A failure comes back as message text in place of an encrypted string, so the caller
            ' gets a String either way.
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Inverse of Encrypt: reads positions 1, 3, 5 and so on, and looks each one up in the
    ''' EncryptedText column to recover its OriginalText, skipping the random filler at the even
    ''' positions. "B7C2" gives "AB", and an odd-length input still decodes its last character. A
    ''' character with no row adds nothing to the result.
    ''' </summary>
    Public Function Decrypt(ByVal PassKey As String, ByVal Text As String) As String
        Try

            ' Uppercasing lets lowercase encrypted text match the table's uppercase substitutes.
            Dim strEncryptedString As String = UCase(Text)
            Dim strDecryptedString As String
            Dim sbResults As New System.Text.StringBuilder(""), iLenInput As Integer = Text.Length, I As Integer = 1
            Dim ds As DataSet = GetEncryptionDataSet()
            ' Alternates on each pass: False means the current position holds a substitute to
            ' decode, and True means it holds filler to skip.
            Dim blnIncrement As Boolean = False
            Do While I <= iLenInput
                If blnIncrement Then
                    blnIncrement = False
                Else
                    strDecryptedString = Mid(strEncryptedString, I, 1)
                    Dim D As DataRow
                    For Each D In ds.Tables(0).Rows
                        If strDecryptedString = D(1).ToString Then
                            sbResults.Append(D(0).ToString)
                            Exit For
                        End If
                    Next
                    strDecryptedString = Nothing
                    blnIncrement = True
                End If

                I += 1
            Loop

            Return sbResults.ToString

        Catch ex As Exception
            ' As in Encrypt, any exception is turned into its message and returned as if it were
            ' the decrypted text.
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Appends the 38 substitution pairs as new rows of the component's single table and returns
    ''' the component's own DataSet. The table is not cleared first, so after n calls it holds 38 ×
    ''' n rows with repeated pairs. Lookups still give the same answer because Encrypt and Decrypt
    ''' stop at the first match.
    ''' </summary>
    Private Function GetEncryptionDataSet() As DataSet

        Dim r As DataRow

        r = dsQueryStringEncryption.Tables(0).NewRow
        r(0) = "A" : r(1) = "B"
        dsQueryStringEncryption.Tables(0).Rows.Add(r)

        Dim r1 As DataRow

        r1 = dsQueryStringEncryption.Tables(0).NewRow
        r1(0) = "B" : r1(1) = "C"
        dsQueryStringEncryption.Tables(0).Rows.Add(r1)

        Dim r2 As DataRow

        r2 = dsQueryStringEncryption.Tables(0).NewRow
        r2(0) = "C" : r2(1) = "D"
        dsQueryStringEncryption.Tables(0).Rows.Add(r2)

        Dim r3 As DataRow

        r3 = dsQueryStringEncryption.Tables(0).NewRow
        r3(0) = "D" : r3(1) = "E"
        dsQueryStringEncryption.Tables(0).Rows.Add(r3)

        Dim r4 As DataRow

        r4 = dsQueryStringEncryption.Tables(0).NewRow
        r4(0) = "E" : r4(1) = "F"
        dsQueryStringEncryption.Tables(0).Rows.Add(r4)

        Dim r5 As DataRow

        r5 = dsQueryStringEncryption.Tables(0).NewRow
        r5(0) = "F" : r5(1) = "G"
        dsQueryStringEncryption.Tables(0).Rows.Add(r5)

        Dim r6 As DataRow

        r6 = dsQueryStringEncryption.Tables(0).NewRow
        r6(0) = "G" : r6(1) = "H"
        dsQueryStringEncryption.Tables(0).Rows.Add(r6)

        Dim r7 As DataRow

        r7 = dsQueryStringEncryption.Tables(0).NewRow
        r7(0) = "H" : r7(1) = "I"
        dsQueryStringEncryption.Tables(0).Rows.Add(r7)

        Dim r8 As DataRow

        r8 = dsQueryStringEncryption.Tables(0).NewRow
        r8(0) = "I" : r8(1) = "J"
        dsQueryStringEncryption.Tables(0).Rows.Add(r8)

        Dim r9 As DataRow

        r9 = dsQueryStringEncryption.Tables(0).NewRow
        r9(0) = "J" : r9(1) = "K"
        dsQueryStringEncryption.Tables(0).Rows.Add(r9)

        Dim R10 As DataRow

        R10 = dsQueryStringEncryption.Tables(0).NewRow
        R10(0) = "K" : R10(1) = "L"
        dsQueryStringEncryption.Tables(0).Rows.Add(R10)

        Dim R11 As DataRow
        R11 = dsQueryStringEncryption.Tables(0).NewRow
        R11(0) = "L" : R11(1) = "M"
        dsQueryStringEncryption.Tables(0).Rows.Add(R11)

        Dim R12 As DataRow
        R12 = dsQueryStringEncryption.Tables(0).NewRow
        R12(0) = "M" : R12(1) = "N"
        dsQueryStringEncryption.Tables(0).Rows.Add(R12)

        Dim R13 As DataRow
        R13 = dsQueryStringEncryption.Tables(0).NewRow
        R13(0) = "N" : R13(1) = "O"
        dsQueryStringEncryption.Tables(0).Rows.Add(R13)

        Dim R14 As DataRow
        R14 = dsQueryStringEncryption.Tables(0).NewRow
        R14(0) = "O" : R14(1) = "P"
        dsQueryStringEncryption.Tables(0).Rows.Add(R14)

        Dim R15 As DataRow
        R15 = dsQueryStringEncryption.Tables(0).NewRow
        R15(0) = "P" : R15(1) = "Q"
        dsQueryStringEncryption.Tables(0).Rows.Add(R15)

        Dim R16 As DataRow
        R16 = dsQueryStringEncryption.Tables(0).NewRow
        R16(0) = "Q" : R16(1) = "R"
        dsQueryStringEncryption.Tables(0).Rows.Add(R16)

        Dim R17 As DataRow
        R17 = dsQueryStringEncryption.Tables(0).NewRow
        R17(0) = "R" : R17(1) = "S"
        dsQueryStringEncryption.Tables(0).Rows.Add(R17)

        Dim R18 As DataRow
        R18 = dsQueryStringEncryption.Tables(0).NewRow
        R18(0) = "S" : R18(1) = "T"
        dsQueryStringEncryption.Tables(0).Rows.Add(R18)

        Dim R19 As DataRow
        R19 = dsQueryStringEncryption.Tables(0).NewRow
        R19(0) = "T" : R19(1) = "U"
        dsQueryStringEncryption.Tables(0).Rows.Add(R19)

        Dim R20 As DataRow
        R20 = dsQueryStringEncryption.Tables(0).NewRow
        R20(0) = "U" : R20(1) = "V"
        dsQueryStringEncryption.Tables(0).Rows.Add(R20)

        Dim R21 As DataRow
        R21 = dsQueryStringEncryption.Tables(0).NewRow
        R21(0) = "V" : R21(1) = "W"
        dsQueryStringEncryption.Tables(0).Rows.Add(R21)

        Dim R22 As DataRow
        R22 = dsQueryStringEncryption.Tables(0).NewRow
        R22(0) = "W" : R22(1) = "X"
        dsQueryStringEncryption.Tables(0).Rows.Add(R22)

        Dim R23 As DataRow
        R23 = dsQueryStringEncryption.Tables(0).NewRow
        R23(0) = "X" : R23(1) = "Y"
        dsQueryStringEncryption.Tables(0).Rows.Add(R23)

        Dim R24 As DataRow
        R24 = dsQueryStringEncryption.Tables(0).NewRow
        R24(0) = "Y" : R24(1) = "Z"
        dsQueryStringEncryption.Tables(0).Rows.Add(R24)

        Dim R25 As DataRow
        R25 = dsQueryStringEncryption.Tables(0).NewRow
        ' Z wraps to A, so every letter has a distinct substitute and the letter mapping can be
        ' reversed.
        R25(0) = "Z" : R25(1) = "A"
        dsQueryStringEncryption.Tables(0).Rows.Add(R25)

        Dim R26 As DataRow
        R26 = dsQueryStringEncryption.Tables(0).NewRow
        R26(0) = "0" : R26(1) = "1"
        dsQueryStringEncryption.Tables(0).Rows.Add(R26)

        Dim R27 As DataRow
        R27 = dsQueryStringEncryption.Tables(0).NewRow
        R27(0) = "1" : R27(1) = "2"
        dsQueryStringEncryption.Tables(0).Rows.Add(R27)

        Dim R28 As DataRow
        R28 = dsQueryStringEncryption.Tables(0).NewRow
        R28(0) = "2" : R28(1) = "3"
        dsQueryStringEncryption.Tables(0).Rows.Add(R28)

        Dim R29 As DataRow
        R29 = dsQueryStringEncryption.Tables(0).NewRow
        R29(0) = "3" : R29(1) = "4"
        dsQueryStringEncryption.Tables(0).Rows.Add(R29)

        Dim R30 As DataRow
        R30 = dsQueryStringEncryption.Tables(0).NewRow
        R30(0) = "4" : R30(1) = "5"
        dsQueryStringEncryption.Tables(0).Rows.Add(R30)

        Dim R31 As DataRow
        R31 = dsQueryStringEncryption.Tables(0).NewRow
        R31(0) = "5" : R31(1) = "6"
        dsQueryStringEncryption.Tables(0).Rows.Add(R31)

        Dim R32 As DataRow
        R32 = dsQueryStringEncryption.Tables(0).NewRow
        R32(0) = "6" : R32(1) = "7"
        dsQueryStringEncryption.Tables(0).Rows.Add(R32)

        Dim R33 As DataRow
        R33 = dsQueryStringEncryption.Tables(0).NewRow
        R33(0) = "7" : R33(1) = "8"
        dsQueryStringEncryption.Tables(0).Rows.Add(R33)

        Dim R34 As DataRow
        R34 = dsQueryStringEncryption.Tables(0).NewRow
        R34(0) = "8" : R34(1) = "9"
        dsQueryStringEncryption.Tables(0).Rows.Add(R34)

        Dim R35 As DataRow
        R35 = dsQueryStringEncryption.Tables(0).NewRow
        ' 9 wraps to 0, closing the digit cycle in the same way as the letters.
        R35(0) = "9" : R35(1) = "0"
        dsQueryStringEncryption.Tables(0).Rows.Add(R35)

        Dim R36 As DataRow
        R36 = dsQueryStringEncryption.Tables(0).NewRow
        ' Space and apostrophe map to characters outside the letter and digit set, so in Decrypt
        ' they never collide with a shifted letter or digit.
        R36(0) = " " : R36(1) = "_"
        dsQueryStringEncryption.Tables(0).Rows.Add(R36)

        Dim R37 As DataRow
        R37 = dsQueryStringEncryption.Tables(0).NewRow
        R37(0) = "'" : R37(1) = "~"
        dsQueryStringEncryption.Tables(0).Rows.Add(R37)

        Return dsQueryStringEncryption

    End Function
End Class
