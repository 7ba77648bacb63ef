''' <summary>
''' Main window of the calibration tool. On load it lists the serial ports, builds the label, RPM
''' and angle fields of both ignition maps, draws the chart, and redraws the chart when either map's
''' point count changes. Connect opens the chosen port, then shows the unit's name and whether it is
''' password protected. Read asks for the password when the unit is protected, pulls the EEPROM
''' image as hex text and hands it to ShowCalibration. Write refuses to run unless the used RPM
''' points of both maps rise, then sends the CollectCalibration image starting at DESCRIPTION_ADDR.
''' </summary>
Public Class Form1
    Public Ign1Angle As New ClassDrawIgnMap
    Public Ign1Rpm As New ClassDrawIgnMap
    Public Ign2Angle As New ClassDrawIgnMap
    Public Ign2Rpm As New ClassDrawIgnMap

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PortBox.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        Ign1Rpm.DrawPointLabel(GroupBoxMap1, 10, 18, 15)
        Ign1Rpm.DrawIgnRpm(GroupBoxMap1, 10, 33, 15)
        Ign1Angle.DrawIgnAngle(GroupBoxMap1, 10, 55, 15)
        Ign2Rpm.DrawPointLabel(GroupBoxMap2, 10, 18, 15)
        Ign2Rpm.DrawIgnRpm(GroupBoxMap2, 10, 33, 15)
        Ign2Angle.DrawIgnAngle(GroupBoxMap2, 10, 55, 15)
        ComboGPO1.SelectedIndex = 0
        DrawIgnChart()
        ' Attached after the maps exist, as ClassDrawIgnMap does for its fields.
        AddHandler NrIgnPointsMap1.ValueChanged, AddressOf NrIgnPoints_ValueChanged
        AddHandler NrIgnPointsMap2.ValueChanged, AddressOf NrIgnPoints_ValueChanged
    End Sub

    Private Sub NrIgnPoints_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DrawIgnChart()
    End Sub

    Private Sub ConnectMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectMenu.Click
        Try
            AVR_Open(PortBox.Text)
            LabelDevice.Text = GetDeviceName(AVR_ReadDeviceCode())
            AVR_SetAddress(READ_PROTECT_ADDR)
            ' A value of 1 at READ_PROTECT_ADDR marks the unit as protected; any other value, such
            ' as an erased &HFF, leaves it open.
            LabelPasswordProtected.Visible = (AVR_ReadEeprom() = 1)
            EnablePasswordMenu.Text = If(LabelPasswordProtected.Visible, "Disable Password", "Enable Password")
        Catch ex As Exception
            ' A missing port or a unit that times out lands here, and the labels keep whatever the
            ' earlier steps set.
            MsgBox("No unit on " & PortBox.Text & ": " & ex.Message, MsgBoxStyle.OkOnly, "Error!")
        End Try
    End Sub

    Private Sub ReadMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadMenu.Click
        Dim dataString As String = ""
        Dim description As String = ""

        AVR_SetAddress(READ_PROTECT_ADDR)
        If AVR_ReadEeprom() = 1 Then
            Dim password As String = InputBox("Password:", "Password protected")
            ' The entry is padded with spaces to at least eight characters before the comparison;
            ' a cancelled InputBox gives an empty string, which becomes eight spaces.
            If password.PadRight(8) <> ReadPasswordFromAvr() Then
                MsgBox("Wrong password.", MsgBoxStyle.OkOnly, "Error!")
                Exit Sub
            End If
        End If

        AVR_SetAddress(DESCRIPTION_ADDR)
        ' The unit moves its address on after each R, so one SetAddress covers all LAST_AVR_ADDR
        ' bytes, each turned into two hex characters.
        For i As Integer = 0 To LAST_AVR_ADDR - 1
            dataString &= ConvertDecToStr(AVR_ReadEeprom())
        Next
        ' The first 16 bytes (32 hex characters) hold the description, one character code per
        ' byte.
        For i As Integer = 0 To 15
            description &= Chr(ConvertStrToDec(dataString.Substring(i * 2, 2)))
        Next
        LabelDescription.Text = description.TrimEnd()
        ShowCalibration(dataString)
    End Sub

    Private Sub WriteMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteMenu.Click
        ' A result of 1 means that map's used RPM points do not rise, so nothing is written.
        If ControlRpmPointsMap1() = 1 Or ControlRpmPointsMap2() = 1 Then
            MsgBox("The RPM points of each map must rise.", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        Dim dataString As String = CollectCalibration()
        AVR_SetAddress(DESCRIPTION_ADDR)
        ' Each hex pair is one byte, and each W moves the unit's address on by one.
        For i As Integer = 0 To dataString.Length \ 2 - 1
            AVR_WriteEeprom(ConvertStrToDec(dataString.Substring(i * 2, 2)))
        Next
    End Sub

    Private Sub EnablePasswordMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnablePasswordMenu.Click
        If EnablePasswordMenu.Text = "Enable Password" Then
            FormNewPassword.ShowDialog()
        Else
            FormPasswordDisable.ShowDialog()
        End If
    End Sub

    Private Sub TestPvCloseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestPvCloseMenu.Click
        FormPvClose.Show()
    End Sub

    Private Sub TestPvOpenMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestPvOpenMenu.Click
        FormPvOpen.Show()
    End Sub

End Class
