''' <summary>
''' Dialog whose OK and Cancel buttons both simply close it.
''' </summary>
Friend Class FormPvOpen

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click, ButtonCancel.Click
        Close()
    End Sub

End Class
