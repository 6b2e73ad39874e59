Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' One Form1, run on its own UI thread as the program runs it, for all the tests. It needs the
''' station line of stubs/station/line.sh; a second pty pair, /dev/ttyUSB486, has no station on
''' it, and the tests answer on its far end themselves.
''' </summary>
Public Class Form1Fixture
    Implements IDisposable

    Public Const StationPort As String = "/dev/ttyUSB485"
    Public Const PeerPort As String = "/dev/ttyUSB486"
    Public Form As Form1
    Public LoadedPorts As Object()
    Public LoadedIndex As Integer
    Private ReadOnly peerLine As Process

    Public Sub New()
        peerLine = Process.Start("socat", "pty,raw,echo=0,link=" & PeerPort & " pty,raw,echo=0,link=/tmp/peer486")
        Dim shown As New ManualResetEventSlim()
        Dim ui As New Thread(Sub()
                                 SpinWait.SpinUntil(Function() IO.File.Exists(PeerPort), 5000)
                                 Form = New Form1()
                                 AddHandler Form.Shown, Sub()
                                                            Dim list As ComboBox = Find(Of ComboBox)("ComboBox_COMLIST")
                                                            LoadedPorts = list.Items.Cast(Of Object).ToArray()
                                                            LoadedIndex = list.SelectedIndex
                                                            shown.Set()
                                                        End Sub
                                 Application.Run(Form)
                             End Sub)
        ui.IsBackground = True
        ui.Start()
        Assert.True(shown.Wait(30000), "Form1 did not show")
    End Sub

    Public Function Find(Of T As Control)(name As String) As T
        Return DirectCast(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Function OnUi(Of T)(work As Func(Of T)) As T
        Return DirectCast(Form.Invoke(work), T)
    End Function

    Public Sub OnUi(work As Action)
        Form.Invoke(work)
    End Sub

    Public Function Text(name As String) As String
        Return OnUi(Function() Find(Of Control)(name).Text)
    End Function

    ''' <summary>
    ''' Clicks as a user does. The click is posted, since it may open a modal message box.
    ''' </summary>
    Public Sub Click(name As String, Optional times As Integer = 1)
        For i As Integer = 1 To times
            Form.BeginInvoke(New Action(Sub() Find(Of Button)(name).PerformClick()))
        Next
        Form.Invoke(New Action(Sub()
                               End Sub))
    End Sub

    ''' <summary>
    ''' Waits for the message box that a click opened, closes it and returns its text.
    ''' </summary>
    Public Function TakeMessage() As String
        Dim field As FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic).GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim message As String = Nothing
        SpinWait.SpinUntil(Function()
                               message = OnUi(Function()
                                                  For Each box As Form In Application.OpenForms
                                                      If box IsNot Form Then
                                                          box.Close()
                                                          Return CStr(field.GetValue(box))
                                                      End If
                                                  Next
                                                  Return Nothing
                                              End Function)
                               Return message IsNot Nothing
                           End Function, 5000)
        Return message
    End Function

    ''' <summary>
    ''' Closes any open port, picks the named one in the list and opens it.
    ''' </summary>
    Public Sub OpenPort(port As String)
        Click("Bt_COM_CLOSE")
        OnUi(Sub() Find(Of ComboBox)("ComboBox_COMLIST").SelectedItem = port)
        Click("Bt_COM_OPEN")
        Assert.Equal("已連線", Text("_LB_COM_STATUS"))
    End Sub

    ''' <summary>
    ''' Steps the station number to 16 with + and −, then up to the given multiple of 16.
    ''' </summary>
    Public Sub PickNumber(number As Integer)
        Click("BT_ID_INC")
        Click("BT_ID_DEC", 15)
        Click("BT_ID_INC", number \ 16 - 1)
        Assert.Equal(CStr(number), Text("LB_ID"))
    End Sub

    ''' <summary>
    ''' The form checks the reply 2 s after a write or read.
    ''' </summary>
    Public Sub AwaitCheck()
        Thread.Sleep(2600)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Invoke(New Action(AddressOf Form.Close))
        ' Terminated, not killed, so that socat removes its links.
        Process.Start("kill", CStr(peerLine.Id)).WaitForExit()
    End Sub

End Class

Public Class Form1Tests
    Implements IClassFixture(Of Form1Fixture)

    Private ReadOnly ui As Form1Fixture

    Public Sub New(fixture As Form1Fixture)
        ui = fixture
    End Sub

    <Fact>
    Public Sub Start_ListsThePortsOnLoad()
        Assert.Contains(Form1Fixture.StationPort, ui.LoadedPorts)
        Assert.Contains(Form1Fixture.PeerPort, ui.LoadedPorts)
        Assert.Equal(0, ui.LoadedIndex)
    End Sub

    <Fact>
    Public Sub FindPorts_ClosesThePortRefillsTheListAndReports()
        ui.OpenPort(Form1Fixture.StationPort)
        ui.Click("Bt_Find_COM")
        Assert.Equal("連接埠:搜索成功", ui.TakeMessage())
        Assert.Equal("未連線", ui.Text("_LB_COM_STATUS"))
        Assert.Equal(ui.OnUi(Function() SerialPort.GetPortNames().Length), ui.OnUi(Function() ui.Find(Of ComboBox)("ComboBox_COMLIST").Items.Count))
    End Sub

    <Fact>
    Public Sub OpenAndClosePort_SetTheStatusAndReportAnUnusableChoice()
        ' The port group lies in front, where the mouse reaches 開啟連接埠.
        Assert.Equal("GroupBox_COM", ui.OnUi(Function()
                                                 Dim open As Button = ui.Find(Of Button)("Bt_COM_OPEN")
                                                 Dim centre = ui.Form.PointToClient(open.PointToScreen(New Drawing.Point(open.Width \ 2, open.Height \ 2)))
                                                 Return ui.Form.GetChildAtPoint(centre).Name
                                             End Function))
        ui.OpenPort(Form1Fixture.StationPort)
        ui.Click("Bt_COM_CLOSE")
        Assert.Equal("未連線", ui.Text("_LB_COM_STATUS"))

        ' No item selected, as a name typed into the list leaves it on Windows: nothing to open.
        ui.OnUi(Sub() ui.Find(Of ComboBox)("ComboBox_COMLIST").SelectedIndex = -1)
        ui.Click("Bt_COM_OPEN")
        Assert.Equal("由於無效參數,開啟串口連接失敗,請使用搜索樹連接埠", ui.TakeMessage())
        Assert.Equal("未連線", ui.Text("_LB_COM_STATUS"))
    End Sub

    <Fact>
    Public Sub StationNumber_StepsBy16From16To240()
        ui.Click("BT_ID_INC")
        ui.Click("BT_ID_DEC", 20)
        Assert.Equal("16", ui.Text("LB_ID"))
        ui.Click("BT_ID_INC")
        Assert.Equal("32", ui.Text("LB_ID"))
        ui.Click("BT_ID_INC", 20)
        Assert.Equal("240", ui.Text("LB_ID"))
        ui.Click("BT_ID_DEC")
        Assert.Equal("224", ui.Text("LB_ID"))
    End Sub

    <Fact>
    Public Sub Write_StationTakesTheNumber_NobodyAnswering_Fails_NoPort_Asks()
        ui.PickNumber(48)
        ui.OpenPort(Form1Fixture.StationPort)
        ui.Click("BT_WRITE")
        ui.AwaitCheck()
        Assert.Equal("48寫入成功", ui.Text("LB_IDWRITE"))

        ui.OpenPort(Form1Fixture.PeerPort)
        ui.Click("BT_WRITE")
        ui.AwaitCheck()
        Assert.Equal("48寫入失敗", ui.Text("LB_IDWRITE"))

        ui.Click("Bt_COM_CLOSE")
        ui.Click("BT_WRITE")
        Assert.Equal("請連接好連接埠", ui.TakeMessage())
    End Sub

    <Fact>
    Public Sub Read_SucceedsOnlyForTheStationsNumber()
        ui.PickNumber(80)
        ui.OpenPort(Form1Fixture.StationPort)
        ui.Click("BT_WRITE")
        ui.AwaitCheck()
        ui.Click("BT_READ")
        ui.AwaitCheck()
        Assert.Equal("80號站寫入成功", ui.Text("LB_TEMPREAD"))

        ui.PickNumber(96)
        ui.Click("BT_READ")
        ui.AwaitCheck()
        Assert.Equal("96號站寫入失敗", ui.Text("LB_TEMPREAD"))
    End Sub

    <Fact>
    Public Sub Crc16_IsTheReflectedA001CrcWithSeed0()
        Dim data As Byte() = Text.Encoding.ASCII.GetBytes("123456789")
        Assert.Equal(&HBB3D, CInt(ui.Form.CalcCRC16(data, 9)))
    End Sub

    ''' <summary>
    ''' Replies written by hand on the far end of the station-less line: only an 8-byte reply that
    ''' starts with the station number and carries the CRC of bytes 0 to 2, high byte first at
    ''' bytes 4 and 5, passes.
    ''' </summary>
    <Fact>
    Public Sub ReplyCheck_NeedsExactLengthStationNumberAndCrc()
        ui.PickNumber(112)
        ui.OpenPort(Form1Fixture.PeerPort)
        Using peer As New SerialPort("/tmp/peer486", 9600)
            peer.Open()
            Dim read As Func(Of Byte(), String) =
                Function(reply As Byte())
                    ui.Click("BT_READ")
                    peer.Write(reply, 0, reply.Length)
                    ui.AwaitCheck()
                    Return ui.Text("LB_TEMPREAD")
                End Function
            Dim replyFrom As Func(Of Byte, Byte()) =
                Function(station As Byte)
                    Dim reply As Byte() = {station, 1, 0, 0, 0, 0, 0, 0}
                    Dim crc As Integer = CInt(ui.Form.CalcCRC16(reply, 3))
                    reply(4) = CByte(crc >> 8)
                    reply(5) = CByte(crc And &HFF)
                    Return reply
                End Function
            Dim good As Byte() = replyFrom(112)
            Assert.Equal("112號站寫入成功", read(good))

            Dim badCrc As Byte() = CType(good.Clone(), Byte())
            badCrc(5) = CByte(badCrc(5) Xor 1)
            Assert.Equal("112號站寫入失敗", read(badCrc))
            Assert.Equal("112號站寫入失敗", read(good.Concat({CByte(0)}).ToArray()))

            Assert.Equal("112號站寫入失敗", read(replyFrom(128)))
        End Using
    End Sub

End Class
