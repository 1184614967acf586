' Stand-in for the 6-cell battery balancer device: it speaks the device's serial protocol on its
' standard input and output (socat joins them to a pseudo-terminal) and computes every answer from
' its own state. It is not the device's firmware.
'
' Options: --firmware 3.07  --serial <24 hex digits>  --cells 3700,3710,...  --temperature 25
'          --bootloader (start in the bootloader)  --uninitialised (parameters not yet initialised)
'          --image <file> (where a firmware image received by XMODEM is written)
Imports System.Collections.Generic
Imports System.IO

Module Balancer

    ReadOnly Input As Stream = Console.OpenStandardInput()
    ReadOnly Output As Stream = Console.OpenStandardOutput()

    ' The reply to a parameter read: 0xFE, then the 29-byte block, index 1 to 29 as the program's
    ' SetParameters writes it.
    ReadOnly Block As Byte() = {&HFE, 6, &H3F, 2, &HFF, &HC0, &H5D, &H78, &H69, 1, 15, &H68, &H10, &HD8, &HE, 20,
                                0, 0, 10, 3, 0, 0, 4, 1, 0, 0, 45, &HB4, &H5F, 50}
    Dim Initialised As Boolean = True
    Dim InBootloader As Boolean = False
    Dim FirmwareMajor As Byte = 3
    Dim FirmwareMinor As Byte = 7
    Dim SerialNumber As Byte() = {1, &H23, &H45, &H67, &H89, &HAB, &HCD, &HEF, 1, &H23, &H45, &H67}
    Dim Cells As Integer() = {3950, 3960, 3940, 3970, 3955, 3950}
    Dim Temperature As Integer = 25
    Dim ImageFile As String = "firmware.bin"

    Sub Main(args As String())
        For i = 0 To args.Length - 1
            Select Case args(i)
                Case "--firmware"
                    Dim parts = args(i + 1).Split("."c)
                    FirmwareMajor = CByte(parts(0))
                    FirmwareMinor = CByte(parts(1))
                Case "--serial"
                    For b = 0 To 11
                        SerialNumber(b) = Convert.ToByte(args(i + 1).Substring(2 * b, 2), 16)
                    Next
                Case "--cells" : Cells = Array.ConvertAll(args(i + 1).Split(","c), Function(s) CInt(s))
                Case "--temperature" : Temperature = CInt(args(i + 1))
                Case "--bootloader" : InBootloader = True
                Case "--uninitialised" : Initialised = False
                Case "--image" : ImageFile = args(i + 1)
            End Select
        Next

        Dim image As New List(Of Byte)
        Dim expected As Byte = 1
        Do
            Dim first = Input.ReadByte()
            If first < 0 Then Exit Do
            If first = &HFE Then
                Dim header = ReadExactly(2)
                Dim data = ReadExactly(header(1))
                If InBootloader Then
                    ' The bootloader answers any request with "C", its call for an XMODEM-CRC sender.
                    Send(AscW("C"c))
                    image.Clear()
                    expected = 1
                Else
                    Answer(header(0), data)
                End If
            ElseIf InBootloader AndAlso first = 1 Then
                Dim rest = ReadExactly(132)
                If rest(0) = expected AndAlso rest(1) = (Not expected And &HFF) AndAlso
                   Crc16(rest, 2, 128) = (CInt(rest(130)) << 8 Or rest(131)) Then
                    image.AddRange(rest.Skip(2).Take(128))
                    expected = CByte((expected + 1) And &HFF)
                    Send(6)
                Else
                    Send(&H15)
                End If
            ElseIf InBootloader AndAlso first = 4 Then
                File.WriteAllBytes(ImageFile, image.ToArray())
                Send(6)
                ' A complete download starts the new firmware.
                InBootloader = False
            End If
        Loop
    End Sub

    Private Sub Answer(command As Byte, data As Byte())
        Dim activeCells = Math.Min(Block(1) And 7, Cells.Length)
        Select Case command
            Case 1
                If data.Length = 29 Then
                    Array.Copy(data, 0, Block, 1, 29)
                    Initialised = True
                Else
                    Send(Block)
                End If
            Case 2
                Dim reply(18) As Byte
                reply(0) = &HFE
                For c = 0 To Math.Min(Cells.Length, 6) - 1
                    reply(2 * c + 1) = CByte(Cells(c) And &HFF)
                    reply(2 * c + 2) = CByte(Cells(c) >> 8)
                Next
                reply(17) = CByte(Temperature And &HFF)
                Send(reply)
            Case 3
                Dim maxCell = Block(11) Or (CInt(Block(12)) << 8)
                Dim minCell = Block(13) Or (CInt(Block(14)) << 8)
                Dim active = Cells.Take(activeCells).ToArray()
                Dim lowest = If(active.Length > 0, active.Min(), 0)
                Dim balancing, warnings As Integer
                For c = 0 To active.Length - 1
                    ' A cell more than the tolerance above the lowest cell is being balanced.
                    If active(c) > lowest + Block(15) Then balancing = balancing Or (1 << c)
                    If active(c) < minCell Then warnings = warnings Or 1
                    If active(c) > maxCell Then warnings = warnings Or 4
                Next
                Send(&HFE, If(Initialised, 1, 0), 0, balancing, warnings)
            Case 4 : Send(&HFE, activeCells)
            Case 5 : Send(&HFE, FirmwareMinor, FirmwareMajor)
            Case 6 : Send({CByte(&HFE)}.Concat(SerialNumber).ToArray())
            Case 7
                InBootloader = True
                Send(AscW("C"c))
        End Select
    End Sub

    ' CRC-16 with polynomial &H1021 and initial value 0, as XMODEM-CRC uses.
    Private Function Crc16(data As Byte(), start As Integer, count As Integer) As Integer
        Dim crc = 0
        For i = start To start + count - 1
            crc = crc Xor (CInt(data(i)) << 8)
            For bit = 0 To 7
                crc = If((crc And &H8000) <> 0, ((crc << 1) Xor &H1021) And &HFFFF, crc << 1)
            Next
        Next
        Return crc
    End Function

    Private Function ReadExactly(count As Integer) As Byte()
        Dim data(count - 1) As Byte
        Dim got = 0
        While got < count
            Dim n = Input.Read(data, got, count - got)
            If n <= 0 Then Environment.Exit(0)
            got += n
        End While
        Return data
    End Function

    Private Sub Send(ParamArray data As Byte())
        Output.Write(data, 0, data.Length)
        Output.Flush()
    End Sub

End Module
