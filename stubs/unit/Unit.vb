' Stand-in for the PSR-G01 ignition unit, which these machines lack: serves the unit's serial
' protocol on the port named by the first argument, over a 512-byte EEPROM held in memory that
' starts erased. A second argument gives another device code than &H215.
Module Unit

    Sub Main(ByVal args() As String)
        Dim eeprom(511) As Byte
        Dim addr As Integer = 0
        Dim deviceCode As Integer = If(args.Length > 1, CInt(args(1)), &H215)
        Dim port As New System.IO.Ports.SerialPort(args(0), 19200)

        EraseEeprom(eeprom)
        port.Open()
        Do
            Select Case Chr(port.ReadByte())
                Case "A"
                    addr = port.ReadByte() * 256
                    addr += port.ReadByte()
                    port.Write("K")
                Case "R"
                    port.Write(New Byte() {eeprom(addr Mod 512)}, 0, 1)
                    addr += 1
                Case "W"
                    eeprom(addr Mod 512) = port.ReadByte()
                    addr += 1
                    port.Write("K")
                Case "C"
                    If port.ReadByte() = 5 Then EraseEeprom(eeprom)
                    port.Write("K")
                Case "D"
                    port.Write(New Byte() {deviceCode >> 8, deviceCode And &HFF}, 0, 2)
            End Select
        Loop
    End Sub

    Private Sub EraseEeprom(ByVal eeprom() As Byte)
        For i As Integer = 0 To eeprom.Length - 1
            eeprom(i) = &HFF
        Next
    End Sub

End Module
