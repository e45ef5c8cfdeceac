Imports System.Reflection
Imports System.Threading

''' <summary>
''' The screens report errors and notices in message boxes; under test nobody clicks them. Watch closes each box a
''' screen shows (a question's Yes when yes is set, else the box's close, as OK) and keeps its text for the test.
''' The tests run one at a time: a newer Watch takes over, so a watcher that a failed test left running takes no box
''' from the next test.
''' </summary>
Friend Module MessageBoxes
    Private mint_Generation As Integer

    Public Function Watch(messages As List(Of String), Optional yes As Boolean = False) As Thread
        Dim generation As Integer = Interlocked.Increment(mint_Generation)
        Dim watcher As New Thread(
            Sub()
                Dim app As Type = Type.GetType("System.Windows.Forms.Application, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
                Dim seen As New HashSet(Of Object)
                Do While generation = Volatile.Read(mint_Generation)
                    Thread.Sleep(300)
                    For Each f As Object In CType(app.GetProperty("OpenForms").GetValue(Nothing, Nothing), IEnumerable).Cast(Of Object)().ToList()
                        If f.GetType().Name = "MessageBoxForm" AndAlso CBool(f.IsHandleCreated) AndAlso generation = Volatile.Read(mint_Generation) Then
                            Dim box As Object = f
                            ' its text once; the close again while it stays open (a close sent before its loop runs is lost)
                            If seen.Add(box) Then
                                SyncLock messages
                                    messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                End SyncLock
                            End If
                            box.BeginInvoke(New Action(
                                Sub()
                                    Dim button As Object = If(yes, CType(box.Controls, IEnumerable).Cast(Of Object)().FirstOrDefault(Function(c) c.GetType().Name = "Button" AndAlso CStr(c.Text).Replace("&", "") = "Yes"), Nothing)
                                    If button IsNot Nothing Then button.PerformClick() Else box.Close()
                                End Sub))
                        End If
                    Next
                Loop
            End Sub)
        watcher.IsBackground = True
        watcher.Start()
        Return watcher
    End Function
End Module
