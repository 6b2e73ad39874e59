<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox_COM = New System.Windows.Forms.GroupBox()
        Me.Bt_COM_CLOSE = New System.Windows.Forms.Button()
        Me._LB_COM_STATUS = New System.Windows.Forms.Label()
        Me.Bt_Find_COM = New System.Windows.Forms.Button()
        Me.Bt_COM_OPEN = New System.Windows.Forms.Button()
        Me.ComboBox_COMLIST = New System.Windows.Forms.ComboBox()
        Me.BT_ID_INC = New System.Windows.Forms.Button()
        Me.BT_ID_DEC = New System.Windows.Forms.Button()
        Me.LB_ID = New System.Windows.Forms.Label()
        Me.ProgressBar_ID = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar_READ = New System.Windows.Forms.ProgressBar()
        Me.LB_IDWRITE = New System.Windows.Forms.Label()
        Me.LB_TEMPREAD = New System.Windows.Forms.Label()
        Me.BT_WRITE = New System.Windows.Forms.Button()
        Me.BT_READ = New System.Windows.Forms.Button()
        Me.GroupBox_ID_Config = New System.Windows.Forms.GroupBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.GroupBox_ID_RW = New System.Windows.Forms.GroupBox()
        Me.GroupBox_NOTICE = New System.Windows.Forms.GroupBox()
        Me._LB_NOTICE_D_1 = New System.Windows.Forms.Label()
        Me._LB_NOTICE_D = New System.Windows.Forms.Label()
        Me._LB_NOTICE_C_1 = New System.Windows.Forms.Label()
        Me._LB_NOTICE_C = New System.Windows.Forms.Label()
        Me._LB_NOTICE_B = New System.Windows.Forms.Label()
        Me._LB_NOTICE_A = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer_READ = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_ID_WRITE = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox_COM.SuspendLayout()
        Me.GroupBox_ID_Config.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_ID_RW.SuspendLayout()
        Me.GroupBox_NOTICE.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox_COM
        '
        Me.GroupBox_COM.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_COM.Controls.Add(Me.Bt_COM_CLOSE)
        Me.GroupBox_COM.Controls.Add(Me._LB_COM_STATUS)
        Me.GroupBox_COM.Controls.Add(Me.Bt_Find_COM)
        Me.GroupBox_COM.Controls.Add(Me.Bt_COM_OPEN)
        Me.GroupBox_COM.Controls.Add(Me.ComboBox_COMLIST)
        Me.GroupBox_COM.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_COM.ForeColor = System.Drawing.Color.SeaShell
        Me.GroupBox_COM.Location = New System.Drawing.Point(781, 20)
        Me.GroupBox_COM.Name = "GroupBox_COM"
        Me.GroupBox_COM.Size = New System.Drawing.Size(460, 247)
        Me.GroupBox_COM.TabIndex = 0
        Me.GroupBox_COM.TabStop = False
        Me.GroupBox_COM.Text = "連接埠"
        '
        'Bt_COM_CLOSE
        '
        Me.Bt_COM_CLOSE.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.Bt_COM_CLOSE.FlatAppearance.BorderSize = 0
        Me.Bt_COM_CLOSE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Bt_COM_CLOSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_COM_CLOSE.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.Bt_COM_CLOSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Bt_COM_CLOSE.Location = New System.Drawing.Point(236, 137)
        Me.Bt_COM_CLOSE.Name = "Bt_COM_CLOSE"
        Me.Bt_COM_CLOSE.Size = New System.Drawing.Size(206, 86)
        Me.Bt_COM_CLOSE.TabIndex = 4
        Me.Bt_COM_CLOSE.Text = "關閉連接埠"
        Me.Bt_COM_CLOSE.UseVisualStyleBackColor = False
        '
        '_LB_COM_STATUS
        '
        Me._LB_COM_STATUS.AutoSize = True
        Me._LB_COM_STATUS.Font = New System.Drawing.Font("微軟正黑體", 26.25!, System.Drawing.FontStyle.Bold)
        Me._LB_COM_STATUS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me._LB_COM_STATUS.Location = New System.Drawing.Point(556, 102)
        Me._LB_COM_STATUS.Name = "_LB_COM_STATUS"
        Me._LB_COM_STATUS.Size = New System.Drawing.Size(204, 78)
        Me._LB_COM_STATUS.TabIndex = 3
        Me._LB_COM_STATUS.Text = "未連線"
        '
        'Bt_Find_COM
        '
        Me.Bt_Find_COM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.Bt_Find_COM.FlatAppearance.BorderSize = 0
        Me.Bt_Find_COM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.Bt_Find_COM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_Find_COM.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.Bt_Find_COM.ForeColor = System.Drawing.Color.SeaShell
        Me.Bt_Find_COM.Location = New System.Drawing.Point(27, 137)
        Me.Bt_Find_COM.Name = "Bt_Find_COM"
        Me.Bt_Find_COM.Size = New System.Drawing.Size(199, 86)
        Me.Bt_Find_COM.TabIndex = 2
        Me.Bt_Find_COM.Text = "搜索連接埠"
        Me.Bt_Find_COM.UseVisualStyleBackColor = False
        '
        'Bt_COM_OPEN
        '
        Me.Bt_COM_OPEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Bt_COM_OPEN.FlatAppearance.BorderSize = 0
        Me.Bt_COM_OPEN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Bt_COM_OPEN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_COM_OPEN.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.Bt_COM_OPEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Bt_COM_OPEN.Location = New System.Drawing.Point(27, 12)
        Me.Bt_COM_OPEN.Name = "Bt_COM_OPEN"
        Me.Bt_COM_OPEN.Size = New System.Drawing.Size(415, 84)
        Me.Bt_COM_OPEN.TabIndex = 1
        Me.Bt_COM_OPEN.Text = "開啟連接埠"
        Me.Bt_COM_OPEN.UseVisualStyleBackColor = False
        '
        'ComboBox_COMLIST
        '
        Me.ComboBox_COMLIST.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.ComboBox_COMLIST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_COMLIST.ForeColor = System.Drawing.Color.White
        Me.ComboBox_COMLIST.FormattingEnabled = True
        Me.ComboBox_COMLIST.Location = New System.Drawing.Point(208, 102)
        Me.ComboBox_COMLIST.Name = "ComboBox_COMLIST"
        Me.ComboBox_COMLIST.Size = New System.Drawing.Size(234, 51)
        Me.ComboBox_COMLIST.TabIndex = 5
        '
        'BT_ID_INC
        '
        Me.BT_ID_INC.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT_ID_INC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BT_ID_INC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BT_ID_INC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.BT_ID_INC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_ID_INC.Font = New System.Drawing.Font("PMingLiU", 42.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.BT_ID_INC.ForeColor = System.Drawing.Color.SeaShell
        Me.BT_ID_INC.Location = New System.Drawing.Point(207, 95)
        Me.BT_ID_INC.Name = "BT_ID_INC"
        Me.BT_ID_INC.Size = New System.Drawing.Size(174, 98)
        Me.BT_ID_INC.TabIndex = 1
        Me.BT_ID_INC.Text = "+"
        Me.BT_ID_INC.UseVisualStyleBackColor = False
        '
        'BT_ID_DEC
        '
        Me.BT_ID_DEC.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT_ID_DEC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BT_ID_DEC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BT_ID_DEC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.BT_ID_DEC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_ID_DEC.Font = New System.Drawing.Font("PMingLiU", 42.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.BT_ID_DEC.ForeColor = System.Drawing.Color.SeaShell
        Me.BT_ID_DEC.Location = New System.Drawing.Point(29, 95)
        Me.BT_ID_DEC.Name = "BT_ID_DEC"
        Me.BT_ID_DEC.Size = New System.Drawing.Size(174, 98)
        Me.BT_ID_DEC.TabIndex = 0
        Me.BT_ID_DEC.Text = "-"
        Me.BT_ID_DEC.UseVisualStyleBackColor = False
        '
        'LB_ID
        '
        Me.LB_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.LB_ID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_ID.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.LB_ID.ForeColor = System.Drawing.Color.SeaShell
        Me.LB_ID.Location = New System.Drawing.Point(30, 17)
        Me.LB_ID.Name = "LB_ID"
        Me.LB_ID.Size = New System.Drawing.Size(351, 60)
        Me.LB_ID.TabIndex = 2
        Me.LB_ID.Text = "0xA0"
        Me.LB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar_ID
        '
        Me.ProgressBar_ID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ProgressBar_ID.Location = New System.Drawing.Point(306, 156)
        Me.ProgressBar_ID.MarqueeAnimationSpeed = 100
        Me.ProgressBar_ID.Name = "ProgressBar_ID"
        Me.ProgressBar_ID.Size = New System.Drawing.Size(469, 36)
        Me.ProgressBar_ID.Step = 14
        Me.ProgressBar_ID.TabIndex = 16
        '
        'ProgressBar_READ
        '
        Me.ProgressBar_READ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ProgressBar_READ.Location = New System.Drawing.Point(306, 74)
        Me.ProgressBar_READ.MarqueeAnimationSpeed = 100
        Me.ProgressBar_READ.Name = "ProgressBar_READ"
        Me.ProgressBar_READ.Size = New System.Drawing.Size(469, 36)
        Me.ProgressBar_READ.Step = 15
        Me.ProgressBar_READ.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar_READ.TabIndex = 15
        '
        'LB_IDWRITE
        '
        Me.LB_IDWRITE.AutoSize = True
        Me.LB_IDWRITE.BackColor = System.Drawing.Color.Black
        Me.LB_IDWRITE.ForeColor = System.Drawing.Color.SeaShell
        Me.LB_IDWRITE.Location = New System.Drawing.Point(11, 152)
        Me.LB_IDWRITE.Name = "LB_IDWRITE"
        Me.LB_IDWRITE.Size = New System.Drawing.Size(276, 39)
        Me.LB_IDWRITE.TabIndex = 14
        '
        'LB_TEMPREAD
        '
        Me.LB_TEMPREAD.AutoSize = True
        Me.LB_TEMPREAD.BackColor = System.Drawing.Color.Black
        Me.LB_TEMPREAD.ForeColor = System.Drawing.Color.SeaShell
        Me.LB_TEMPREAD.Location = New System.Drawing.Point(62, 71)
        Me.LB_TEMPREAD.Name = "LB_TEMPREAD"
        Me.LB_TEMPREAD.Size = New System.Drawing.Size(216, 39)
        Me.LB_TEMPREAD.TabIndex = 13
        '
        'BT_WRITE
        '
        Me.BT_WRITE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT_WRITE.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BT_WRITE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BT_WRITE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.BT_WRITE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_WRITE.Font = New System.Drawing.Font("微軟正黑體", 21.75!)
        Me.BT_WRITE.ForeColor = System.Drawing.Color.SeaShell
        Me.BT_WRITE.Location = New System.Drawing.Point(784, 95)
        Me.BT_WRITE.Name = "BT_WRITE"
        Me.BT_WRITE.Size = New System.Drawing.Size(149, 152)
        Me.BT_WRITE.TabIndex = 3
        Me.BT_WRITE.Text = "寫入"
        Me.BT_WRITE.UseVisualStyleBackColor = True
        '
        'BT_READ
        '
        Me.BT_READ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT_READ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BT_READ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BT_READ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.BT_READ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_READ.Font = New System.Drawing.Font("微軟正黑體", 21.75!)
        Me.BT_READ.ForeColor = System.Drawing.Color.SeaShell
        Me.BT_READ.Location = New System.Drawing.Point(784, 8)
        Me.BT_READ.Name = "BT_READ"
        Me.BT_READ.Size = New System.Drawing.Size(149, 82)
        Me.BT_READ.TabIndex = 2
        Me.BT_READ.Text = "讀取"
        Me.BT_READ.UseVisualStyleBackColor = True
        '
        'GroupBox_ID_Config
        '
        Me.GroupBox_ID_Config.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_ID_Config.Controls.Add(Me.LB_ID)
        Me.GroupBox_ID_Config.Controls.Add(Me.BT_ID_DEC)
        Me.GroupBox_ID_Config.Controls.Add(Me.BT_ID_INC)
        Me.GroupBox_ID_Config.Controls.Add(Me.PictureBox6)
        Me.GroupBox_ID_Config.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_ID_Config.ForeColor = System.Drawing.Color.SeaShell
        Me.GroupBox_ID_Config.Location = New System.Drawing.Point(11, 20)
        Me.GroupBox_ID_Config.Name = "GroupBox_ID_Config"
        Me.GroupBox_ID_Config.Size = New System.Drawing.Size(396, 208)
        Me.GroupBox_ID_Config.TabIndex = 5
        Me.GroupBox_ID_Config.TabStop = False
        Me.GroupBox_ID_Config.Text = "選擇站號"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(188, 87)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(187, 105)
        Me.PictureBox6.TabIndex = 22
        Me.PictureBox6.TabStop = False
        '
        'GroupBox_ID_RW
        '
        Me.GroupBox_ID_RW.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_ID_RW.Controls.Add(Me.BT_WRITE)
        Me.GroupBox_ID_RW.Controls.Add(Me.ProgressBar_ID)
        Me.GroupBox_ID_RW.Controls.Add(Me.BT_READ)
        Me.GroupBox_ID_RW.Controls.Add(Me.ProgressBar_READ)
        Me.GroupBox_ID_RW.Controls.Add(Me.LB_IDWRITE)
        Me.GroupBox_ID_RW.Controls.Add(Me.LB_TEMPREAD)
        Me.GroupBox_ID_RW.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_ID_RW.ForeColor = System.Drawing.Color.SeaShell
        Me.GroupBox_ID_RW.Location = New System.Drawing.Point(439, 20)
        Me.GroupBox_ID_RW.Name = "GroupBox_ID_RW"
        Me.GroupBox_ID_RW.Size = New System.Drawing.Size(966, 208)
        Me.GroupBox_ID_RW.TabIndex = 4
        Me.GroupBox_ID_RW.TabStop = False
        Me.GroupBox_ID_RW.Text = "讀取寫入"
        '
        'GroupBox_NOTICE
        '
        Me.GroupBox_NOTICE.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_NOTICE.Controls.Add(Me._LB_NOTICE_D_1)
        Me.GroupBox_NOTICE.Controls.Add(Me._LB_NOTICE_D)
        Me.GroupBox_NOTICE.Controls.Add(Me._LB_NOTICE_C_1)
        Me.GroupBox_NOTICE.Controls.Add(Me._LB_NOTICE_C)
        Me.GroupBox_NOTICE.Controls.Add(Me._LB_NOTICE_B)
        Me.GroupBox_NOTICE.Controls.Add(Me._LB_NOTICE_A)
        Me.GroupBox_NOTICE.Font = New System.Drawing.Font("微軟正黑體", 21.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_NOTICE.ForeColor = System.Drawing.Color.SeaShell
        Me.GroupBox_NOTICE.Location = New System.Drawing.Point(11, 234)
        Me.GroupBox_NOTICE.Name = "GroupBox_NOTICE"
        Me.GroupBox_NOTICE.Size = New System.Drawing.Size(1394, 283)
        Me.GroupBox_NOTICE.TabIndex = 6
        Me.GroupBox_NOTICE.TabStop = False
        Me.GroupBox_NOTICE.Text = "訊息顯示"
        '
        '_LB_NOTICE_D_1
        '
        Me._LB_NOTICE_D_1.BackColor = System.Drawing.Color.Black
        Me._LB_NOTICE_D_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._LB_NOTICE_D_1.Location = New System.Drawing.Point(789, 162)
        Me._LB_NOTICE_D_1.Name = "_LB_NOTICE_D_1"
        Me._LB_NOTICE_D_1.Size = New System.Drawing.Size(597, 57)
        Me._LB_NOTICE_D_1.TabIndex = 24
        Me._LB_NOTICE_D_1.Text = "4. 當您不確定所要設定的站號狀況時，使用讀取功能檢查。"
        '
        '_LB_NOTICE_D
        '
        Me._LB_NOTICE_D.BackColor = System.Drawing.Color.Black
        Me._LB_NOTICE_D.ForeColor = System.Drawing.Color.SeaShell
        Me._LB_NOTICE_D.Location = New System.Drawing.Point(789, 113)
        Me._LB_NOTICE_D.Name = "_LB_NOTICE_D"
        Me._LB_NOTICE_D.Size = New System.Drawing.Size(597, 57)
        Me._LB_NOTICE_D.TabIndex = 23
        Me._LB_NOTICE_D.Text = "4. 當您不確定所要設定的站號狀況時，使用讀取功能檢查。"
        '
        '_LB_NOTICE_C_1
        '
        Me._LB_NOTICE_C_1.BackColor = System.Drawing.Color.Black
        Me._LB_NOTICE_C_1.ForeColor = System.Drawing.Color.SeaShell
        Me._LB_NOTICE_C_1.Location = New System.Drawing.Point(789, 89)
        Me._LB_NOTICE_C_1.Name = "_LB_NOTICE_C_1"
        Me._LB_NOTICE_C_1.Size = New System.Drawing.Size(500, 36)
        Me._LB_NOTICE_C_1.TabIndex = 19
        Me._LB_NOTICE_C_1.Text = "3. 一次只能設定一個感測站。"
        '
        '_LB_NOTICE_C
        '
        Me._LB_NOTICE_C.BackColor = System.Drawing.Color.Black
        Me._LB_NOTICE_C.ForeColor = System.Drawing.Color.SeaShell
        Me._LB_NOTICE_C.Location = New System.Drawing.Point(789, 49)
        Me._LB_NOTICE_C.Name = "_LB_NOTICE_C"
        Me._LB_NOTICE_C.Size = New System.Drawing.Size(500, 36)
        Me._LB_NOTICE_C.TabIndex = 7
        Me._LB_NOTICE_C.Text = "3. 一次只能設定一個感測站。"
        '
        '_LB_NOTICE_B
        '
        Me._LB_NOTICE_B.BackColor = System.Drawing.Color.Black
        Me._LB_NOTICE_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._LB_NOTICE_B.Location = New System.Drawing.Point(19, 89)
        Me._LB_NOTICE_B.Name = "_LB_NOTICE_B"
        Me._LB_NOTICE_B.Size = New System.Drawing.Size(751, 54)
        Me._LB_NOTICE_B.TabIndex = 6
        Me._LB_NOTICE_B.Text = "2. 設定站號存在，但收不到回覆，請重新拔插電源。"
        '
        '_LB_NOTICE_A
        '
        Me._LB_NOTICE_A.BackColor = System.Drawing.Color.Black
        Me._LB_NOTICE_A.ForeColor = System.Drawing.Color.SeaShell
        Me._LB_NOTICE_A.Location = New System.Drawing.Point(19, 27)
        Me._LB_NOTICE_A.Name = "_LB_NOTICE_A"
        Me._LB_NOTICE_A.Size = New System.Drawing.Size(1178, 114)
        Me._LB_NOTICE_A.TabIndex = 5
        Me._LB_NOTICE_A.Text = "1. 一個新的站號，配置時必須要與系統保持連接，關閉系統未寫入即板除，舊站號將不存在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "注意:此為設定過程，若設定完重新開機，與系統連結則失效且 無法與系統建立連結。"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 9600
        Me.SerialPort1.WriteBufferSize = 256
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.DTPA_485_3232_IDwrite.My.Resources.Resources.Sylario_Logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1256, 537)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(149, 101)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Timer_READ
        '
        Me.Timer_READ.Interval = 2000
        '
        'Timer_ID_WRITE
        '
        Me.Timer_ID_WRITE.Interval = 2000
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1417, 651)
        Me.Controls.Add(Me.GroupBox_COM)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox_NOTICE)
        Me.Controls.Add(Me.GroupBox_ID_RW)
        Me.Controls.Add(Me.GroupBox_ID_Config)
        Me.Font = New System.Drawing.Font("微軟正黑體", 15.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = DirectCast(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "DTPA_RS485_ID_configure"
        Me.GroupBox_COM.ResumeLayout(False)
        Me.GroupBox_COM.PerformLayout()
        Me.GroupBox_ID_Config.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_ID_RW.ResumeLayout(False)
        Me.GroupBox_ID_RW.PerformLayout()
        Me.GroupBox_NOTICE.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox_COM As GroupBox
    Friend WithEvents Bt_COM_CLOSE As Button
    Friend WithEvents _LB_COM_STATUS As Label
    Friend WithEvents Bt_Find_COM As Button
    Friend WithEvents Bt_COM_OPEN As Button
    Friend WithEvents ComboBox_COMLIST As ComboBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents BT_ID_INC As Button
    Friend WithEvents BT_ID_DEC As Button
    Friend WithEvents LB_ID As Label
    Friend WithEvents ProgressBar_ID As ProgressBar
    Friend WithEvents ProgressBar_READ As ProgressBar
    Friend WithEvents LB_IDWRITE As Label
    Friend WithEvents LB_TEMPREAD As Label
    Friend WithEvents BT_WRITE As Button
    Friend WithEvents BT_READ As Button
    Friend WithEvents GroupBox_ID_Config As GroupBox
    Friend WithEvents GroupBox_ID_RW As GroupBox
    Friend WithEvents GroupBox_NOTICE As GroupBox
    Friend WithEvents _LB_NOTICE_B As Label
    Friend WithEvents _LB_NOTICE_A As Label
    Friend WithEvents _LB_NOTICE_C_1 As Label
    Friend WithEvents _LB_NOTICE_C As Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents _LB_NOTICE_D_1 As Label
    Friend WithEvents _LB_NOTICE_D As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Timer_READ As Timer
    Friend WithEvents Timer_ID_WRITE As Timer
End Class
