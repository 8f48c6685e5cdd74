Imports System.Reflection

' The forms keep their files beside the program, so no two tests may run at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts with no kept files beside the program, and leaves none behind.
Public MustInherit Class KeptFiles
    Implements IDisposable

    Protected Shared Function Kept(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    Public Sub New()
        Dispose()
    End Sub

    Protected Shared Function Shown(Of T As {Form, New})() As T
        Dim screen As New T
        screen.Show()
        Return screen
    End Function

    ' DoEvents sends the display the removal of the test's disposed forms, which would else stay on
    ' screen over the programs that the next tests start.
    Public Sub Dispose() Implements IDisposable.Dispose
        Application.DoEvents()
        For Each name In {"New.txt", "Settings.txt", "Dogs.txt"}
            File.Delete(Kept(name))
        Next
    End Sub

    ' Runs act, answering each modal dialog it opens as a user would: an input box gets typed
    ' and OK, any other dialog closes with result. Returns each dialog's caption and message.
    Protected Shared Function Answer(act As Action, Optional typed As String = Nothing,
                                     Optional result As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                    ' Mono's message box draws its text from this field.
                    Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    seen.Add(dialog.Text & ": " & If(message Is Nothing, "", CStr(message.GetValue(dialog))))
                    Dim box = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
                    If box IsNot Nothing AndAlso typed IsNot Nothing Then
                        box.Text = typed
                        CType(dialog.AcceptButton, Button).PerformClick()
                    Else
                        dialog.DialogResult = result
                    End If
                Next
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function
End Class
