''' <summary>
''' Runs Word's interactive spelling or grammar check over a piece of text and returns the corrected
''' text. The text goes into a new Word document and comes back out through the Windows clipboard,
''' so each call replaces whatever the user had copied. It must also run on an STA thread, such as
''' the UI thread.
''' </summary>
Public Class IG_Word
    Sub New()
        'Set the current culture of thsi service to the standard US Culture so numbers a worked on consistently in all stacks
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Function SpellCheck(ByVal Text As String, Optional ByVal CheckGrammer As Boolean = False) As String
        Dim strCheckedText As String = Text
        Dim wordApp As Object
        Dim doc As Object
        Try
            ' Blank input leaves through Exit Function without assigning the function's return
            ' value, so the caller gets Nothing rather than the input. A Nothing argument throws
            ' here and lands in the general Catch, which also returns Nothing.
            If Text.Trim = "" Then
                Exit Function
            End If
            wordApp = CreateObject("Word.Application")
            doc = wordApp.Documents.Add()
            wordApp.Visible = True
            wordApp.WindowState = 0
            wordApp.Top = 0
            Clipboard.SetDataObject(Text)
            With doc
                .Content.Paste()
                .Activate()
                If CheckGrammer = False Then
                    .CheckSpelling()
                Else
                    .CheckGrammar()
                End If
                ' This copy runs after the check call returns, so it picks up whatever corrections
                ' the user accepted in Word.
                .Content.Copy()
                Dim DataObj As IDataObject = Clipboard.GetDataObject()
                ' If the clipboard holds no plain text, the input text is returned unchanged.
                If DataObj.GetDataPresent(DataFormats.Text) Then
                    strCheckedText = CType(DataObj.GetData(DataFormats.Text), String)
                End If
                ' Marking the document as saved lets Close discard it without asking the user to
                ' save.
                .Saved = True
                .Close()
            End With

            wordApp.Quit()
            MessageBox.Show("The spelling check is complete.", "Spell Checker", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Runtime.InteropServices.COMException
            ' Any COM failure, including Word not being available, is reported here, and the input
            ' text is returned unchanged.
            MessageBox.Show("A supported version of Microsoft Word is required to run a spell check." & vbNewLine & vbNewLine & "Details:  " & ex.Message, "Spell Checker", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Spell Checker", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return strCheckedText
    End Function


End Class
