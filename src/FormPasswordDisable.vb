''' <summary>
''' Turns protection off: sends command 5 to the device, clears the EEPROM flag, and resets the main
''' form's indicator and menu text.
''' </summary>
Public Class FormPasswordDisable

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        AVR_SendCommand(5)
        'EEPROM commands
        AVR_SetAddress(READ_PROTECT_ADDR)
        ' Zero clears the flag that setting a password writes as 1.
        AVR_WriteEeprom(0)
        Form1.EnablePasswordMenu.Text = "Enable Password"
        Form1.LabelPasswordProtected.Visible = False

        Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Close()
    End Sub

End Class
