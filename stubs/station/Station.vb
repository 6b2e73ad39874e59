' Stand-in for one RS485 thermal sensor station (a device, not rebuilt here), for the
' station-number tool. It sits on the station's end of the socat line (see line.sh), holds a
' station number, takes a new one from the set-number broadcast and answers the read frame
' addressed to it. It is silent on a bad CRC or another station's number, and prints one line
' per 8-byte frame. Usage: mono Station.exe PORT [NUMBER]
Imports System.IO.Ports

Module Station

    Dim Number As Byte = &H10

    Sub Main(args As String())
        If args.Length > 1 Then Number = CByte(args(1))
        Dim port As New SerialPort(args(0), 9600)
        port.Open()
        Console.WriteLine("station {0} on {1}", Number, args(0))
        Dim pending As New List(Of Byte)
        Dim buffer(255) As Byte
        Do
            Dim count As Integer = port.Read(buffer, 0, buffer.Length)
            pending.AddRange(buffer.Take(count))
            While pending.Count >= 8
                Dim reply As Byte() = Answer(pending.GetRange(0, 8).ToArray())
                pending.RemoveRange(0, 8)
                If reply IsNot Nothing Then port.Write(reply, 0, reply.Length)
            End While
        Loop
    End Sub

    ''' <summary>
    ''' The reply to one request, or Nothing where the station stays silent. A reply starts with
    ''' the station number and carries the CRC of all but its last five bytes, high byte at
    ''' length - 4 and low byte at length - 3.
    ''' </summary>
    Function Answer(request As Byte()) As Byte()
        Dim frame As String = BitConverter.ToString(request)
        Dim crc As Integer = Crc16(request, 6)
        If request(6) <> (crc And &HFF) OrElse request(7) <> (crc >> 8) Then
            Console.WriteLine("{0}: bad CRC, silent", frame)
            Return Nothing
        End If
        Dim length As Integer
        If request(0) = 0 AndAlso request(1) = 0 Then
            ' The set-number broadcast carries the new number in byte 5.
            Number = request(5)
            length = 8
            Console.WriteLine("{0}: station number set to {1}", frame, Number)
        ElseIf request(0) = Number AndAlso request(1) = 1 Then
            ' The read frame asks for request(5) items of 5 bytes each.
            length = request(5) * 5 + 8
            Console.WriteLine("{0}: read by station {1}", frame, Number)
        Else
            Console.WriteLine("{0}: not for station {1}, silent", frame, Number)
            Return Nothing
        End If
        Dim reply(length - 1) As Byte
        reply(0) = Number
        reply(1) = request(1)
        Dim replyCrc As Integer = Crc16(reply, length - 5)
        reply(length - 4) = CByte(replyCrc >> 8)
        reply(length - 3) = CByte(replyCrc And &HFF)
        Return reply
    End Function

    ''' <summary>
    ''' CRC-16 with the reflected polynomial 0xA001 and seed 0, bit by bit.
    ''' </summary>
    Function Crc16(data As Byte(), count As Integer) As Integer
        Dim crc As Integer = 0
        For i As Integer = 0 To count - 1
            crc = crc Xor data(i)
            For b As Integer = 1 To 8
                crc = If((crc And 1) = 1, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function

End Module
