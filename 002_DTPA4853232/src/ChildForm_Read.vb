' Holds the controls and per-instance state of a Windows Forms window that works with a serial
' port. The controls are list view columns, timers, a progress bar and spinner, and labels and
' picture boxes for pixel average, minimum, maximum, sensor and ID values. There are also ID
' increment and decrement buttons, a record checkbox and 32 numbered list labels. The fields after
' the controls keep the receive buffer, lengths, CRC table and checksums, log writer and drawing
' surfaces used by the class's other partial parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChildForm_Read
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class attach to these controls' events with Handles
    ''' clauses, and assigning a new object to one of these fields moves those handlers to the new
    ''' object.
    ''' </summary>
    Friend WithEvents ColumnHeader68 As ColumnHeader
    Friend WithEvents ColumnHeader69 As ColumnHeader
    Friend WithEvents ColumnHeader70 As ColumnHeader
    Friend WithEvents ColumnHeader71 As ColumnHeader
    Friend WithEvents ColumnHeader72 As ColumnHeader
    Friend WithEvents ColumnHeader73 As ColumnHeader
    Friend WithEvents ColumnHeader74 As ColumnHeader
    Friend WithEvents ColumnHeader75 As ColumnHeader
    Friend WithEvents ColumnHeader76 As ColumnHeader
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents PictureBox_expansion As PictureBox
    Friend WithEvents Timer_Block As Timer
    Friend WithEvents MetroProgressSpinner1 As MetroFramework.Controls.MetroProgressSpinner
    Friend WithEvents Timer_EN_BT As Timer
    Friend WithEvents ProgressBar_COM As ProgressBar
    Friend WithEvents _Label_PIXEL_AVG As Label
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents LB_PIXEL_AVE As Label
    Friend WithEvents _Label_PIXEL_MIN As Label
    Friend WithEvents PictureBox22 As PictureBox
    Friend WithEvents LB_PIXEL_MIN As Label
    Friend WithEvents LB_PIXEL_MAX As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents _Label_PIXEL_MAX As Label
    Friend WithEvents PictureBox16 As PictureBox
    Friend WithEvents _Label_SENSOR As Label
    Friend WithEvents LB_SENSOR As Label
    Friend WithEvents _Label_485_ID As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents BT_ID_INC As Button
    Friend WithEvents BT_ID_DEC As Button
    Friend WithEvents IdLabel As Label
    Friend WithEvents LB_SAVE_PATH As Label
    Friend WithEvents _Label_RECORD As Label
    Friend WithEvents CheckBox_FILE_SAVE As CheckBox
    Friend WithEvents Bt_COM_CLOSE As Button
    Friend WithEvents _LB_LIST31 As Label
    Friend WithEvents _LB_LIST30 As Label
    Friend WithEvents _LB_LIST29 As Label
    Friend WithEvents _LB_LIST28 As Label
    Friend WithEvents _LB_LIST27 As Label
    Friend WithEvents _LB_LIST26 As Label
    Friend WithEvents _LB_LIST25 As Label
    Friend WithEvents _LB_LIST24 As Label
    Friend WithEvents _LB_LIST23 As Label
    Friend WithEvents _LB_LIST22 As Label
    Friend WithEvents _LB_LIST21 As Label
    Friend WithEvents _LB_LIST20 As Label
    Friend WithEvents _LB_LIST19 As Label
    Friend WithEvents _LB_LIST18 As Label
    Friend WithEvents _LB_LIST17 As Label
    Friend WithEvents _LB_LIST16 As Label
    Friend WithEvents _LB_LIST15 As Label
    Friend WithEvents _LB_LIST14 As Label
    Friend WithEvents _LB_LIST13 As Label
    Friend WithEvents _LB_LIST12 As Label
    Friend WithEvents _LB_LIST11 As Label
    Friend WithEvents _LB_LIST10 As Label
    Friend WithEvents _LB_LIST9 As Label
    Friend WithEvents _LB_LIST8 As Label
    Friend WithEvents _LB_LIST7 As Label
    Friend WithEvents _LB_LIST6 As Label
    Friend WithEvents _LB_LIST5 As Label
    Friend WithEvents _LB_LIST4 As Label
    Friend WithEvents _LB_LIST3 As Label
    Friend WithEvents _LB_LIST2 As Label
    Friend WithEvents _LB_LIST1 As Label
    Friend WithEvents _LB_LIST0 As Label
    Friend WithEvents PictureBox_Clone As PictureBox
    Friend WithEvents BT_ImageSize As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents LB_PIXEL_POINT As Label
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents LB_PIXELNUM As Label
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Timer_skip As Timer
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PictureBox1 As PictureBox

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only this class's own partial parts read
    ''' or change them. Each 16-bit CRC table entry has the same width as _computedCrc and
    ''' _receivedCrc, so the two checksums compare directly.
    ''' </summary>
    Dim _crcTable As UInt16()
    Dim _currentItem As ListViewItem
    ''' <summary>
    ''' UInt16 holds 0 to 65535, and with Visual Basic's default overflow checking a count beyond
    ''' that range raises OverflowException instead of wrapping.
    ''' </summary>
    Dim _bytesAvailable As UInt16
    Dim _receiveBuffer As Byte()
    Dim _dataLength As UInt16
    Dim _pixelCount As UInt16

    ''' <summary>
    ''' Both bitmaps are Nothing until assigned, so code that draws on them must first create them.
    ''' </summary>
    Dim _originBitmap As Bitmap
    Dim _screenBitmap As Bitmap

    Dim _computedCrc As UInt16
    Dim _receivedCrc As UInt16
    ''' <summary>
    ''' As Byte these hold 0 to 255, and incrementing _packetIndex past 255 raises OverflowException
    ''' under default checking rather than returning to 0.
    ''' </summary>
    Dim _requestSize As Byte
    Dim _packetIndex As Byte
    Dim _logFilePath As String
    Dim _saveDirectory As String

    ''' <summary>
    ''' Nothing until opened; a StreamWriter buffers text, so written lines reach the file only on
    ''' flush or close.
    ''' </summary>
    Dim _logWriter As System.IO.StreamWriter

    Dim _sensorId As Integer

    Dim _pixelColor As STRUCT_RGB

    ' ※色鉛筆（色指定用）の宣言

    ' ※キャンバス（描画先）の宣言
    Private _cloneGraphics As System.Drawing.Graphics

    Dim _levelStep As UInt16

    ''' <summary>
    ''' Short is signed, so unlike the UInt16 fields above this offset can be negative, from -32768
    ''' to 32767.
    ''' </summary>
    Dim _offsetValue As Short

End Class
