' Stand-in for the RS-485 infrared temperature sensor. socat links a pseudo-terminal at /dev/ttyUSB0
' to this program's standard input and output; it answers the poll and the ROM commands from its own
' state and ends when its input closes.
'   mono Sensor.exe OBJECT SENSOR [badcrc]
' OBJECT and SENSOR are the temperatures in degrees; badcrc spoils the CRC of every poll reply.
Module Sensor
    Private Id As Byte = 1
    Private Emissivity As Byte = 95

    Sub Main(args As String())
        Dim objectTenths As Short = CShort(Math.Round(Double.Parse(args(0), Globalization.CultureInfo.InvariantCulture) * 10))
        Dim sensorTenths As Short = CShort(Math.Round(Double.Parse(args(1), Globalization.CultureInfo.InvariantCulture) * 10))
        Dim badCrc As Boolean = args.Length > 2 AndAlso args(2) = "badcrc"
        Dim input As IO.Stream = Console.OpenStandardInput()
        Dim output As IO.Stream = Console.OpenStandardOutput()
        Do
            Dim frame As Byte() = ReadFrame(input)
            If frame Is Nothing Then Exit Do
            Dim last As Integer = frame.Length - 1
            If Crc(frame, last - 1) <> (frame(last - 1) * 256 + frame(last)) Then Continue Do
            Dim reply As Byte() = Nothing
            Select Case frame(1)
                Case &H4, &H3
                    If frame(0) = Id Then
                        reply = {Id, frame(1), 4, CByte((objectTenths >> 8) And &HFF), CByte(objectTenths And &HFF),
                                 CByte((sensorTenths >> 8) And &HFF), CByte(sensorTenths And &HFF), 0, 0}
                    End If
                Case &H41
                    If frame(0) = Id AndAlso frame(2) = &H1C Then reply = {Id, &H41, &H1C, Emissivity, 0, 0}
                Case &H42
                    If frame(0) = Id AndAlso frame(2) = &H22 Then
                        Emissivity = frame(3)
                        reply = {Id, &H42, &H22, Emissivity, 0, 0}
                    ElseIf (frame(0) = 0 OrElse frame(0) = Id) AndAlso frame(2) = &H24 Then
                        Id = frame(3)
                        reply = {Id, &H42, &H24, Id, 0, 0}
                    End If
            End Select
            If reply Is Nothing Then Continue Do
            Dim code As Integer = Crc(reply, reply.Length - 2)
            If badCrc AndAlso reply.Length = 9 Then code = code Xor &HFFFF
            reply(reply.Length - 2) = CByte(code >> 8)
            reply(reply.Length - 1) = CByte(code And &HFF)
            output.Write(reply, 0, reply.Length)
            output.Flush()
        Loop
    End Sub

    ''' <summary>
    ''' One frame: a poll (function &H04 or &H03) has 8 bytes, a ROM command 6. Nothing at the end
    ''' of the input.
    ''' </summary>
    Private Function ReadFrame(input As IO.Stream) As Byte()
        Dim head As Byte() = ReadBytes(input, 2)
        If head Is Nothing Then Return Nothing
        Dim rest As Byte() = ReadBytes(input, If(head(1) = &H4 OrElse head(1) = &H3, 6, 4))
        If rest Is Nothing Then Return Nothing
        Return head.Concat(rest).ToArray()
    End Function

    Private Function ReadBytes(input As IO.Stream, count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = input.Read(buffer, done, count - done)
            If n = 0 Then Return Nothing
            done += n
        End While
        Return buffer
    End Function

    ''' <summary>
    ''' CRC-16/MODBUS: register &HFFFF, each byte folded in low bit first with the polynomial &HA001.
    ''' </summary>
    Private Function Crc(data As Byte(), count As Integer) As Integer
        Dim register As Integer = &HFFFF
        For Each value As Byte In data.Take(count)
            register = register Xor value
            For shift As Integer = 1 To 8
                register = If((register And 1) = 1, (register >> 1) Xor &HA001, register >> 1)
            Next
        Next
        Return register
    End Function
End Module
