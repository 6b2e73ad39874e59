Partial Class ChildForm_Read
    Inherits System.Windows.Forms.Form

#Region "   "

    Friend WithEvents Panel_Referance As System.Windows.Forms.Panel
    Friend WithEvents _Label_REF_MAX As System.Windows.Forms.Label
    Friend WithEvents _Label_REF_MIN As System.Windows.Forms.Label
    Friend WithEvents _Label_IMAGE_REF_BAR As System.Windows.Forms.Label
    Friend WithEvents LB_REF_MAX As System.Windows.Forms.Label
    Friend WithEvents BT_DEC_MAX As System.Windows.Forms.Button
    Friend WithEvents BT_INC_MAX As System.Windows.Forms.Button
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents LB_REF_MIN As System.Windows.Forms.Label
    Friend WithEvents BT_DEC_MIN As System.Windows.Forms.Button
    Friend WithEvents BT_INC_MIN As System.Windows.Forms.Button
    Friend WithEvents PictureBox_ORIGIN_3232 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox_Interpolation_3232 As System.Windows.Forms.CheckBox
    Friend WithEvents SCREEN_VIEW_3232 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BT_Stop As Button
    Friend WithEvents BT_Request_Once As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents _Label_COM_STOP As Label
    Friend WithEvents _Label_REQUEST_ONCE As Label
    Friend WithEvents BT_Request_Repeat As Button
    Friend WithEvents _Label_REQUEST_REPEAT As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents GroupBox_COM As GroupBox
    Friend WithEvents Label_COM As Label
    Friend WithEvents Bt_Find_COM As Button
    Friend WithEvents Bt_COM_OPEN As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ListView_Temp_3232 As ListView
    Friend WithEvents ColumnHeader44 As ColumnHeader
    Friend WithEvents ColumnHeader45 As ColumnHeader
    Friend WithEvents ColumnHeader46 As ColumnHeader
    Friend WithEvents ColumnHeader47 As ColumnHeader
    Friend WithEvents ColumnHeader48 As ColumnHeader
    Friend WithEvents ColumnHeader49 As ColumnHeader
    Friend WithEvents ColumnHeader50 As ColumnHeader
    Friend WithEvents ColumnHeader51 As ColumnHeader
    Friend WithEvents ColumnHeader52 As ColumnHeader
    Friend WithEvents ColumnHeader53 As ColumnHeader
    Friend WithEvents ColumnHeader54 As ColumnHeader
    Friend WithEvents ColumnHeader55 As ColumnHeader
    Friend WithEvents ColumnHeader56 As ColumnHeader
    Friend WithEvents ColumnHeader57 As ColumnHeader
    Friend WithEvents ColumnHeader58 As ColumnHeader
    Friend WithEvents ColumnHeader59 As ColumnHeader
    Friend WithEvents ColumnHeader60 As ColumnHeader
    Friend WithEvents ColumnHeader61 As ColumnHeader
    Friend WithEvents ColumnHeader62 As ColumnHeader
    Friend WithEvents ColumnHeader63 As ColumnHeader
    Friend WithEvents ColumnHeader64 As ColumnHeader
    Friend WithEvents ColumnHeader65 As ColumnHeader
    Friend WithEvents ColumnHeader66 As ColumnHeader
    Friend WithEvents ColumnHeader67 As ColumnHeader
#End Region

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Bt_Find_COM = New System.Windows.Forms.Button()
        Me.Bt_COM_OPEN = New System.Windows.Forms.Button()
        Me.Bt_COM_CLOSE = New System.Windows.Forms.Button()
        Me.BT_ID_DEC = New System.Windows.Forms.Button()
        Me.BT_ID_INC = New System.Windows.Forms.Button()
        Me.BT_Request_Once = New System.Windows.Forms.Button()
        Me.BT_Request_Repeat = New System.Windows.Forms.Button()
        Me.BT_Stop = New System.Windows.Forms.Button()
        Me.BT_DEC_MIN = New System.Windows.Forms.Button()
        Me.BT_INC_MIN = New System.Windows.Forms.Button()
        Me.BT_DEC_MAX = New System.Windows.Forms.Button()
        Me.BT_INC_MAX = New System.Windows.Forms.Button()
        Me.BT_ImageSize = New System.Windows.Forms.Button()
        Me.Label_COM = New System.Windows.Forms.Label()
        Me.IdLabel = New System.Windows.Forms.Label()
        Me.LB_SENSOR = New System.Windows.Forms.Label()
        Me.LB_PIXEL_MAX = New System.Windows.Forms.Label()
        Me.LB_PIXEL_AVE = New System.Windows.Forms.Label()
        Me.LB_PIXEL_MIN = New System.Windows.Forms.Label()
        Me.LB_PIXELNUM = New System.Windows.Forms.Label()
        Me.LB_PIXEL_POINT = New System.Windows.Forms.Label()
        Me.LB_REF_MIN = New System.Windows.Forms.Label()
        Me.LB_REF_MAX = New System.Windows.Forms.Label()
        Me.LB_SAVE_PATH = New System.Windows.Forms.Label()
        Me.CheckBox_Interpolation_3232 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_FILE_SAVE = New System.Windows.Forms.CheckBox()
        Me.PictureBox_ORIGIN_3232 = New System.Windows.Forms.PictureBox()
        Me.SCREEN_VIEW_3232 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Clone = New System.Windows.Forms.PictureBox()
        Me.PictureBox_expansion = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ProgressBar_COM = New System.Windows.Forms.ProgressBar()
        Me.MetroProgressSpinner1 = New MetroFramework.Controls.MetroProgressSpinner()
        Me.ListView_Temp_3232 = New System.Windows.Forms.ListView()
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader64 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader65 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader66 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader67 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader68 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader69 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader70 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader71 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader72 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader73 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader74 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader75 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader76 = New System.Windows.Forms.ColumnHeader()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me._components)
        Me.Timer_Block = New System.Windows.Forms.Timer(Me._components)
        Me.Timer_EN_BT = New System.Windows.Forms.Timer(Me._components)
        Me.Timer_skip = New System.Windows.Forms.Timer(Me._components)
        Me.SuspendLayout()
        '
        'Bt_Find_COM
        '
        Me.Bt_Find_COM.Location = New System.Drawing.Point(140, 10)
        Me.Bt_Find_COM.Name = "Bt_Find_COM"
        Me.Bt_Find_COM.Size = New System.Drawing.Size(90, 23)
        Me.Bt_Find_COM.Text = "Find COM"
        '
        'Bt_COM_OPEN
        '
        Me.Bt_COM_OPEN.Location = New System.Drawing.Point(240, 10)
        Me.Bt_COM_OPEN.Name = "Bt_COM_OPEN"
        Me.Bt_COM_OPEN.Size = New System.Drawing.Size(90, 23)
        Me.Bt_COM_OPEN.Text = "Open COM"
        '
        'Bt_COM_CLOSE
        '
        Me.Bt_COM_CLOSE.Location = New System.Drawing.Point(340, 10)
        Me.Bt_COM_CLOSE.Name = "Bt_COM_CLOSE"
        Me.Bt_COM_CLOSE.Size = New System.Drawing.Size(90, 23)
        Me.Bt_COM_CLOSE.Text = "Close COM"
        '
        'BT_ID_DEC
        '
        Me.BT_ID_DEC.Location = New System.Drawing.Point(10, 45)
        Me.BT_ID_DEC.Name = "BT_ID_DEC"
        Me.BT_ID_DEC.Size = New System.Drawing.Size(30, 23)
        Me.BT_ID_DEC.Text = "-"
        '
        'BT_ID_INC
        '
        Me.BT_ID_INC.Location = New System.Drawing.Point(90, 45)
        Me.BT_ID_INC.Name = "BT_ID_INC"
        Me.BT_ID_INC.Size = New System.Drawing.Size(30, 23)
        Me.BT_ID_INC.Text = "+"
        '
        'BT_Request_Once
        '
        Me.BT_Request_Once.Location = New System.Drawing.Point(140, 45)
        Me.BT_Request_Once.Name = "BT_Request_Once"
        Me.BT_Request_Once.Size = New System.Drawing.Size(100, 23)
        Me.BT_Request_Once.Text = "Request once"
        '
        'BT_Request_Repeat
        '
        Me.BT_Request_Repeat.Location = New System.Drawing.Point(250, 45)
        Me.BT_Request_Repeat.Name = "BT_Request_Repeat"
        Me.BT_Request_Repeat.Size = New System.Drawing.Size(100, 23)
        Me.BT_Request_Repeat.Text = "Request repeat"
        '
        'BT_Stop
        '
        Me.BT_Stop.Location = New System.Drawing.Point(360, 45)
        Me.BT_Stop.Name = "BT_Stop"
        Me.BT_Stop.Size = New System.Drawing.Size(70, 23)
        Me.BT_Stop.Text = "Stop"
        '
        'BT_DEC_MIN
        '
        Me.BT_DEC_MIN.Location = New System.Drawing.Point(560, 250)
        Me.BT_DEC_MIN.Name = "BT_DEC_MIN"
        Me.BT_DEC_MIN.Size = New System.Drawing.Size(50, 23)
        Me.BT_DEC_MIN.Text = "Min -"
        '
        'BT_INC_MIN
        '
        Me.BT_INC_MIN.Location = New System.Drawing.Point(680, 250)
        Me.BT_INC_MIN.Name = "BT_INC_MIN"
        Me.BT_INC_MIN.Size = New System.Drawing.Size(50, 23)
        Me.BT_INC_MIN.Text = "Min +"
        '
        'BT_DEC_MAX
        '
        Me.BT_DEC_MAX.Location = New System.Drawing.Point(560, 280)
        Me.BT_DEC_MAX.Name = "BT_DEC_MAX"
        Me.BT_DEC_MAX.Size = New System.Drawing.Size(50, 23)
        Me.BT_DEC_MAX.Text = "Max -"
        '
        'BT_INC_MAX
        '
        Me.BT_INC_MAX.Location = New System.Drawing.Point(680, 280)
        Me.BT_INC_MAX.Name = "BT_INC_MAX"
        Me.BT_INC_MAX.Size = New System.Drawing.Size(50, 23)
        Me.BT_INC_MAX.Text = "Max +"
        '
        'BT_ImageSize
        '
        Me.BT_ImageSize.Location = New System.Drawing.Point(560, 340)
        Me.BT_ImageSize.Name = "BT_ImageSize"
        Me.BT_ImageSize.Size = New System.Drawing.Size(100, 23)
        Me.BT_ImageSize.Text = "Image size"
        '
        'Label_COM
        '
        Me.Label_COM.Location = New System.Drawing.Point(440, 14)
        Me.Label_COM.Name = "Label_COM"
        Me.Label_COM.Size = New System.Drawing.Size(110, 20)
        '
        'IdLabel
        '
        Me.IdLabel.Location = New System.Drawing.Point(45, 49)
        Me.IdLabel.Name = "IdLabel"
        Me.IdLabel.Size = New System.Drawing.Size(40, 20)
        '
        'LB_SENSOR
        '
        Me.LB_SENSOR.Location = New System.Drawing.Point(560, 85)
        Me.LB_SENSOR.Name = "LB_SENSOR"
        Me.LB_SENSOR.Size = New System.Drawing.Size(170, 20)
        '
        'LB_PIXEL_MAX
        '
        Me.LB_PIXEL_MAX.Location = New System.Drawing.Point(560, 110)
        Me.LB_PIXEL_MAX.Name = "LB_PIXEL_MAX"
        Me.LB_PIXEL_MAX.Size = New System.Drawing.Size(170, 20)
        '
        'LB_PIXEL_AVE
        '
        Me.LB_PIXEL_AVE.Location = New System.Drawing.Point(560, 135)
        Me.LB_PIXEL_AVE.Name = "LB_PIXEL_AVE"
        Me.LB_PIXEL_AVE.Size = New System.Drawing.Size(170, 20)
        '
        'LB_PIXEL_MIN
        '
        Me.LB_PIXEL_MIN.Location = New System.Drawing.Point(560, 160)
        Me.LB_PIXEL_MIN.Name = "LB_PIXEL_MIN"
        Me.LB_PIXEL_MIN.Size = New System.Drawing.Size(170, 20)
        '
        'LB_PIXELNUM
        '
        Me.LB_PIXELNUM.Location = New System.Drawing.Point(560, 185)
        Me.LB_PIXELNUM.Name = "LB_PIXELNUM"
        Me.LB_PIXELNUM.Size = New System.Drawing.Size(170, 20)
        '
        'LB_PIXEL_POINT
        '
        Me.LB_PIXEL_POINT.Location = New System.Drawing.Point(560, 210)
        Me.LB_PIXEL_POINT.Name = "LB_PIXEL_POINT"
        Me.LB_PIXEL_POINT.Size = New System.Drawing.Size(170, 20)
        '
        'LB_REF_MIN
        '
        Me.LB_REF_MIN.Location = New System.Drawing.Point(615, 254)
        Me.LB_REF_MIN.Name = "LB_REF_MIN"
        Me.LB_REF_MIN.Size = New System.Drawing.Size(60, 20)
        '
        'LB_REF_MAX
        '
        Me.LB_REF_MAX.Location = New System.Drawing.Point(615, 284)
        Me.LB_REF_MAX.Name = "LB_REF_MAX"
        Me.LB_REF_MAX.Size = New System.Drawing.Size(60, 20)
        '
        'LB_SAVE_PATH
        '
        Me.LB_SAVE_PATH.Location = New System.Drawing.Point(660, 374)
        Me.LB_SAVE_PATH.Name = "LB_SAVE_PATH"
        Me.LB_SAVE_PATH.Size = New System.Drawing.Size(340, 20)
        '
        'CheckBox_Interpolation_3232
        '
        Me.CheckBox_Interpolation_3232.Location = New System.Drawing.Point(560, 310)
        Me.CheckBox_Interpolation_3232.Name = "CheckBox_Interpolation_3232"
        Me.CheckBox_Interpolation_3232.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox_Interpolation_3232.Text = "Interpolation"
        '
        'CheckBox_FILE_SAVE
        '
        Me.CheckBox_FILE_SAVE.Location = New System.Drawing.Point(560, 370)
        Me.CheckBox_FILE_SAVE.Name = "CheckBox_FILE_SAVE"
        Me.CheckBox_FILE_SAVE.Size = New System.Drawing.Size(100, 24)
        Me.CheckBox_FILE_SAVE.Text = "Save file"
        '
        'PictureBox_ORIGIN_3232
        '
        Me.PictureBox_ORIGIN_3232.Location = New System.Drawing.Point(10, 85)
        Me.PictureBox_ORIGIN_3232.Name = "PictureBox_ORIGIN_3232"
        Me.PictureBox_ORIGIN_3232.Size = New System.Drawing.Size(32, 32)
        '
        'SCREEN_VIEW_3232
        '
        Me.SCREEN_VIEW_3232.Location = New System.Drawing.Point(50, 85)
        Me.SCREEN_VIEW_3232.Name = "SCREEN_VIEW_3232"
        Me.SCREEN_VIEW_3232.Size = New System.Drawing.Size(160, 160)
        '
        'PictureBox_Clone
        '
        Me.PictureBox_Clone.Location = New System.Drawing.Point(220, 85)
        Me.PictureBox_Clone.Name = "PictureBox_Clone"
        Me.PictureBox_Clone.Size = New System.Drawing.Size(160, 160)
        '
        'PictureBox_expansion
        '
        Me.PictureBox_expansion.Location = New System.Drawing.Point(100, 24)
        Me.PictureBox_expansion.Name = "PictureBox_expansion"
        Me.PictureBox_expansion.Size = New System.Drawing.Size(640, 640)
        Me.PictureBox_expansion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_expansion.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 21)
        '
        'ProgressBar_COM
        '
        Me.ProgressBar_COM.Location = New System.Drawing.Point(440, 45)
        Me.ProgressBar_COM.Name = "ProgressBar_COM"
        Me.ProgressBar_COM.Size = New System.Drawing.Size(150, 23)
        '
        'MetroProgressSpinner1
        '
        Me.MetroProgressSpinner1.Location = New System.Drawing.Point(600, 40)
        Me.MetroProgressSpinner1.Name = "MetroProgressSpinner1"
        Me.MetroProgressSpinner1.Size = New System.Drawing.Size(32, 32)
        '
        'ListView_Temp_3232
        '
        Me.ListView_Temp_3232.Location = New System.Drawing.Point(10, 400)
        Me.ListView_Temp_3232.Name = "ListView_Temp_3232"
        Me.ListView_Temp_3232.Size = New System.Drawing.Size(1000, 330)
        Me.ListView_Temp_3232.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader67, Me.ColumnHeader68, Me.ColumnHeader69, Me.ColumnHeader70, Me.ColumnHeader71, Me.ColumnHeader72, Me.ColumnHeader73, Me.ColumnHeader74, Me.ColumnHeader75, Me.ColumnHeader76})
        Me.ListView_Temp_3232.GridLines = True
        Me.ListView_Temp_3232.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader44 to ColumnHeader76: the row number, then its 32 values
        '
        Me.ColumnHeader44.Text = "Row"
        Me.ColumnHeader44.Width = 40
        Me.ColumnHeader45.Text = "0"
        Me.ColumnHeader45.Width = 30
        Me.ColumnHeader46.Text = "1"
        Me.ColumnHeader46.Width = 30
        Me.ColumnHeader47.Text = "2"
        Me.ColumnHeader47.Width = 30
        Me.ColumnHeader48.Text = "3"
        Me.ColumnHeader48.Width = 30
        Me.ColumnHeader49.Text = "4"
        Me.ColumnHeader49.Width = 30
        Me.ColumnHeader50.Text = "5"
        Me.ColumnHeader50.Width = 30
        Me.ColumnHeader51.Text = "6"
        Me.ColumnHeader51.Width = 30
        Me.ColumnHeader52.Text = "7"
        Me.ColumnHeader52.Width = 30
        Me.ColumnHeader53.Text = "8"
        Me.ColumnHeader53.Width = 30
        Me.ColumnHeader54.Text = "9"
        Me.ColumnHeader54.Width = 30
        Me.ColumnHeader55.Text = "10"
        Me.ColumnHeader55.Width = 30
        Me.ColumnHeader56.Text = "11"
        Me.ColumnHeader56.Width = 30
        Me.ColumnHeader57.Text = "12"
        Me.ColumnHeader57.Width = 30
        Me.ColumnHeader58.Text = "13"
        Me.ColumnHeader58.Width = 30
        Me.ColumnHeader59.Text = "14"
        Me.ColumnHeader59.Width = 30
        Me.ColumnHeader60.Text = "15"
        Me.ColumnHeader60.Width = 30
        Me.ColumnHeader61.Text = "16"
        Me.ColumnHeader61.Width = 30
        Me.ColumnHeader62.Text = "17"
        Me.ColumnHeader62.Width = 30
        Me.ColumnHeader63.Text = "18"
        Me.ColumnHeader63.Width = 30
        Me.ColumnHeader64.Text = "19"
        Me.ColumnHeader64.Width = 30
        Me.ColumnHeader65.Text = "20"
        Me.ColumnHeader65.Width = 30
        Me.ColumnHeader66.Text = "21"
        Me.ColumnHeader66.Width = 30
        Me.ColumnHeader67.Text = "22"
        Me.ColumnHeader67.Width = 30
        Me.ColumnHeader68.Text = "23"
        Me.ColumnHeader68.Width = 30
        Me.ColumnHeader69.Text = "24"
        Me.ColumnHeader69.Width = 30
        Me.ColumnHeader70.Text = "25"
        Me.ColumnHeader70.Width = 30
        Me.ColumnHeader71.Text = "26"
        Me.ColumnHeader71.Width = 30
        Me.ColumnHeader72.Text = "27"
        Me.ColumnHeader72.Width = 30
        Me.ColumnHeader73.Text = "28"
        Me.ColumnHeader73.Width = 30
        Me.ColumnHeader74.Text = "29"
        Me.ColumnHeader74.Width = 30
        Me.ColumnHeader75.Text = "30"
        Me.ColumnHeader75.Width = 30
        Me.ColumnHeader76.Text = "31"
        Me.ColumnHeader76.Width = 30
        '
        'SerialPort1: 115200 baud, as a 264-byte reply has to arrive within the 100 ms of Timer_Block
        '
        Me.SerialPort1.BaudRate = 115200
        '
        'ChildForm_Read
        '
        Me.ClientSize = New System.Drawing.Size(1020, 740)
        Me.Controls.Add(Me.Bt_Find_COM)
        Me.Controls.Add(Me.Bt_COM_OPEN)
        Me.Controls.Add(Me.Bt_COM_CLOSE)
        Me.Controls.Add(Me.BT_ID_DEC)
        Me.Controls.Add(Me.BT_ID_INC)
        Me.Controls.Add(Me.BT_Request_Once)
        Me.Controls.Add(Me.BT_Request_Repeat)
        Me.Controls.Add(Me.BT_Stop)
        Me.Controls.Add(Me.BT_DEC_MIN)
        Me.Controls.Add(Me.BT_INC_MIN)
        Me.Controls.Add(Me.BT_DEC_MAX)
        Me.Controls.Add(Me.BT_INC_MAX)
        Me.Controls.Add(Me.BT_ImageSize)
        Me.Controls.Add(Me.Label_COM)
        Me.Controls.Add(Me.IdLabel)
        Me.Controls.Add(Me.LB_SENSOR)
        Me.Controls.Add(Me.LB_PIXEL_MAX)
        Me.Controls.Add(Me.LB_PIXEL_AVE)
        Me.Controls.Add(Me.LB_PIXEL_MIN)
        Me.Controls.Add(Me.LB_PIXELNUM)
        Me.Controls.Add(Me.LB_PIXEL_POINT)
        Me.Controls.Add(Me.LB_REF_MIN)
        Me.Controls.Add(Me.LB_REF_MAX)
        Me.Controls.Add(Me.LB_SAVE_PATH)
        Me.Controls.Add(Me.CheckBox_Interpolation_3232)
        Me.Controls.Add(Me.CheckBox_FILE_SAVE)
        Me.Controls.Add(Me.PictureBox_ORIGIN_3232)
        Me.Controls.Add(Me.SCREEN_VIEW_3232)
        Me.Controls.Add(Me.PictureBox_Clone)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ProgressBar_COM)
        Me.Controls.Add(Me.MetroProgressSpinner1)
        Me.Controls.Add(Me.ListView_Temp_3232)
        Me.Controls.Add(Me.PictureBox_expansion)
        Me.PictureBox_expansion.BringToFront()
        Me.Name = "ChildForm_Read"
        Me.Text = "ChildForm_Read"
        AddHandler Me.Timer_Block.Tick, AddressOf Me.OnBlockTimerTick
        AddHandler Me.Timer_EN_BT.Tick, AddressOf Me.EnableTimerTick
        AddHandler Me.BT_ID_INC.Click, AddressOf Me.IncrementId
        AddHandler Me.BT_ID_DEC.Click, AddressOf Me.DecrementId
        AddHandler Me.Bt_COM_CLOSE.Click, AddressOf Me.ClosePort
        AddHandler Me.CheckBox_FILE_SAVE.CheckedChanged, AddressOf Me.UpdateSavePath
        Me.ResumeLayout(False)

    End Sub

End Class
