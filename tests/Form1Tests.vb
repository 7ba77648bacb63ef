Imports System.Windows.Forms
Imports Xunit

' All tests share Form1's default instance and the one stand-in unit.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Form1's jobs, clicked as a user would, against the stand-in unit that stubs/unit.sh starts.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Every test connects through this one port, so the unit's EEPROM carries over between tests
    ''' unless a test erases it.
    ''' </summary>
    Const UnitPort As String = "/tmp/ttyPSR"

    Private Function Shown() As Form1
        ' One default instance is shared by all tests, so field values carry over between tests;
        ' several tests put them back in Finally blocks.
        Dim main As Form1 = Global.DalveLin.My.MyProject.Forms.Form1
        main.Show()
        Return main
    End Function

    ' Form1 connected to the stand-in, whose EEPROM is erased first.
    Private Function ConnectedToErasedUnit() As Form1
        Dim main As Form1 = Shown()
        ' The port is opened here to erase the EEPROM (command 5); Connect's AVR_Open closes it
        ' before reopening.
        AVR_Open(UnitPort)
        AVR_SendCommand(5)
        main.PortBox.Text = UnitPort
        ' An empty result means Connect's catch showed no Error! box.
        Assert.Empty(Answering(AddressOf main.ConnectMenu.PerformClick))
        Return main
    End Function

    <Fact>
    Sub ConnectShowsTheUnitsName()
        ' The device code is read with D, not from the EEPROM, so erasing does not affect the
        ' name.
        Assert.Equal(DEVICE_NAME, ConnectedToErasedUnit().LabelDevice.Text)
        Assert.Equal("****", GetDeviceName(&H216))
    End Sub

    <Fact>
    Sub ConnectToAMissingPortGivesAMessage()
        Dim main As Form1 = Shown()
        main.PortBox.Text = "/tmp/no-such-port"
        ' Opening the missing port throws inside Connect's Try, giving exactly one Error! box.
        Assert.Equal({"Error!"}, Answering(AddressOf main.ConnectMenu.PerformClick))
    End Sub

    <Fact>
    Sub WriteThenReadBringsTheCalibrationBack()
        Dim main As Form1 = ConnectedToErasedUnit()
        Dim lastRpm As NumericUpDown = main.Ign2Rpm.Rpm(15)
        main.StaticAngle.Value = 12.5D
        main.Advance.Value = -3.2D
        main.Gpo1Rpm2.Value = 7000
        main.KickbackEnable.Checked = True
        ' Raising the last point keeps map 2's points rising, so Write's check lets it through.
        lastRpm.Value = 16000
        Assert.Empty(Answering(AddressOf main.WriteMenu.PerformClick))

        ' The values are changed on screen after the write, so only Read bringing the EEPROM back
        ' can restore the written ones.
        main.StaticAngle.Value = 20
        main.Advance.Value = 1
        main.Gpo1Rpm2.Value = 0
        main.KickbackEnable.Checked = False
        lastRpm.Value = 15000
        Assert.Empty(Answering(AddressOf main.ReadMenu.PerformClick))
        Assert.Equal({12.5D, -3.2D, 7000D, 16000D}, {main.StaticAngle.Value, main.Advance.Value, main.Gpo1Rpm2.Value, lastRpm.Value})
        Assert.True(main.KickbackEnable.Checked)
    End Sub

    <Fact>
    Sub ReadOfAnErasedUnitSaysTheDataExceedLimits()
        Dim main As Form1 = ConnectedToErasedUnit()
        main.StaticAngle.Value = 12
        ' With every byte at &HFF, Read shows Error! and leaves the fields untouched.
        Assert.Equal({"Error!"}, Answering(AddressOf main.ReadMenu.PerformClick))
        Assert.Equal(12D, main.StaticAngle.Value)
    End Sub

    <Fact>
    Sub WriteIsRefusedWhileTheRpmPointsOfMap1DoNotRise()
        Dim main As Form1 = ConnectedToErasedUnit()
        Dim secondRpm As NumericUpDown = main.Ign1Rpm.Rpm(2)
        ' All 15 points are in use, so point 2 falls inside the checked range.
        main.NrIgnPointsMap1.Value = 15
        ' A point equal to the one before it counts as not rising.
        secondRpm.Value = CType(main.Ign1Rpm.Rpm(1), NumericUpDown).Value
        Try
            Assert.Equal({"Error!"}, Answering(AddressOf main.WriteMenu.PerformClick))
            AVR_SetAddress(DESCRIPTION_ADDR)
            ' Nothing was written, so the first byte still reads as erased.
            Assert.Equal(&HFF, AVR_ReadEeprom())
        Finally
            ' The field is restored even when an assertion fails, because the form is shared.
            secondRpm.Value = 2000
        End Try
    End Sub

    <Fact>
    Sub OnlyTheUsedRpmPointsOfEachMapMustRise()
        Dim main As Form1 = Shown()
        Dim fifthRpm As NumericUpDown = main.Ign2Rpm.Rpm(5)
        main.NrIgnPointsMap2.Value = 15
        fifthRpm.Value = CType(main.Ign2Rpm.Rpm(4), NumericUpDown).Value
        Try
            Assert.Equal({0, 1}, {CInt(ControlRpmPointsMap1()), CInt(ControlRpmPointsMap2())})
            ' With only 4 points used, point 5 lies outside the checked range, and the same values
            ' pass.
            main.NrIgnPointsMap2.Value = 4
            Assert.Equal(0, CInt(ControlRpmPointsMap2()))
        Finally
            fifthRpm.Value = 5000
            main.NrIgnPointsMap2.Value = 15
        End Try
    End Sub

    <Fact>
    Sub APasswordGuardsReadingAlsoAfterANewConnect()
        Dim main As Form1 = ConnectedToErasedUnit()
        main.StaticAngle.Value = 12.5D
        Assert.Empty(Answering(AddressOf main.WriteMenu.PerformClick))
        Assert.Equal({"New Password"}, Answering(AddressOf main.EnablePasswordMenu.PerformClick, "secret"))

        ' The on-screen state is cleared, so the next Connect must read the protection flag from
        ' the unit again.
        main.LabelPasswordProtected.Visible = False
        main.EnablePasswordMenu.Text = "Enable Password"
        Assert.Empty(Answering(AddressOf main.ConnectMenu.PerformClick))
        Assert.True(main.LabelPasswordProtected.Visible)
        Assert.Equal("Disable Password", main.EnablePasswordMenu.Text)

        main.StaticAngle.Value = 20
        ' Both a wrong and an empty password give the prompt, then Error!, and the fields stay
        ' unchanged.
        Assert.Equal({"Password protected", "Error!"}, Answering(AddressOf main.ReadMenu.PerformClick, "wrong"))
        Assert.Equal({"Password protected", "Error!"}, Answering(AddressOf main.ReadMenu.PerformClick, ""))
        Assert.Equal(20D, main.StaticAngle.Value)
        Assert.Equal({"Password protected"}, Answering(AddressOf main.ReadMenu.PerformClick, "secret"))
        Assert.Equal(12.5D, main.StaticAngle.Value)
    End Sub

    <Fact>
    Sub AnEmptyNewPasswordWritesNothingAndKeepsTheWindowOpen()
        Dim main As Form1 = ConnectedToErasedUnit()
        ' An empty entry leaves the window open, so Answering, out of answers, closes it on its
        ' second pass; the flag byte stays erased.
        Assert.Equal({"New Password", "New Password"}, Answering(AddressOf main.EnablePasswordMenu.PerformClick, ""))
        Assert.False(main.LabelPasswordProtected.Visible)
        AVR_SetAddress(READ_PROTECT_ADDR)
        Assert.Equal(&HFF, AVR_ReadEeprom())
    End Sub

    <Fact>
    Sub DisablePasswordErasesAndUnprotectsTheUnit()
        Dim main As Form1 = ConnectedToErasedUnit()
        Assert.Empty(Answering(AddressOf main.WriteMenu.PerformClick))
        Assert.Equal({"New Password"}, Answering(AddressOf main.EnablePasswordMenu.PerformClick, "secret"))
        ' The disable window is confirmed, after which Read finds an erased image and fails.
        Assert.Equal({"Password Disable"}, Answering(AddressOf main.EnablePasswordMenu.PerformClick, ""))
        Assert.False(main.LabelPasswordProtected.Visible)
        Assert.Equal("Enable Password", main.EnablePasswordMenu.Text)
        Assert.Equal({"Error!"}, Answering(AddressOf main.ReadMenu.PerformClick))
    End Sub

    <Fact>
    Sub EditsRedrawTheChart()
        Dim main As Form1 = Shown()
        Dim angle As NumericUpDown = main.Ign1Angle.Angle(1)
        Dim rpm As NumericUpDown = main.Ign2Rpm.Rpm(15)
        ' A field edit and a point-count change must each replace ChartBox.Image.
        For Each edit As Action In {Sub() angle.Value += 1, Sub() rpm.Value += 10, Sub() main.NrIgnPointsMap1.Value -= 1}
            Dim before As Object = main.ChartBox.Image
            edit()
            Assert.NotSame(before, main.ChartBox.Image)
        Next
        ' Map 1 is restored to 15 points for the other tests on the shared form.
        main.NrIgnPointsMap1.Value = 15
    End Sub

    <Fact>
    Sub PowerValveWindowsOpenFromTheMenuAndCloseWithOkOrCancel()
        Dim main As Form1 = Shown()
        With Global.DalveLin.My.MyProject.Forms
            For Each button As Func(Of Button) In {Function() .FormPvClose.ButtonOk, Function() .FormPvClose.ButtonCancel}
                main.TestPvCloseMenu.PerformClick()
                Assert.True(.FormPvClose.Visible)
                ' The window shows 240 on both openings, whether it was last closed with OK or
                ' Cancel.
                Assert.Equal(240D, .FormPvClose.ClosePosition.Value)
                button().PerformClick()
                Assert.False(.FormPvClose.Visible)
            Next
            For Each button As Func(Of Button) In {Function() .FormPvOpen.ButtonOk, Function() .FormPvOpen.ButtonCancel}
                main.TestPvOpenMenu.PerformClick()
                Assert.True(.FormPvOpen.Visible)
                Assert.Equal(240D, .FormPvOpen.OpenPosition.Value)
                button().PerformClick()
                Assert.False(.FormPvOpen.Visible)
            Next
        End With
    End Sub

End Class
