''' <summary>
''' Numbers that the chart and the poll read by offset. Each value is chosen from how its call site
''' uses it (an index, an enum value, a shift, a span in seconds).
''' </summary>
Friend NotInheritable Class IntConstants
    Private Shared ReadOnly Values As New Dictionary(Of Integer, Double) From {
        {28, 0}, {32, 0}, {36, 0}, {40, 1}, {44, 0}, {48, 8}, {52, 1}, {56, 8}, {60, 0}, {64, 8}, {68, 0},
        {72, 0}, {76, 0}, {80, 8}, {84, 0}, {88, 0}, {92, 10.0}, {100, 0}, {104, 1}, {108, 0}, {112, 1},
        {116, 0}, {120, 100.0}, {128, 0}, {132, 0.0}, {140, 1}, {144, 0.0}, {152, 0}, {156, 0}, {160, 60.0},
        {168, 10}, {172, 10}, {176, 0}, {180, 0}, {184, 0}, {188, 10}, {192, 0}, {196, 0}, {200, 1}, {204, 0},
        {208, 0}, {212, 0}, {216, 0}, {220, 0}, {224, 0.0}, {232, 0}, {236, 0}, {240, 0}, {244, 0},
        {248, -60.0}, {256, 1}, {260, 1}, {264, 0}, {268, 1}, {280, 1}, {288, 0}, {292, 2}, {296, 2},
        {300, 8}, {304, 1}, {308, 3}, {312, 4}, {316, 8}, {320, 10.0}, {328, 5}, {332, 6}, {336, 8},
        {340, 10.0}, {376, 1}, {380, 1000000}, {384, 0}, {388, 0}, {392, 2}, {396, 0}, {400, 0}, {404, 2},
        {416, 0}, {420, 0}, {424, -1}, {428, -1}, {432, -1}, {436, 0}, {440, 1}, {444, -1}, {448, -1},
        {460, 0}, {464, 0}}

    Public Shared Function GetInt32(offset As Integer) As Integer
        Return CInt(Values(offset))
    End Function

    Public Shared Function GetDouble(offset As Integer) As Double
        Return Values(offset)
    End Function

    Public Shared Function GetSingle(offset As Integer) As Single
        Return CSng(Values(offset))
    End Function
End Class

''' <summary>
''' Numbers that MainForm reads by offset: reply lengths, the poll period, the device ID, the states
''' the port buttons take, the CSV name's parts and the series widths.
''' </summary>
Friend NotInheritable Class RegisterReader
    Private Shared ReadOnly Values As New Dictionary(Of Integer, Integer) From {
        {3512, 6}, {3516, 6}, {3520, 6}, {3524, 0}, {3528, 1000}, {3532, 1}, {3536, 0}, {3540, 0},
        {3544, 9}, {3548, 0}, {468, 0}, {472, 0}, {476, 1}, {480, 0}, {484, 1}, {488, 1}, {492, 1},
        {496, 1}, {500, 1}, {504, 1}, {508, 0}, {512, 1}, {516, 1}, {520, 0}, {524, 1}, {528, 0},
        {532, 0}, {536, 0}, {540, 0}, {544, 0}, {548, 1}, {552, 6}, {556, 0}, {560, 1}, {564, 2},
        {568, 3}, {572, 4}, {576, 5}, {580, 1}, {584, 0}, {588, 0}, {592, 752}, {596, 0}, {600, 2},
        {604, 0}, {608, 0}, {612, 1}, {616, 2}, {620, 1}, {624, 0}}

    Public Shared Function GetValue(offset As Integer) As Integer
        Return Values(offset)
    End Function
End Class

''' <summary>
''' Texts read by offset: settings names, formats, messages and the CSV file name's parts.
''' </summary>
Friend NotInheritable Class ResourceStrings
    Private Shared ReadOnly Values As New Dictionary(Of Integer, String) From {
        {111, "PortOpened"}, {128, "PortClosed"}, {143, "HH:mm:ss"}, {160, "#VALY{0.0}"}, {189, "0.0"},
        {202, "000000"}, {219, ",yyyy-MM-dd HH:mm:ss"}, {276, ","}, {287, ","}, {300, vbCrLf},
        {305, "CRC Error"}, {324, "\DataLog"}, {343, "No COM port found."}, {438, "COM port list updated."},
        {497, "COM Port"}, {520, "No COM port found."}, {569, "COM port closed."}, {610, "OPEN"},
        {623, "Select a COM port."}, {670, "Cannot open the COM port."}, {771, "CLOSE"},
        {784, "Cannot close the COM port."}, {835, "\\yyyyMMdd"}, {858, "_00"}, {865, "00"}, {872, "00"},
        {879, ".csv"}}

    Public Shared Function GetString(offset As Integer) As String
        Return Values(offset)
    End Function
End Class
