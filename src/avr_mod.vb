''' <summary>
''' The serial link to the unit at 19200 baud, 8N1. Each call sends one command byte and its
''' arguments, then reads the unit's answer; a unit that does not answer within a second throws.
''' </summary>
Module avr_mod
    Public AvrPort As New System.IO.Ports.SerialPort()

    Sub AVR_Open(ByVal portName As String)
        AvrPort.Close()
        AvrPort.PortName = portName
        AvrPort.BaudRate = 19200
        AvrPort.ReadTimeout = 1000
        AvrPort.Open()
    End Sub

    Private Function AVR_Send(ByVal ParamArray data() As Byte) As Byte
        AvrPort.DiscardInBuffer()
        AvrPort.Write(data, 0, data.Length)
        Return AvrPort.ReadByte()
    End Function

    ' "A", high byte, low byte; answer "K".
    Sub AVR_SetAddress(ByVal addr As UShort)
        AVR_Send(Asc("A"), addr >> 8, addr And &HFF)
    End Sub

    ' "R"; answer the byte at the address, which then moves on by one.
    Function AVR_ReadEeprom() As Byte
        Return AVR_Send(Asc("R"))
    End Function

    ' "W", data; answer "K". The address moves on by one.
    Sub AVR_WriteEeprom(ByVal data As Byte)
        AVR_Send(Asc("W"), data)
    End Sub

    ' "C", cmd; answer "K". Command 5 erases the whole EEPROM.
    Sub AVR_SendCommand(ByVal cmd As Byte)
        AVR_Send(Asc("C"), cmd)
    End Sub

    ' "D"; answer the device code, high byte first.
    Function AVR_ReadDeviceCode() As UInteger
        Return AVR_Send(Asc("D")) * 256 + AvrPort.ReadByte()
    End Function

End Module
