''' <summary>
''' Sets a device password from the text box, marks the main form as protected, then records the
''' protected flag in EEPROM.
''' </summary>
Public Class FormNewPassword

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' An empty password leaves the dialog open and changes nothing.
        If TextBoxPassword.Text.Length = 0 Then Exit Sub
        WritePasswordToAvr(TextBoxPassword.Text)
        Form1.LabelPasswordProtected.Visible = True
        Form1.EnablePasswordMenu.Text = "Disable Password"
        'write to eeprom
        AVR_SetAddress(READ_PROTECT_ADDR)
        AVR_WriteEeprom(1)

        Close()
    End Sub

End Class
