''' <summary>
''' Maps the device's EEPROM byte layout to Form1's controls. The address constants are byte offsets
''' into a calibration string with two characters per byte, so a field at address a starts at
''' character a*2. ShowCalibration decodes such a string into the form, and CollectCalibration
''' encodes the form in the same field order: a 16-byte description, scalar settings, 15 angles and
''' 15 RPM points for each of two maps, then the remaining options. Fractional values such as angles
''' are stored as integers in tenths. Separate helpers check that the RPM points rise and read or
''' write an eight-character password through the AVR_ calls.
''' </summary>
Module device_mod
    Public Const DEVICE_NAME As String = "PSR-G01"
    Public Const DEVICE_CODE As UShort = &H215
    ''' <summary>
    ''' The description occupies bytes 0 to 15, so the first setting, STATIC_ANGLE_ADDR at &amp;H10,
    ''' follows it directly.
    ''' </summary>
    Public Const DESCRIPTION_ADDR As UShort = &H0
    Public Const STATIC_ANGLE_ADDR As UShort = &H10
    Public Const REV_LIMIT_1_ADDR As UShort = &H12
    Public Const REV_LIMIT_2_ADDR As UShort = &H14
    Public Const DELAY_COMP_ADDR As UShort = &H16
    Public Const SELECTED_IGN_MAP_ADDR As UShort = &H17
    Public Const NR_IGN_POINTS_1_ADDR As UShort = &H18
    Public Const NR_IGN_POINTS_2_ADDR As UShort = &H19
    ''' <summary>
    ''' Each map has 15 two-byte angles: map 1 uses &amp;H1A–&amp;H37 and map 2 uses
    ''' &amp;H38–&amp;H55. The RPM tables follow at &amp;H56 and &amp;H74, ending just before
    ''' ADVANCE_ADDR at &amp;H92.
    ''' </summary>
    Public Const ANGLE_ADDR As UShort = &H1A
    Public Const REV_ADDR As UShort = &H56
    Public Const ADVANCE_ADDR As UShort = &H92
    Public Const IGN_MAP_SW_ADDR As UShort = &H93
    Public Const KICKBACK_PROTECTION_ADDR As UShort = &H94
    Public Const LOBE_LENGTH_ADDR As UShort = &H95
    Public Const MIN_STARTING_RPM_ADDR As UShort = &H97
    Public Const STARTING_RETARD_ADDR As UShort = &H99
    Public Const GPO1_INVERT_ADDR As UShort = &H9B
    Public Const GPO1_RPM_ADDR As UShort = &H9C
    Public Const GPO1_TYPE_ADDR As UShort = &HA0
    Public Const ENABLE_CHARGE_BOOST_ADDR As UShort = &HA1
    Public Const PULSES_PER_REV_ADDR As UShort = &HA2
    Public Const TRIG_MODE_ADDR As UShort = &HA3
    Public Const LAST_AVR_ADDR As UShort = &HA4
    '----------------------------------------------------
    Public Const READ_PROTECT_ADDR As UShort = &H1F6
    ''' <summary>
    ''' The password takes eight bytes starting here.
    ''' </summary>
    Public Const PASSWORD_ADDR As UShort = &H1F7


    ''' <summary>
    ''' Entry t is read from character (addr + t*2)*2 as a 4-character field and divided by 10. For
    ''' ANGLE_ADDR (26) and t = 1 that is character 56. The collection is 1-based, hence t + 1.
    ''' </summary>
    Private Sub ShowAngleArray(ByVal array As ClassDrawIgnMap, ByVal NrOfControls As Integer, ByVal addr As UShort, ByVal dString As String)
        Dim c As NumericUpDown
        With array
            For t As Byte = 0 To NrOfControls - 1
                c = CType(.Angle(t + 1), NumericUpDown)
                c.Value = (Convert16StrToDec(dString.Substring((addr + t * 2) * 2, 4))) / 10
            Next
        End With
    End Sub

    ''' <summary>
    ''' Works like ShowAngleArray, but the RPM values are stored whole and not scaled.
    ''' </summary>
    Private Sub ShowRpmArray(ByVal array As ClassDrawIgnMap, ByVal NrOfControls As Integer, ByVal addr As UShort, ByVal dString As String)
        Dim c As NumericUpDown
        With array
            For t As Byte = 0 To NrOfControls - 1
                c = CType(.Rpm(t + 1), NumericUpDown)
                c.Value = (Convert16StrToDec(dString.Substring((addr + t * 2) * 2, 4)))
            Next
        End With
    End Sub

    Sub ShowCalibration(ByVal dataString As String)
        Try
            With Form1
                ' Offsets are byte addresses doubled, for example 32 = &H10*2. A 4-character slice
                ' is a two-byte field, and a 2-character slice is one byte.
                .StaticAngle.Value = (Convert16StrToDec(dataString.Substring(32, 4))) / 10
                .RevLimit1.Value = Convert16StrToDec(dataString.Substring(36, 4))
                .RevLimit2.Value = Convert16StrToDec(dataString.Substring(40, 4))
                .DelayComp.Value = ConvertStrToDec(dataString.Substring(44, 2))
                .IgnitionMap.Value = ConvertStrToDec(dataString.Substring(46, 2))
                .NrIgnPointsMap1.Value = ConvertStrToDec(dataString.Substring(48, 2))
                .NrIgnPointsMap2.Value = ConvertStrToDec(dataString.Substring(50, 2))

                ' 56 (&H38) is the start of map 2 angles and 116 (&H74) the start of map 2 RPM.
                ShowAngleArray(.Ign1Angle, 15, ANGLE_ADDR, dataString)
                ShowAngleArray(.Ign2Angle, 15, 56, dataString)
                ShowRpmArray(.Ign1Rpm, 15, REV_ADDR, dataString)
                ShowRpmArray(.Ign2Rpm, 15, 116, dataString)

                ' Advance is the only field read as signed, one byte in tenths, at 292 = &H92*2.
                .Advance.Value = ConvertStrToSignedDec(dataString.Substring(292, 2)) / 10
                ' Any nonzero flag byte counts as checked.
                .MapSwitch.Checked = (ConvertStrToDec(dataString.Substring(294, 2)) <> 0)
                .KickbackEnable.Checked = (ConvertStrToDec(dataString.Substring(296, 2)) <> 0)
                .LobeLength.Value = (Convert16StrToDec(dataString.Substring(298, 4))) / 10
                .MinStartingRpm.Value = Convert16StrToDec(dataString.Substring(302, 4))
                .StartingRetard.Value = (Convert16StrToDec(dataString.Substring(306, 4))) / 10
                .Gpo1Invert.Checked = (ConvertStrToDec(dataString.Substring(310, 2)) <> 0)
                .Gpo1Rpm1.Value = Convert16StrToDec(dataString.Substring(312, 4))
                .Gpo1Rpm2.Value = Convert16StrToDec(dataString.Substring(316, 4))
                .ComboGPO1.SelectedIndex = ConvertStrToDec(dataString.Substring(320, 2))
                .ChargeBoost.Checked = (ConvertStrToDec(dataString.Substring(322, 2)) <> 0)
                .PulsesPerRev.Value = ConvertStrToDec(dataString.Substring(324, 2))
                .TriggerMode.Value = ConvertStrToDec(dataString.Substring(326, 2))

            End With
        Catch
            ' Any failure lands here, including a decoded value outside a control's
            ' Minimum/Maximum. Fields assigned before the failing one keep their new values, and
            ' the later ones stay unchanged.
            MsgBox("Some data points exceeds limits.", MsgBoxStyle.OkOnly, "Error!")
        End Try

    End Sub

    Function CollectCalibration() As String
        Dim dataString As String = ""
        Dim nmChar As Integer
        Dim descReplace As String

        descReplace = Form1.LabelDescription.Text
        ' The description is padded with spaces to exactly 16 characters, so the fixed-size field
        ' below always gets 16 bytes.
        If descReplace.Length < 16 Then
            For i As Byte = descReplace.Length To 15
                descReplace &= " "
            Next
        End If

        ' Only the first 16 characters are encoded, one byte each from Asc, so a longer
        ' description is cut off.
        For i As Byte = 0 To 15
            nmChar = Asc(descReplace.Substring(i, 1))
            dataString &= ConvertDecToStr(nmChar)
        Next
        ' Tenths are scaled back to integers before encoding, for example 12.3 degrees becomes
        ' 123. The append order must follow the address layout, because ShowCalibration reads by
        ' fixed offsets.
        dataString &= Convert16DecToStr(CType(Form1.StaticAngle.Value * 10, Int16))
        dataString &= Convert16DecToStr(CType(Form1.RevLimit1.Value, Int16))
        dataString &= Convert16DecToStr(CType(Form1.RevLimit2.Value, Int16))
        dataString &= ConvertDecToStr(CType(Form1.DelayComp.Value, Int16))
        dataString &= ConvertDecToStr(CType(Form1.IgnitionMap.Value, Int16))
        dataString &= ConvertDecToStr(CType(Form1.NrIgnPointsMap1.Value, Int16))
        dataString &= ConvertDecToStr(CType(Form1.NrIgnPointsMap2.Value, Int16))


        ' Emits map 1 angles, then map 2 angles, then both RPM tables, matching &H1A, &H38, &H56
        ' and &H74.
        With Form1.Ign1Angle
            Dim c As NumericUpDown
            For i As Byte = 0 To 14
                c = CType(.Angle(i + 1), NumericUpDown)
                dataString &= Convert16DecToStr(CType(c.Value * 10, Int16))
            Next
        End With

        With Form1.Ign2Angle
            Dim c As NumericUpDown
            For i As Byte = 0 To 14
                c = CType(.Angle(i + 1), NumericUpDown)
                dataString &= Convert16DecToStr(CType(c.Value * 10, Int16))
            Next
        End With

        With Form1.Ign1Rpm
            Dim c As NumericUpDown
            For i As Byte = 0 To 14
                c = CType(.Rpm(i + 1), NumericUpDown)
                dataString &= Convert16DecToStr(CType(c.Value, Int16))
            Next
        End With

        With Form1.Ign2Rpm
            Dim c As NumericUpDown
            For i As Byte = 0 To 14
                c = CType(.Rpm(i + 1), NumericUpDown)
                dataString &= Convert16DecToStr(CType(c.Value, Int16))
            Next
        End With
        dataString &= ConvertDecToStr(CType(Form1.Advance.Value * 10, Int16))
        ' CType of True to Int16 gives -1, and And 1 turns it into 1, so each flag is written as 0
        ' or 1.
        dataString &= ConvertDecToStr(CType(Form1.MapSwitch.Checked, Int16) And 1)
        dataString &= ConvertDecToStr(CType(Form1.KickbackEnable.Checked, Int16) And 1)
        dataString &= Convert16DecToStr(CType(Form1.LobeLength.Value * 10, Int16))
        dataString &= Convert16DecToStr(CType(Form1.MinStartingRpm.Value, Int16))
        dataString &= Convert16DecToStr(CType(Form1.StartingRetard.Value * 10, Int16))
        dataString &= ConvertDecToStr(CType(Form1.Gpo1Invert.Checked, Int16) And 1)
        dataString &= Convert16DecToStr(CType(Form1.Gpo1Rpm1.Value, Int16))
        dataString &= Convert16DecToStr(CType(Form1.Gpo1Rpm2.Value, Int16))
        dataString &= ConvertDecToStr(CType(Form1.ComboGPO1.SelectedIndex, Int16))
        dataString &= ConvertDecToStr(CType(Form1.ChargeBoost.Checked, Int16) And 1)
        dataString &= ConvertDecToStr(CType(Form1.PulsesPerRev.Value, Int16))
        dataString &= ConvertDecToStr(CType(Form1.TriggerMode.Value, Int16))


        Return dataString
    End Function

    ''' <summary>
    ''' Returns the name only for the one known device code, and "****" for anything else.
    ''' </summary>
    Function GetDeviceName(ByVal Device As UInteger) As String
        Select Case Device
            Case DEVICE_CODE
                Return DEVICE_NAME
        End Select
        Return "****"
    End Function

    ''' <summary>
    ''' Returns 1 as soon as any point among the first NrIgnPointsMap1 RPM values is not strictly
    ''' greater than the one before it, and 0 otherwise. For example, 1000, 2000, 2000 gives 1. With
    ''' one point or fewer, the loop does not run and the result is 0.
    ''' </summary>
    Function ControlRpmPointsMap1()
        Dim c As NumericUpDown
        Dim rpm1 As Integer
        Dim rpm2 As Integer
        Dim cnt As Byte = 0

        With Form1.Ign1Rpm
            ' The collection is 1-based, so the loop compares Rpm(i) with Rpm(i + 1) for i up to
            ' count - 1.
            For i As Byte = 1 To Form1.NrIgnPointsMap1.Value - 1
                c = CType(.Rpm(i), NumericUpDown)
                rpm1 = c.Value
                c = CType(.Rpm(i + 1), NumericUpDown)
                rpm2 = c.Value
                If (rpm1 >= rpm2) Then
                    cnt = 1
                    Exit For
                End If
            Next
        End With

        Return cnt
    End Function

    ''' <summary>
    ''' Same check as ControlRpmPointsMap1, applied to map 2 and its own point count.
    ''' </summary>
    Function ControlRpmPointsMap2()
        Dim c As NumericUpDown
        Dim rpm1 As Integer
        Dim rpm2 As Integer
        Dim cnt As Byte = 0

        With Form1.Ign2Rpm
            For i As Byte = 1 To Form1.NrIgnPointsMap2.Value - 1
                c = CType(.Rpm(i), NumericUpDown)
                rpm1 = c.Value
                c = CType(.Rpm(i + 1), NumericUpDown)
                rpm2 = c.Value
                If (rpm1 >= rpm2) Then
                    cnt = 1
                    Exit For
                End If
            Next
        End With

        Return cnt
    End Function

    ''' <summary>
    ''' Sets the start address once and then makes eight read calls, building an eight-character
    ''' string. This includes any trailing spaces that WritePasswordToAvr added as padding.
    ''' </summary>
    Function ReadPasswordFromAvr() As String
        Dim value As String = ""

        AVR_SetAddress(PASSWORD_ADDR)
        For i As Byte = 0 To 7
            value &= Chr(AVR_ReadEeprom())
        Next
        Return value
    End Function

    Sub WritePasswordToAvr(ByVal password As String)
        ' Pads with spaces to eight characters. Characters past the eighth are never written, so
        ' only the first eight are kept.
        For i As Byte = password.Length To 7
            password &= " "
        Next

        AVR_SetAddress(PASSWORD_ADDR)
        For i As Byte = 0 To 7
            AVR_WriteEeprom(CType(Asc(password.Substring(i, 1)), Byte))
        Next
    End Sub

End Module
