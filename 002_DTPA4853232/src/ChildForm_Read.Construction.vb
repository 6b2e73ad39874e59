' Holds the state of a form that receives serial data on a worker thread and draws to a bitmap
' chart, along with its constructor and disposal. Array sizes and starting values are read from
' PackedResourceReader at fixed offsets while each instance is built, before the constructor body
' runs. The constructor then fills a UInt16 table into _crcTable and only afterwards calls
' InitializeComponent, so the table is in place before designer setup.
Imports MetroFramework
Imports System.IO.Ports
Imports System.IO
Imports System.Threading
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Resources

Partial Public Class ChildForm_Read
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    Dim _captureThread As New System.Threading.Thread(AddressOf ReceiveSerialData)    '数据处理线程
    ''' <summary>
    ''' Stored counts have one subtracted because a VB array declaration gives the upper bound, so a
    ''' stored 64 gives 64 elements, indexes 0 to 63.
    ''' </summary>
    Dim _rawBytes As Byte() = New Byte(PackedResourceReader.ReadInt32(7214) - 1) {}
    Dim _pollInterval As Integer = PackedResourceReader.ReadInt32(7218)
    Dim _frameBuffer As Byte() = New Byte(PackedResourceReader.ReadInt32(7222) - 1) {}
    Dim SourceValues As Single() = New Single(PackedResourceReader.ReadInt32(7226) - 1) {}
    ''' <summary>
    ''' CByte and CUShort throw OverflowException if a stored value falls outside the target type's
    ''' range.
    ''' </summary>
    Dim _deviceId As Byte = CByte(PackedResourceReader.ReadInt32(7230))
    Dim _progress As Byte = CByte(PackedResourceReader.ReadInt32(7234))
    Dim _scale As New Scale
    Dim _basePath As String = Application.StartupPath
    Dim _fileCounter As Integer = PackedResourceReader.ReadInt32(7238)
    ''' <summary>
    ''' Flags are stored as integers, and any nonzero value reads as True.
    ''' </summary>
    Dim _logWriterOpen As Boolean = PackedResourceReader.ReadInt32(7242) <> 0
    Dim _spinnerSpeed As Double = PackedResourceReader.ReadDouble(7246)
    Dim _receivedBytes As New List(Of Byte)
    Dim _receivedCount As Integer = PackedResourceReader.ReadInt32(7254)
    Dim _dataBuffer As Byte() = New Byte(PackedResourceReader.ReadInt32(7258) - 1) {}
    Dim _chartImage As New Bitmap(PackedResourceReader.ReadInt32(7262), PackedResourceReader.ReadInt32(7266))
    Dim _chartPen As New Pen(Color.AliceBlue, PackedResourceReader.ReadSingle(7270))
    Dim _clickX As Integer = PackedResourceReader.ReadInt32(7274)
    Dim _clickY As Integer = PackedResourceReader.ReadInt32(7278)
    Dim _selectedPixel As Integer = PackedResourceReader.ReadInt32(7282)
    Dim _channel As Byte = CByte(PackedResourceReader.ReadInt32(7286))

    Dim _minRange As UInt16 = CUShort(PackedResourceReader.ReadInt32(7290))
    Dim _maxRange As UInt16 = CUShort(PackedResourceReader.ReadInt32(7294))
    Dim _lookupTable As Short() = New Short(PackedResourceReader.ReadInt32(7298) - 1) {}
    Dim _autoScale As Boolean = PackedResourceReader.ReadInt32(7302) <> 0
    Dim _expansionToggled As Boolean = PackedResourceReader.ReadInt32(7306) <> 0

    Public Sub New()
        ' The table's length is read from offset 6696 first, so the array exists at that size
        ' before CopyPrefixedBlock fills it from offset 6700.
        Dim table As UInt16() = New UInt16(PackedResourceReader.ReadInt32(6696) - 1) {}
        PackedResourceReader.CopyPrefixedBlock(table, 6700)
        _crcTable = table
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form's disposal still runs even if disposing the component
        ' container throws.
        Try
            If disposing Then
                ' Components are disposed only when disposing is True, so a call from finalization
                ' skips them.
                If _components IsNot Nothing Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
