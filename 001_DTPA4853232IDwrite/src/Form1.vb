' Drives a station-ID tool over a serial port. The buttons pick a station number, send an 8-byte
' command ending in a CRC-16, and start a timer that later judges the reply. A background thread
' started at load keeps polling the open port and gathers incoming bytes until they reach the
' reply length held in eventLen. It then checks that reply's CRC and raises ID_SET_ok or ID_REC_ok
' according to CurrentStatus, so each button handler sets CurrentStatus and each sender sets
' eventLen before the reply arrives. The timer handlers read the copied reply in RecCheckDOK and
' the flags to show success or failure, then clear their flag.
Imports System.IO.Ports
Imports System.Threading

Public Class Form1
    Const STATUS_SET_WRITE As Integer = 0
    Const STATUS_SET_READ As Integer = 1

    ''' <summary>
    ''' Holds one of the STATUS_SET_* constants and decides which flag a good reply sets.
    ''' </summary>
    Dim CurrentStatus As Byte = 0           '當前選擇的狀態
    ''' <summary>
    ''' Steps in 0x10 units between 0 and 0xF0; it is the station address of read commands and the
    ''' new ID of write commands, and the timers compare reply byte 0 with it.
    ''' </summary>
    Dim CurrentID As Byte = 0               '當前選擇的站號
    ''' <summary>
    ''' Set by the reading thread, read and cleared by the timer handlers; both flags are reset to
    ''' False whenever a new chunk of bytes is read.
    ''' </summary>
    Dim ID_REC_ok As Boolean = False
    Dim ID_SET_ok As Boolean = False

    Dim eventData_Array(255) As Byte            '事件的資料緩存
    ''' <summary>
    ''' 256-entry lookup table built once in New.
    ''' </summary>
    Dim crcarray() As UShort                    '防止每次都要重新計算一次CRC表

    Dim crc As UShort
    Dim rx_crc As UShort
    Dim ReadCount As Byte
    ''' <summary>
    ''' Created with the form and started in Form1_Load.
    ''' </summary>
    Dim Thread_serialRead As Thread = New Thread(AddressOf serialRead)

    Dim RecDataLen As UShort
    Dim rxData_Array() As Byte                  '收資料緩存
    Dim RecData_Array(255) As Byte
    ''' <summary>
    ''' Expected reply length in bytes; each sender overwrites it before writing.
    ''' </summary>
    Dim eventLen As UShort = 13                 '事件的長度
    ''' <summary>
    ''' Holds the last complete reply frame; byte 0 is checked against CurrentID.
    ''' </summary>
    Dim RecCheckDOK(255) As Byte

    ''' <summary>
    ''' Table-driven reflected CRC-16 with seed 0: each byte XORed into the low byte of crc picks a
    ''' table entry, which is XORed with crc shifted right by 8. Only the first ilen bytes of idata
    ''' are used, and the table must already be built, so it works only after New has run.
    ''' </summary>
    Function CalcCRC16(ByRef idata() As Byte, ByRef ilen As UShort)
        '必須在PC端與裝置端都一至才能正常使用
        Dim crc As UShort
        Dim i As UShort
        Dim idx As UShort

        crc = 0                                             '種子

        For i = 0 To ilen - 1                               '資料數
            idx = (crc Xor idata(i)) And &HFF               '計算序列
            crc = ((crc \ 256) Xor crcarray(idx)) And &HFFFF     '計算crc
        Next i

        Return crc                                          '返回crc16
    End Function

    Sub New()
        ' 設計工具需要此呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
        ' CRC表只算一次: 反射多項式 0xA001
        ReDim crcarray(255)
        ' Each entry is the byte value n shifted right eight times, XORing 0xA001 whenever the bit
        ' shifted out is 1.
        For n As Integer = 0 To 255
            Dim c As Integer = n
            For b As Integer = 1 To 8
                If (c And 1) = 1 Then c = (c >> 1) Xor &HA001 Else c = c >> 1
            Next
            crcarray(n) = c
        Next
    End Sub

    ''' <summary>
    ''' Runs forever on the background thread, polling with no wait between checks; i counts the
    ''' bytes gathered for the current frame and tmplist holds them.
    ''' </summary>
    Private Sub serialRead()
        Dim tmplist As New List(Of Byte)
        Dim i As Integer

        i = 0

ThreadRescan:
        Try
            If (SerialPort1.IsOpen = True) Then
Rescan:
                ' Drains every waiting chunk by jumping back to Rescan; when nothing is waiting,
                ' control falls through to ThreadRescan and polls again.
                If (SerialPort1.BytesToRead() <> 0) Then        '在串口被打開之後
                    RecDataLen = SerialPort1.BytesToRead()                       '接受到的資料大小

                    ReDim rxData_Array(RecDataLen - 1)                              '為緩沖的資料量

                    SerialPort1.Read(rxData_Array, 0, RecDataLen)                '讀取資料
                    tmplist.AddRange(rxData_Array)

                    i = i + RecDataLen

                    crc = 0
                    rx_crc = 0
                    ID_REC_ok = False
                    ID_SET_ok = False

                    '判斷當前 全部接收到的資料 是否等於 整個事件的長度
                    If (i = eventLen) Then
                        ' A frame is accepted only when the byte count lands exactly on eventLen;
                        ' with eventLen 8, chunks of 3 and 5 bytes complete it, while chunks of 5
                        ' and 4 give 9 and fall into the branch that discards all 9.
                        tmplist.CopyTo(0, RecCheckDOK, 0, eventLen)

                        ' The CRC covers bytes 0 to eventLen-6 and is compared with a value built
                        ' high byte first from bytes eventLen-4 and eventLen-3; with eventLen 8
                        ' that is bytes 0 to 2 checked against bytes 4 and 5.
                        crc = CalcCRC16(RecCheckDOK, eventLen - 5)                                 '計算CRC檢查值

                        rx_crc = RecCheckDOK(eventLen - 4)                         '取CRC檢查值
                        rx_crc = rx_crc << 8
                        rx_crc = rx_crc Or RecCheckDOK(eventLen - 3)

                        ' The flag raised depends on CurrentStatus at the moment the frame
                        ' completes; a failed CRC leaves both flags False.
                        If (crc = rx_crc) Then                                 '這裡是事件判斷的重點了 所有功能都需要在這裡進行選擇了
                            If (CurrentStatus = STATUS_SET_READ) Then
                                ID_REC_ok = True
                            ElseIf (CurrentStatus = STATUS_SET_WRITE) Then
                                ID_SET_ok = True
                            End If
                        End If

                        ' Reset after every complete frame, matched or not, so the next reply
                        ' counts from zero.
                        tmplist.Clear()
                        i = 0

                    ElseIf (i > eventLen) Then                         '資料串爆掉了
                        '資料太多 重新開始
                        i = 0
                        tmplist.Clear()
                    End If

                    GoTo Rescan
                End If
            End If
        Catch ex As Exception
            ' A frame cut short by the failure is dropped, so the next frame starts counting at 0.
            i = 0
            tmplist.Clear()
        End Try
        GoTo ThreadRescan
    End Sub

    Private Sub BT_ID_INC_Click(sender As Object, e As EventArgs) Handles BT_ID_INC.Click
        ' From 0 the first press gives 0x10; because the check runs before adding, the value stops
        ' at 0xF0 (240).
        If (CurrentID < &HF0) Then
            CurrentID = CurrentID + &H10
        End If

        LB_ID.Text = CurrentID.ToString()
    End Sub

    Private Sub BT_ID_DEC_Click(sender As Object, e As EventArgs) Handles BT_ID_DEC.Click
        ' Pressing never takes it below 0x10; the starting 0 stays as it is because 0 is not above
        ' 0x10.
        If (CurrentID > &H10) Then
            CurrentID = CurrentID - &H10
        End If

        LB_ID.Text = CurrentID.ToString()
    End Sub

    Private Sub Bt_Find_COM_Click(sender As Object, e As EventArgs) Handles Bt_Find_COM.Click
        If (SerialPort1.IsOpen = True) Then
            ' Closed before the list is rebuilt so a different port name can be chosen and opened
            ' later.
            SerialPort1.Close()

            _LB_COM_STATUS.Text = "未連線"
        End If

        ComboBox_COMLIST.Items.Clear()

        For Each Com As String In SerialPort.GetPortNames()
            ComboBox_COMLIST.Items.Add(Com)
        Next
        If (ComboBox_COMLIST.Items.Count > 0) Then
            ComboBox_COMLIST.SelectedIndex = 0                                  ' 這裡可以進行一次連接的
            MessageBox.Show("連接埠:搜索成功", "搜索串口")
        ElseIf (ComboBox_COMLIST.Items.Count = 0) Then
            MessageBox.Show("無發現設備請重新設置COM連接埠")
        End If
    End Sub

    Private Sub Bt_COM_OPEN_Click(sender As Object, e As EventArgs) Handles Bt_COM_OPEN.Click
        ' 通過下拉式選單 開啟 關閉連接埠
        Try
            ' An open port is closed first, then the code goes on to open whichever port is
            ' selected.
            If (SerialPort1.IsOpen = True) Then                                             '如果連接埠已經運行
                SerialPort1.Close()

                MessageBox.Show("再次點擊開啟連接結果錯誤,將自動關閉連接埠")
            End If
            If (ComboBox_COMLIST.Items.Count > 0) Then                                       '如果發現可用的連接埠
                ' With no selected item, ToString throws and the Catch reports the failure.
                SerialPort1.PortName = ComboBox_COMLIST.SelectedItem.ToString()
                SerialPort1.Open()

                _LB_COM_STATUS.Text = "已連線"
            Else
                _LB_COM_STATUS.Text = "未連線"

                MessageBox.Show("未找到可用連接埠")
            End If
        Catch ex As Exception
            _LB_COM_STATUS.Text = "未連線"
            MessageBox.Show("由於無效參數,開啟串口連接失敗,請使用搜索樹連接埠")
        End Try
    End Sub

    Private Sub Bt_COM_CLOSE_Click(sender As Object, e As EventArgs) Handles Bt_COM_CLOSE.Click
        SerialPort1.Close()

        If (SerialPort1.IsOpen = False) Then
            _LB_COM_STATUS.Text = "未連線"
        End If
    End Sub

    Private Sub BT_WRITE_Click(sender As Object, e As EventArgs) Handles BT_WRITE.Click
        ' 設定寫入ID

        '先檢查COM開啟
        If (SerialPort1.IsOpen = True) Then                             '串口已經打開
            ' Set before sending so the reading thread raises ID_SET_ok for this command's reply.
            CurrentStatus = STATUS_SET_WRITE
            BT_READ.Enabled = True
            BT_ID_DEC.Enabled = True
            BT_ID_INC.Enabled = True
            LB_IDWRITE.Text = ""
            ProgressBar_ID.Value = 0                                    '顯示圖表開始

            sendSetSerialID(CurrentID)

            ' The write result is judged only when this timer first ticks.
            Timer_ID_WRITE.Start()
        Else
            MessageBox.Show("請連接好連接埠")
        End If
    End Sub

    Private Sub BT_READ_Click(sender As Object, e As EventArgs) Handles BT_READ.Click
        '讀取資料
        If (SerialPort1.IsOpen = True) Then                              '連接埠已經打開
            '當前狀態為讀取資料
            CurrentStatus = STATUS_SET_READ

            BT_WRITE.Enabled = True
            BT_ID_DEC.Enabled = True
            BT_ID_INC.Enabled = True
            LB_TEMPREAD.Text = ""
            ProgressBar_READ.Value = 0                                      '顯示圖表開始
            ' 啟動事件1
            ReadCount = 0

            ' ReadCount is 0 here, so the expected reply length becomes 8.
            sendGetSerialID(&H0, ReadCount)
            Timer_READ.Start()                                          '啟動Timer 顯示讀取 等待OK和 Error
        Else
            MessageBox.Show("請連接好連接埠")
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            For Each Com As String In SerialPort.GetPortNames()
                ComboBox_COMLIST.Items.Add(Com)
            Next
            ' On an empty list this assignment throws and the Catch shows the no-port message; the
            ' reader thread is still started below.
            ComboBox_COMLIST.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show("未找到可用連接埠")
        End Try

        Try
            ' Background, so the endless polling loop does not keep the process alive after the
            ' form closes.
            Thread_serialRead.IsBackground = True
            Thread_serialRead.Start()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub sendGetSerialID(ByRef ID_ADDR As UShort, ByRef ID_T As Byte)
        Try
            ' Reply length grows by 5 per unit of ID_T: 0 gives 8, 1 gives 13.
            eventLen = ID_T * 5 + 8
            SerialPort1.DiscardInBuffer()               '每次發送新命令之前，先清空一次緩沖資料
            ' Command layout: station ID, 1, register address high then low, 1, ID_T, then the CRC
            ' with its low byte first.
            eventData_Array(0) = CurrentID
            eventData_Array(1) = 1
            eventData_Array(2) = ID_ADDR >> 8 And &HFF
            eventData_Array(3) = ID_ADDR And &HFF
            eventData_Array(4) = 1
            eventData_Array(5) = ID_T

            '計算資料CRC檢查值
            crc = CalcCRC16(eventData_Array, 6)

            eventData_Array(6) = crc And &HFF
            eventData_Array(7) = crc >> 8 And &HFF

            SerialPort1.Write(eventData_Array, 0, 8)

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub sendSetSerialID(ByRef ID_NEW As Byte)
        Try
            ' The reply to a write is expected to be 8 bytes.
            eventLen = 8
            SerialPort1.DiscardInBuffer()               '每次發送新命令之前，先清空一次緩沖資料

            ' Sent to address 0 with the new station ID in byte 5.
            eventData_Array(0) = 0
            eventData_Array(1) = 0              '長度H
            eventData_Array(2) = 8                  '長度L
            eventData_Array(3) = 0
            eventData_Array(4) = 1
            eventData_Array(5) = ID_NEW

            '計算資料CRC檢查值
            crc = CalcCRC16(eventData_Array, 6)

            ' CRC over bytes 0 to 5, sent low byte first.
            eventData_Array(6) = crc And &HFF
            eventData_Array(7) = crc >> 8 And &HFF
            SerialPort1.Write(eventData_Array, 0, 8)

            ' 啟動事件1
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per read command because it stops itself: it re-enables the controls and reports
    ''' success only when a CRC-valid reply arrived while reading and its first byte equals
    ''' CurrentID.
    ''' </summary>
    Private Sub Timer_Read_Tick(sender As Object, e As EventArgs) Handles Timer_READ.Tick
        ProgressBar_READ.Value = 0
        Timer_READ.Stop()

        BT_WRITE.Enabled = True
        BT_ID_DEC.Enabled = True
        BT_ID_INC.Enabled = True

        '顯示ID號碼與檢查ID號碼是否一致
        Try
            If (RecCheckDOK(0) = CurrentID And ID_REC_ok) Then
                LB_TEMPREAD.Text = CurrentID & "號站寫入成功"

            Else
                LB_TEMPREAD.Text = CurrentID & "號站寫入失敗"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

        ' Cleared so a stale success is not reported for the next read.
        ID_REC_ok = False

    End Sub

    ''' <summary>
    ''' Same one-shot check for the write command, using ID_SET_ok.
    ''' </summary>
    Private Sub Timer_ID_WRITE_Tick(sender As Object, e As EventArgs) Handles Timer_ID_WRITE.Tick
        ProgressBar_ID.Value = 0
        Timer_ID_WRITE.Stop()

        BT_READ.Enabled = True
        BT_ID_DEC.Enabled = True
        BT_ID_INC.Enabled = True

        '檢查是否回覆OK
        Try
            If (RecCheckDOK(0) = CurrentID And ID_SET_ok) Then
                LB_IDWRITE.Text = CurrentID & "寫入成功"

            Else
                LB_IDWRITE.Text = CurrentID & "寫入失敗"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

        ' Cleared so the next write must earn its own success.
        ID_SET_ok = False

    End Sub


End Class
