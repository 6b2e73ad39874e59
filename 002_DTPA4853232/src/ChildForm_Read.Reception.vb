' Reads a device's memory in 256-byte blocks over a serial port. A background loop appends
' incoming bytes to a shared, locked list. The block timer checks that each frame has the expected
' length and CRC, copies it into the raw image buffer, and requests the next block, or restarts
' polling if the check fails. After the block stored at offset 2048, the pixel data is processed.
' For channel 0, the skip timer then restarts from block 0.
Imports System.Windows
Imports System.Drawing.Drawing2D

Partial Public Class ChildForm_Read
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table-driven CRC over bytes 5 through ilen-2, seeded with 255. Each step indexes the table
    ''' with the low byte XOR the data byte. Called with a frame length of 270, ilen is 266, so the
    ''' loop covers bytes 5 to 264.
    ''' </summary>
    Public Function CalcCRC16(ByRef idata() As Byte, ByRef ilen As UInt16)
        Dim i1, i2 As UInt16
        Dim ucCRCHi As UInt16 = 255
        For i1 = 5 To ilen - 2
            i2 = (ucCRCHi Xor idata(i1)) And &HFFI
            ' Integer division by 256 is a right shift of 8 bits, and the mask keeps the result to
            ' 16 bits.
            ucCRCHi = ((ucCRCHi \ 256) Xor _crcTable(i2)) And &HFFFFI
        Next
        Return ucCRCHi
    End Function

    '------------------using serial port to recevice data-----------------

    Private Sub ReceiveSerialData()
        ' This loop never returns and swallows every exception, so it has to run on its own
        ' thread.
        Do
            Try
                If SerialPort1.IsOpen Then

                    While SerialPort1.BytesToRead
                        _bytesAvailable = SerialPort1.BytesToRead
                        _receiveBuffer = New Byte(_bytesAvailable - 1) {}
                        SerialPort1.Read(_receiveBuffer, 0, _bytesAvailable)
                        ' Shares this lock with VerifyFrameCrc, which clears the list when it
                        ' consumes a frame.
                        SyncLock _receivedBytes
                            _receivedBytes.AddRange(_receiveBuffer)
                            _receivedCount += _bytesAvailable
                        End SyncLock
                    End While
                End If
            Catch ex As Exception

            End Try
        Loop While True

    End Sub

    Private Sub OnBlockTimerTick(ByVal sender As Object, ByVal e As EventArgs)

        If VerifyFrameCrc() = 1 Then
            Dim address As UInt16
            If _packetIndex <= 6 Then
                Array.Copy(_dataBuffer, 0, _rawBytes, _packetIndex * 256, 256)
                _requestSize = &HFF
                _packetIndex += &H1
                ' Each block sits 256 bytes further on, so index 3 requests address 0x300.
                address = &H0 + _packetIndex * &H100
                SendRequest(address, _requestSize)
                _progress += 12
                UpdateProgressBar()

            ElseIf _packetIndex = 7 Then
                Array.Copy(_dataBuffer, 0, _rawBytes, _packetIndex * 256, 256)
                _requestSize = &HFF
                _packetIndex += &H1
                ' After block 7, the next request goes to address 0 instead of 0x800.
                address = &H0
                SendRequest(address, _requestSize)
                _progress = 100
                UpdateProgressBar()
            ElseIf _packetIndex = 8 Then
                Array.Copy(_dataBuffer, 0, _rawBytes, 2048, 256)
                Timer_Block.Stop()
                ProcessPixelData()
                If _channel = 0 Then
                    Timer_skip.Interval = 200
                    Timer_skip.Start()
                Else
                    MetroProgressSpinner1.Spinning = False
                End If
            End If
        Else
            ' On a bad or incomplete frame, progress drops to 1 and polling starts again.
            _progress = &H1
            UpdateProgressBar()
            StartPolling()
        End If
    End Sub


    Private Function VerifyFrameCrc()

        SyncLock _receivedBytes
            ' Only a frame of exactly _dataLength bytes is checked. Any other count is discarded.
            If _receivedCount = _dataLength Then
                _receivedBytes.CopyTo(0, _dataBuffer, 0, _dataLength)
                _computedCrc = CalcCRC16(_dataBuffer, _dataLength - &H4I)
                ' The received CRC is big-endian, with its high byte at _dataLength-4 and its low
                ' byte at _dataLength-3.
                _receivedCrc = _dataBuffer(_dataLength - &H4I)
                _receivedCrc <<= &H8
                _receivedCrc = _receivedCrc Or _dataBuffer(_dataLength - &H3I)

                _receivedBytes.Clear()
                _receivedCount = 0
                If _computedCrc = _receivedCrc Then
                    Return (1)
                Else
                    Return (0)
                End If
            Else
                _receivedCount = 0
                _receivedBytes.Clear()
                Return (0)
            End If
        End SyncLock

    End Function

    Private Sub UpdateProgressBar()

        ' Clamped because the value can go past 100 after repeated additions of 12.
        If _progress > 100 Then _progress = 100
        ProgressBar_COM.Value = _progress

    End Sub


    Private Sub OnSkipTimerTick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_skip.Tick
        Timer_skip.Stop()
        _packetIndex = 0
        _requestSize = &HFF
        Dim address As UInt16 = &H0 + _packetIndex * &H100
        SendRequest(address, _requestSize)
        Timer_Block.Interval = 200
        Timer_Block.Start()
    End Sub

End Class
