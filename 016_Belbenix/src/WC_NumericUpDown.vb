' A NumericUpDown that clears its text when focused. On leaving, it restores the last good value
' if the typed text is not numeric. ValueChanged keeps that value current in mint_LastValue.
Imports System.Windows.Forms

Public Class WC_NumericUpDown

    Inherits NumericUpDown

    Sub New()
        MyBase.New()

        AddHandler ValueChanged, AddressOf Me.NumericUpDown_ValueChanged
        AddHandler Me.Enter, AddressOf Me.NumericUpDown_Enter
        AddHandler Me.Leave, AddressOf Me.NumericUpDown_Leave
    End Sub

    Private Sub NumericUpDown_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim nud As NumericUpDown = DirectCast(sender, NumericUpDown)
        ' Controls(1) is taken to be the inner edit box. If it is not a TextBox, TryCast makes the
        ' handler do nothing.
        Dim txt As TextBox = TryCast(nud.Controls(1), TextBox)
        If txt IsNot Nothing Then
            txt.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Holds an Integer copy of Value. Convert.ToInt32 rounds decimals to even, so 2.5 becomes 2
    ''' and 3.5 becomes 4.
    ''' </summary>
    Dim mint_LastValue As Integer = 0

    Private Sub NumericUpDown_Leave(ByVal sender As Object, ByVal e As EventArgs)

        Dim nud As NumericUpDown = DirectCast(sender, NumericUpDown)
        Dim txt As TextBox = TryCast(nud.Controls(1), TextBox)
        If txt IsNot Nothing Then
            ' Leaving without typing after Enter has cleared the box also lands here and puts the
            ' previous value back.
            If Not IsNumeric(txt.Text) Then
                txt.Text = mint_LastValue.ToString
                nud.Value = mint_LastValue
            Else
                mint_LastValue = Convert.ToInt32(nud.Value)
            End If
        End If

    End Sub

    Private Sub NumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim nud As NumericUpDown = DirectCast(sender, NumericUpDown)
        mint_LastValue = Convert.ToInt32(nud.Value)
    End Sub
End Class
