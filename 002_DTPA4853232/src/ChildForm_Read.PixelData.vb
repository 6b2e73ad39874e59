' Turns one received byte frame into readings on the read form. Byte pairs from _rawBytes are
' joined into scaled values: first one sensor reading, then one value per pixel into SourceValues.
' Those values feed the image renderer, a grid with one row per group of pixels, the max, average,
' min and selected-pixel labels, and, when the save box is ticked, one text line written to the
' log file. _rawBytes must hold a whole frame before the call, and SourceValues, _selectedPixel,
' _fileCounter and _logFilePath are form state shared with the rest of the class.
Imports MetroFramework
Imports System.IO
Imports Resources


Partial Public Class ChildForm_Read
    Inherits System.Windows.Forms.Form

#Region "Private Declare"
    ''blueprint for our listview items
    '缓存数组，尽量在快速接收数据中，减少“动态分配内存”次数

    'record the Top Message seleted row num


#End Region

#Region "Function"
    ''' <summary>
    ''' Decodes the frame in _rawBytes into the sensor temperature and SourceValues, then refreshes
    ''' the labels and grid and, if ticked, appends one log line. Any exception stops the rest of
    ''' the method, including the log write, and is shown to the user.
    ''' </summary>
    Private Sub ProcessPixelData()
        Dim j As UInt16
        Dim YY As UInt16
        Dim high As Int16
        Dim low As Int16
        Dim sensorValue As Single
        Try
            ' Each reading takes two bytes: the high byte is shifted left and added to the low
            ' byte, and the sum is divided by a Single scale read from the packed resources.
            high = _rawBytes(PackedResourceReader.ReadInt32(5436))
            low = _rawBytes(PackedResourceReader.ReadInt32(5440))
            high <<= PackedResourceReader.ReadInt32(5444)
            sensorValue = (high + low) / PackedResourceReader.ReadSingle(5448)
            LB_SENSOR.Text = Format(sensorValue, StringResourceReader.ReadString(3105))
            For YY = PackedResourceReader.ReadInt32(5452) To PackedResourceReader.ReadInt32(5484) Step PackedResourceReader.ReadInt32(5480)
                ' Pixel YY's bytes are found as a stride times YY plus a fixed offset, so each
                ' pixel's pair starts one stride after the previous pixel's pair.
                high = _rawBytes(PackedResourceReader.ReadInt32(5456) * YY + PackedResourceReader.ReadInt32(5460))
                low = _rawBytes(PackedResourceReader.ReadInt32(5464) * YY + PackedResourceReader.ReadInt32(5468))
                high <<= PackedResourceReader.ReadInt32(5472)
                SourceValues(YY) = (high + low) / PackedResourceReader.ReadSingle(5476)
            Next

            ' Runs before the grid is rebuilt, so an exception here skips the grid, the labels and
            ' the log line.
            Call RenderScaledImage()
            ListView_Temp_3232.BeginUpdate()
            ListView_Temp_3232.Items.Clear()
            For YY = PackedResourceReader.ReadInt32(5488) To PackedResourceReader.ReadInt32(5512) Step PackedResourceReader.ReadInt32(5508)
                _currentItem = New ListViewItem(CStr(YY))
                Me.ListView_Temp_3232.Items.Add(_currentItem)
                ' j is the first SourceValues index of row YY, so the inner loop puts
                ' SourceValues(j + k) into consecutive columns; j is a UInt16, so an oversized
                ' product throws and is caught below.
                j = PackedResourceReader.ReadInt32(5492) * YY
                For k As Integer = PackedResourceReader.ReadInt32(5496) To PackedResourceReader.ReadInt32(5504) Step PackedResourceReader.ReadInt32(5500)
                    ' Items(YY) finds the row just added only while row indexes match YY, which
                    ' the Clear above and adding one row per YY keep when YY starts at zero with
                    ' step one.
                    Me.ListView_Temp_3232.Items(YY).SubItems.Add(Format(SourceValues(k + j), StringResourceReader.ReadString(3118))) '接收的数据
                    ' Lets the window handle pending messages between cells, so other event
                    ' handlers may run before the grid is finished.
                    Application.DoEvents()
                Next
                Application.DoEvents()
            Next
            Me.ListView_Temp_3232.EndUpdate()
            ' Max, Average and Min run over every element of SourceValues, not only those the
            ' decode loop wrote.
            LB_PIXEL_MAX.Text = Format(SourceValues.Max, StringResourceReader.ReadString(3105))
            LB_PIXEL_AVE.Text = Format(SourceValues.Average, StringResourceReader.ReadString(3105))
            LB_PIXEL_MIN.Text = Format(SourceValues.Min, StringResourceReader.ReadString(3105))
            LB_PIXELNUM.Text = _selectedPixel
            ' If _selectedPixel is outside SourceValues, this throws and the log write is skipped.
            LB_PIXEL_POINT.Text = Format(SourceValues(_selectedPixel), StringResourceReader.ReadString(3105))
            If CheckBox_FILE_SAVE.CheckState = PackedResourceReader.ReadInt32(5516) Then
                Dim writestr As String()
                writestr = New String(PackedResourceReader.ReadInt32(5520) - 1) {}
                writestr(PackedResourceReader.ReadInt32(5524)) = Format(_fileCounter, StringResourceReader.ReadString(3129))
                writestr(PackedResourceReader.ReadInt32(5528)) = Format(DateTime.Now, StringResourceReader.ReadString(3146))
                writestr(PackedResourceReader.ReadInt32(5532)) = StringResourceReader.ReadString(3187)
                writestr(PackedResourceReader.ReadInt32(5536)) = sensorValue.ToString
                writestr(PackedResourceReader.ReadInt32(5540)) = StringResourceReader.ReadString(3194)
                Dim Strdata As String = String.Concat(writestr)
                For i As Integer = PackedResourceReader.ReadInt32(5544) To PackedResourceReader.ReadInt32(5552) Step PackedResourceReader.ReadInt32(5548)
                    ' Each pixel value is followed by the same separator string, so the line ends
                    ' with a trailing separator.
                    Strdata = String.Concat(Strdata, SourceValues(i).ToString, StringResourceReader.ReadString(3203))
                Next
                _fileCounter += PackedResourceReader.ReadInt32(5556)
                ' The counter wraps to a reset value once it reaches its limit, which keeps the
                ' formatted counter bounded.
                If _fileCounter >= PackedResourceReader.ReadInt32(5560) Then _fileCounter = PackedResourceReader.ReadInt32(5564)
                Try
                    _logWriterOpen = PackedResourceReader.ReadInt32(5568) <> 0
                    ' The file named by _logFilePath is opened and closed for every frame. The
                    ' Boolean chooses append or overwrite, and a write failure is shown.
                    _logWriter = New StreamWriter(_logFilePath, PackedResourceReader.ReadInt32(5572) <> 0, System.Text.Encoding.ASCII)
                    _logWriter.WriteLine(Strdata)
                    _logWriter.Flush()
                    _logWriter.Close()
                    ' If the write throws, this reset is skipped and _logWriterOpen keeps the
                    ' value set before the open.
                    _logWriterOpen = PackedResourceReader.ReadInt32(5576) <> 0
                Catch ex As Exception
                    MessageBox.Show(ex.ToString())
                End Try

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

        ' These assignments come after the Try, so they run whether or not an exception was shown.
        high = PackedResourceReader.ReadInt32(5580)
        low = PackedResourceReader.ReadInt32(5584)
        j = PackedResourceReader.ReadInt32(5588)
        YY = PackedResourceReader.ReadInt32(5592)
        sensorValue = PackedResourceReader.ReadSingle(5596)
    End Sub

#End Region

End Class
