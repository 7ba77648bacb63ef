Imports System.Windows.Forms

''' <summary>
''' Answers the modal windows that an action opens, as a user would: each answer goes into the
''' window's text boxes and its OK button is pressed; with no answer left the window is closed.
''' Returns the windows' captions in the order they showed.
''' </summary>
Module Dialogs

    Function Answering(ByVal action As Action, ByVal ParamArray answers() As String) As List(Of String)
        Dim captions As New List(Of String)
        Dim answered As Integer = 0
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing Then Exit Sub
                captions.Add(dialog.Text)
                Dim ok As Button = dialog.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
                If answered < answers.Length AndAlso ok IsNot Nothing Then
                    For Each box As TextBox In dialog.Controls.OfType(Of TextBox)()
                        box.Text = answers(answered)
                    Next
                    answered += 1
                    ok.PerformClick()
                Else
                    dialog.Close()
                End If
            End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return captions
    End Function

End Module
