''' <summary>
''' The sensor's RS-485 protocol on MainForm.SerialPort1: the function and command codes, the frames
''' and their CRC-16/MODBUS, which every frame carries high byte first.
''' </summary>
Public Class AppConfig
    Public PrimaryFunction As Byte = &H4
    Public SecondaryFunction As Byte = &H3
    Public ReadCommand As Byte = &H41
    Public WriteCommand As Byte = &H42
    Public CalculatedCrc As UShort
    Public ReceivedCrc As UShort

    ''' <summary>
    ''' CRC-16/MODBUS of the first Length bytes: start &HFFFF, reflected polynomial &HA001.
    ''' </summary>
    Public Function ComputeCrc(Frame As Byte(), Length As UShort) As UShort
        Dim crc As UShort = &HFFFF
        For i As Integer = 0 To Length - 1
            crc = crc Xor Frame(i)
            For bit As Integer = 1 To 8
                If (crc And 1) = 1 Then
                    crc = (crc >> 1) Xor &HA001US
                Else
                    crc >>= 1
                End If
            Next
        Next
        Return crc
    End Function

    ''' <summary>
    ''' Asks the device at Address for Count registers from Start.
    ''' </summary>
    Public Sub SendRequest(Address As Byte, FunctionCode As Byte, Start As UShort, Count As UShort)
        Send(New Byte() {Address, FunctionCode, CByte(Start >> 8), CByte(Start And &HFF), CByte(Count >> 8), CByte(Count And &HFF), 0, 0})
    End Sub

    ''' <summary>
    ''' A ROM command: read or write one register of the device at Address.
    ''' </summary>
    Public Sub SendPacket(Address As Byte, Command As Byte, Register As Byte, Value As Byte)
        Send(New Byte() {Address, Command, Register, Value, 0, 0})
    End Sub

    ''' <summary>
    ''' Fills the frame's last two bytes with the CRC of the others and writes it to the port.
    ''' </summary>
    Private Sub Send(Frame As Byte())
        Dim crc As UShort = ComputeCrc(Frame, CUShort(Frame.Length - 2))
        Frame(Frame.Length - 2) = CByte(crc >> 8)
        Frame(Frame.Length - 1) = CByte(crc And &HFF)
        MainForm.SerialPort1.Write(Frame, 0, Frame.Length)
    End Sub
End Class
