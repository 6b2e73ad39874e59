<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildForm_help
  Inherits System.Windows.Forms.Form

  'Form 重写 Dispose，以清理组件列表。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing Then
        If components IsNot Nothing Then
          components.Dispose()
        End If
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Windows 窗体设计器所必需的
  Private components As System.ComponentModel.IContainer

  '注意: 以下过程是 Windows 窗体设计器所必需的
  '可以使用 Windows 窗体设计器修改它。
  '不要使用代码编辑器修改它。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Bt_Find_COM = New System.Windows.Forms.Button()
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.Label4)
    Me.Panel1.Controls.Add(Me.Label5)
    Me.Panel1.Controls.Add(Me.Label3)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.Bt_Find_COM)
    Me.Panel1.Location = New System.Drawing.Point(7, 2)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(946, 375)
    Me.Panel1.TabIndex = 3
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Black
    Me.Label4.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.SeaShell
    Me.Label4.Location = New System.Drawing.Point(35, 121)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(136, 45)
    Me.Label4.TabIndex = 7
    Me.Label4.Text = "时间测量的用户定义"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.Color.Black
    Me.Label5.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.SeaShell
    Me.Label5.Location = New System.Drawing.Point(30, 168)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(186, 25)
    Me.Label5.TabIndex = 6
    Me.Label5.Text = "R01-U05:17:13.057"
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Black
    Me.Label3.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.SeaShell
    Me.Label3.Location = New System.Drawing.Point(35, 288)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(866, 45)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "升级2~3机，需要接触该软件及同时连接所有的485通道，待升级完成后断开连接。"
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Black
    Me.Label2.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.SeaShell
    Me.Label2.Location = New System.Drawing.Point(35, 62)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(792, 45)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "485通道为R01, U01代表用户板，H01代表波速高地板。括号内的只在信号源输出测时信号存在"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Black
    Me.Label1.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.SeaShell
    Me.Label1.Location = New System.Drawing.Point(30, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(531, 25)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "485通道输出数据格式为< 485通道 时间信息数据信息 >"
    '
    'Bt_Find_COM
    '
    Me.Bt_Find_COM.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
    Me.Bt_Find_COM.FlatAppearance.BorderSize = 0
    Me.Bt_Find_COM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Bt_Find_COM.ForeColor = System.Drawing.Color.SeaShell
    Me.Bt_Find_COM.Location = New System.Drawing.Point(840, 0)
    Me.Bt_Find_COM.Name = "Bt_Find_COM"
    Me.Bt_Find_COM.Size = New System.Drawing.Size(106, 24)
    Me.Bt_Find_COM.TabIndex = 1
    Me.Bt_Find_COM.Text = "关闭"
    Me.Bt_Find_COM.UseVisualStyleBackColor = False
    '
    'ChildForm_help
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.Black
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.ClientSize = New System.Drawing.Size(960, 377)
    Me.Controls.Add(Me.Panel1)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "ChildForm_help"
    Me.Text = "ChildForm_help"
    Me.TopMost = True
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As Panel
  Friend WithEvents Bt_Find_COM As Button
  Friend WithEvents Label3 As Label
  Friend WithEvents Label2 As Label
  Friend WithEvents Label1 As Label
  Friend WithEvents Label4 As Label
  Friend WithEvents Label5 As Label
End Class
