' Handles the form's serial port and polling: choosing and opening a COM port, sending 8-byte read
' requests, and starting and stopping the timer-driven poll. Timer_Block doubles as the "poll in
' progress" flag: while it is enabled, port search and new requests are ignored. StartPolling
' resets the shared receive buffer and sends the first request, and StopRequests re-enables the
' controls. Changes to the min and max references rebuild the 256-entry lookup table that maps a
' level index to a value between the two.
Imports System.Threading
Imports System.IO


Partial Public Class ChildForm_Read
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien"
#End Region


#Region "Refresh port"

    ''' <summary>
    ''' An already open port is closed first and then reopened with the selected name. Any exception
    ''' from naming or opening the port ends in the Catch branch, which marks the port closed.
    ''' </summary>
    Private Sub OpenSerialPort(sender As Object, e As EventArgs) Handles Bt_COM_OPEN.Click
        Try

            If (SerialPort1.IsOpen = True) Then
                SerialPort1.Close()
                MessageBox.Show("COM Port was busy!")
            End If

            If ComboBox1.Items.Count > 0 Then
                SerialPort1.PortName = ComboBox1.SelectedItem.ToString
                SerialPort1.Open()
                Label_COM.Text = "Port Open"
            Else
                Label_COM.Text = "Port Closed"
                MessageBox.Show("Try again")
                Exit Sub
            End If
        Catch ex As Exception
            Label_COM.Text = "Port Closed"
            MessageBox.Show("Port connection is already open." & vbCrLf & "Please disconnect it from other applications and try again!")
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Does nothing while a poll is running, so the port cannot be closed under an active request
    ''' cycle.
    ''' </summary>
    Private Sub FindComPorts(sender As Object, e As EventArgs) Handles Bt_Find_COM.Click
        If Timer_Block.Enabled = True Then
            Exit Sub
        End If
        If (SerialPort1.IsOpen = True) Then
            SerialPort1.Close()
            Label_COM.Text = "Port Closed"
        End If
        ComboBox1.Items.Clear()

        For Each port In System.IO.Ports.SerialPort.GetPortNames
            ComboBox1.Items.Add(port)
        Next

        ' The first port found is preselected, so the open button can be pressed straight away.
        If ComboBox1.Items.Count > 0 Then
            ComboBox1.SelectedIndex = 0
            MessageBox.Show("Select Port and connect!", "Notification")
            Exit Sub
        End If
        If ComboBox1.Items.Count = 0 Then
            MessageBox.Show("Kết nối Model vầo máy trạm và nhấn nút Find COM Port")
            Exit Sub
        End If
    End Sub

#End Region
#Region "REQUEST"
    ''' <summary>
    ''' Builds the request frame as device id, the function code, address high byte, address low
    ''' byte, 0, and count. It then adds a CRC16 over those six bytes, low byte first. With a count
    ''' of 2, _dataLength becomes 2 * 128 + 8 = 264.
    ''' </summary>
    Private Sub SendRequest(ByRef Param_Addr_byte As UShort, ByRef Num_Byte_Request_byte As Byte)
        Try
            _dataLength = Num_Byte_Request_byte * 128 + 8
            ' Stale input is dropped before sending, so bytes from an earlier exchange are not
            ' read as part of this reply.
            SerialPort1.DiscardInBuffer()
            _frameBuffer(0) = _deviceId
            _frameBuffer(1) = Function_Request._03H
            _frameBuffer(2) = (Param_Addr_byte >> 8) And &HFF
            _frameBuffer(3) = Param_Addr_byte And &HFF
            _frameBuffer(4) = 0
            _frameBuffer(5) = Num_Byte_Request_byte
            _computedCrc = CalcCRC16(_frameBuffer, 6)
            _frameBuffer(6) = _computedCrc And &HFF
            _frameBuffer(7) = (_computedCrc >> 8) And &HFF
            SerialPort1.Write(_frameBuffer, 0, 8)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The channel and progress counters are reset only when no poll is already running.
    ''' </summary>
    Private Sub RequestOnce(sender As Object, e As EventArgs) Handles BT_Request_Once.Click
        If (SerialPort1.IsOpen = False) Then
            MessageBox.Show("Chưa kết nối cổng COM!")
            Exit Sub
        End If
        If Timer_Block.Enabled = True Then
            Exit Sub
        Else
            _progress = 0
            _channel = 0
            StartPolling()
        End If

    End Sub

    ''' <summary>
    ''' Locks every port and request control until StopRequests turns them back on.
    ''' </summary>
    Private Sub RequestRepeat(sender As Object, e As EventArgs) Handles BT_Request_Repeat.Click
        If (SerialPort1.IsOpen = True) Then
            BT_ID_DEC.Enabled = False
            BT_ID_INC.Enabled = False
            Bt_Find_COM.Enabled = False
            Bt_COM_OPEN.Enabled = False
            Bt_COM_CLOSE.Enabled = False
            BT_Request_Once.Enabled = False
            BT_Request_Repeat.Enabled = False
            _progress = 0
            ' If a poll is already running, the controls stay locked but polling is not restarted.
            If (Timer_Block.Enabled = False) Then
                _channel = 0
                StartPolling()
            Else
                Exit Sub
            End If


        Else
            MessageBox.Show("Chưa kết nối cổng COM!")
            Exit Sub
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Stops the timer first, so the buffer is not reset while the timer is still running.
    ''' </summary>
    Private Sub StartPolling()
        Timer_Block.Stop()
        ' The lock guards the received buffer and its count, which other code also uses under the
        ' same lock.
        SyncLock _receivedBytes
            _receivedBytes.Clear()
            _receivedCount = 0
        End SyncLock
        _packetIndex = 0
        _requestSize = 2
        Dim selow As UShort
        ' With _packetIndex at 0, the first request always targets Base_Address_DTPH_REQUEST
        ' itself.
        selow = Base_Address_DTPH_REQUEST + _packetIndex * 2
        SendRequest(selow, _requestSize)
        ' Waits 100 ms before the timer runs again after the first request.
        Timer_Block.Interval = 100
        Timer_Block.Start()
        MetroProgressSpinner1.Spinning = True
    End Sub


    Private Sub StopRequests(sender As Object, e As EventArgs) Handles BT_Stop.Click

        BT_Request_Once.Enabled = True
        BT_Request_Repeat.Enabled = True
        BT_ID_DEC.Enabled = True
        BT_ID_INC.Enabled = True
        Bt_Find_COM.Enabled = True
        Bt_COM_OPEN.Enabled = True
        Bt_COM_CLOSE.Enabled = True
        BT_Request_Once.Enabled = True
        ' Disabling Timer_Block clears the in-progress flag checked by the port and request
        ' handlers.
        Timer_Block.Enabled = False
        Timer_skip.Stop()
        ' Timer_EN_BT is started with a 200 ms interval after the other timers are stopped.
        Timer_EN_BT.Interval = 200
        Timer_EN_BT.Start()
        MetroProgressSpinner1.Spinning = False
    End Sub

    Private Overloads Sub OnFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The log writer is closed only when _logWriterOpen is set.
        If (_logWriterOpen = True) Then
            Try
                _logWriter.Close()
            Catch ex As Exception

            End Try

        End If
        ' The capture thread is aborted before the port closes.
        _captureThread.Abort()
        SerialPort1.Close()
    End Sub
    ''' <summary>
    ''' Entry i is _minRange + i * step, where step is the span divided by 256. For example, min 0
    ''' and max 1024 give a step of 4, so entry 255 is 1020, one step short of max. If max is below
    ''' min, the step is negative and the table descends.
    ''' </summary>
    Private Sub BuildLookupTable()
        _offsetValue = (_maxRange - _minRange)
        _levelStep = (_maxRange - _minRange) / 256

        Dim i As Integer
        For i = 0 To 255 Step 1
            _lookupTable(i) = _minRange + (_levelStep * i)
        Next
        i = 0
    End Sub
    Private Sub IncrementMinReference(sender As Object, e As EventArgs) Handles BT_INC_MIN.Click
        ' Limits the reference to 0 through 4095. Min and max are adjusted separately, and nothing
        ' keeps min below max.
        If _minRange < 4095 Then
            _minRange += 1
            ' The label shows the reference divided by a value read from the packed resources,
            ' formatted to three digits. The table is then rebuilt so lookups use the new bound.
            LB_REF_MIN.Text = Format(_minRange / Global.Resources.PackedResourceReader.ReadDouble(6420), "000")
            BuildLookupTable()

        End If

    End Sub

    Private Sub DecrementMinReference(sender As Object, e As EventArgs) Handles BT_DEC_MIN.Click
        If _minRange > 0 Then
            _minRange -= 1
            LB_REF_MIN.Text = Format(_minRange / Global.Resources.PackedResourceReader.ReadDouble(6436), "000")
            BuildLookupTable()
        End If
    End Sub

    Private Sub IncrementMaxReference(sender As Object, e As EventArgs) Handles BT_INC_MAX.Click
        If _maxRange < 4095 Then
            _maxRange += 1
            LB_REF_MAX.Text = Format(_maxRange / Global.Resources.PackedResourceReader.ReadDouble(6452), "000")
            BuildLookupTable()
        End If
    End Sub

    Private Sub DecrementMaxReference(sender As Object, e As EventArgs) Handles BT_DEC_MAX.Click
        If _maxRange > 0 Then
            _maxRange -= 1
            LB_REF_MAX.Text = Format(_maxRange / Global.Resources.PackedResourceReader.ReadDouble(6468), "000")
            BuildLookupTable()
        End If
    End Sub
End Class
