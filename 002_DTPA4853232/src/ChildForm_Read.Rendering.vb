' Turns a 32 by 32 grid of readings into a color-coded image and lets the user pick one cell of
' it. RenderScaledImage walks SourceValues in row-major order. For each reading, SetColorByLevel
' picks a banded color into the shared _pixelColor field, and RenderScaledImage writes that color
' to _originBitmap. It then scales the image from PictureBox_ORIGIN_3232 into SCREEN_VIEW_3232.
' SelectPixel runs on clicks on PictureBox_Clone, stores the click in _clickX and _clickY, and
' maps it to an index into SourceValues. Both methods draw the selection rectangle on a fresh
' clone of the scaled image, so the last click's highlight is redrawn on every render.
Imports System.Drawing.Color
Imports MetroFramework
Imports DTPA_485_3232.TransferFile
Imports Resources

Partial Public Class ChildForm_Read
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tests the reading against the twenty thresholds in _lookupTable in order and takes the first
    ''' band it does not exceed, writing the color to _pixelColor rather than returning it; readings
    ''' above the last threshold get firered4, giving 21 colors. Because the first match wins, the
    ''' thresholds must rise from RGB_value1 to RGB_value20 or later bands are never reached. With
    ''' thresholds of 1000 and 2000 in the first two slots, a reading of 1.5 scaled to 1500 fails
    ''' the first test and passes the second, giving Indigo.
    ''' </summary>
    Private Sub SetColorByLevel(ByVal d As Object)
        'csvデータから色を決定する用

        If (d <= _lookupTable(mconect.RGB_value1)) Then
            _pixelColor.red_k = RGB_VALUES.Blue.R
            _pixelColor.green_k = RGB_VALUES.Blue.G
            _pixelColor.blue_k = RGB_VALUES.Blue.B
        ElseIf (d <= _lookupTable(mconect.RGB_value2)) Then
            _pixelColor.red_k = RGB_VALUES.Indigo.R
            _pixelColor.green_k = RGB_VALUES.Indigo.G
            _pixelColor.blue_k = RGB_VALUES.Indigo.B
        ElseIf (d <= _lookupTable(mconect.RGB_value3)) Then
            _pixelColor.red_k = RGB_VALUES.Purple.R
            _pixelColor.green_k = RGB_VALUES.Purple.G
            _pixelColor.blue_k = RGB_VALUES.Purple.B
        ElseIf (d <= _lookupTable(mconect.RGB_value4)) Then
            _pixelColor.red_k = RGB_VALUES.Diamond.R
            _pixelColor.green_k = RGB_VALUES.Diamond.G
            _pixelColor.blue_k = RGB_VALUES.Diamond.B
        ElseIf (d <= _lookupTable(mconect.RGB_value5)) Then
            _pixelColor.red_k = RGB_VALUES.Gold.R
            _pixelColor.green_k = RGB_VALUES.Gold.G
            _pixelColor.blue_k = RGB_VALUES.Gold.B
        ElseIf (d <= _lookupTable(mconect.RGB_value6)) Then
            _pixelColor.red_k = RGB_VALUES.Platinum.R
            _pixelColor.green_k = RGB_VALUES.Platinum.G
            _pixelColor.blue_k = RGB_VALUES.Platinum.B
        ElseIf (d <= _lookupTable(mconect.RGB_value7)) Then
            _pixelColor.red_k = RGB_VALUES.Garnet.R
            _pixelColor.green_k = RGB_VALUES.Garnet.G
            _pixelColor.blue_k = RGB_VALUES.Garnet.B
        ElseIf (d <= _lookupTable(mconect.RGB_value8)) Then
            _pixelColor.red_k = RGB_VALUES.Gray.R
            _pixelColor.green_k = RGB_VALUES.Gray.G
            _pixelColor.blue_k = RGB_VALUES.Gray.B
        ElseIf (d <= _lookupTable(mconect.RGB_value9)) Then
            _pixelColor.red_k = RGB_VALUES.White.R
            _pixelColor.green_k = RGB_VALUES.White.G
            _pixelColor.blue_k = RGB_VALUES.White.B
        ElseIf (d <= _lookupTable(mconect.RGB_value10)) Then
            _pixelColor.red_k = RGB_VALUES.green.R
            _pixelColor.green_k = RGB_VALUES.green.G
            _pixelColor.blue_k = RGB_VALUES.green.B
        ElseIf (d <= _lookupTable(mconect.RGB_value11)) Then
            _pixelColor.red_k = RGB_VALUES.lightblue.R
            _pixelColor.green_k = RGB_VALUES.lightblue.G
            _pixelColor.blue_k = RGB_VALUES.lightblue.B
        ElseIf (d <= _lookupTable(mconect.RGB_value12)) Then
            _pixelColor.red_k = RGB_VALUES.Brown.R
            _pixelColor.green_k = RGB_VALUES.Brown.G
            _pixelColor.blue_k = RGB_VALUES.Brown.B
        ElseIf (d <= _lookupTable(mconect.RGB_value13)) Then
            _pixelColor.red_k = RGB_VALUES.magenta.R
            _pixelColor.green_k = RGB_VALUES.magenta.G
            _pixelColor.blue_k = RGB_VALUES.magenta.B
        ElseIf (d <= _lookupTable(mconect.RGB_value14)) Then
            _pixelColor.red_k = RGB_VALUES.tender.R
            _pixelColor.green_k = RGB_VALUES.tender.G
            _pixelColor.blue_k = RGB_VALUES.tender.B
        ElseIf (d <= _lookupTable(mconect.RGB_value15)) Then
            _pixelColor.red_k = RGB_VALUES.gray2.R
            _pixelColor.green_k = RGB_VALUES.gray2.G
            _pixelColor.blue_k = RGB_VALUES.gray2.B
        ElseIf (d <= _lookupTable(mconect.RGB_value16)) Then
            _pixelColor.red_k = RGB_VALUES.pink1.R
            _pixelColor.green_k = RGB_VALUES.pink1.G
            _pixelColor.blue_k = RGB_VALUES.pink1.B
        ElseIf (d <= _lookupTable(mconect.RGB_value17)) Then
            _pixelColor.red_k = RGB_VALUES.pink2.R
            _pixelColor.green_k = RGB_VALUES.pink2.G
            _pixelColor.blue_k = RGB_VALUES.pink2.B
        ElseIf (d <= _lookupTable(mconect.RGB_value18)) Then
            _pixelColor.red_k = RGB_VALUES.firered1.R
            _pixelColor.green_k = RGB_VALUES.firered1.G
            _pixelColor.blue_k = RGB_VALUES.firered1.B
        ElseIf (d <= _lookupTable(mconect.RGB_value19)) Then
            _pixelColor.red_k = RGB_VALUES.firered2.R
            _pixelColor.green_k = RGB_VALUES.firered2.G
            _pixelColor.blue_k = RGB_VALUES.firered2.B
        ElseIf (d <= _lookupTable(mconect.RGB_value20)) Then
            _pixelColor.red_k = RGB_VALUES.firered3.R
            _pixelColor.green_k = RGB_VALUES.firered3.G
            _pixelColor.blue_k = RGB_VALUES.firered3.B
        Else
            _pixelColor.red_k = RGB_VALUES.firered4.R
            _pixelColor.green_k = RGB_VALUES.firered4.G
            _pixelColor.blue_k = RGB_VALUES.firered4.B
        End If
    End Sub

    Private Sub RenderScaledImage()
        ' element runs from 0 to 1023, so cell (x, y) reads SourceValues(y * 32 + x); SelectPixel
        ' relies on the same order to turn a click back into an index.
        Dim element As UShort = 0
        Dim element_y As Byte
        Dim element_x As Byte
        For element_y = 0 To 31
            For element_x = 0 To 31

                ' The reading is scaled by 1000 to match the Short thresholds, so 2.5 becomes
                ' 2500. CInt keeps readings beyond ±32.767 from overflowing.
                SetColorByLevel(CInt(SourceValues(element) * 1000))
                element = element + 1

                ' SetPixel reads _pixelColor just after SetColorByLevel filled it, so these two
                ' calls must stay in this order.
                _originBitmap.SetPixel(element_x, element_y, Color.FromArgb(_pixelColor.red_k, _pixelColor.green_k, _pixelColor.blue_k))

            Next
        Next
        element_y = CByte(PackedResourceReader.ReadInt32(6068))
        element_x = CByte(PackedResourceReader.ReadInt32(6072))
        element = CUShort(PackedResourceReader.ReadInt32(6076))

        '画像の取得とBitmapオブジェクトの生成
        Dim bmp As New Bitmap(PictureBox_ORIGIN_3232.Image)

        Dim scaleType As Byte = 0
        _scale.sca_ratio = 5

        ' scaleType 1 is passed when interpolation is checked and 0 otherwise; what each mode does
        ' is decided inside Scale_Inter.
        If (CheckBox_Interpolation_3232.Checked = True) Then
            scaleType = 1
        Else
            scaleType = 0
        End If

        SCREEN_VIEW_3232.Image = _scale.Scale_Inter(bmp, scaleType)
        ' The previous clone is disposed before being replaced. The rectangle goes on the new
        ' clone rather than on SCREEN_VIEW_3232.Image, so the scaled image itself stays unmarked.
        _chartImage.Dispose()
        _chartImage = DirectCast(SCREEN_VIEW_3232.Image.Clone(), Bitmap)
        _cloneGraphics = Graphics.FromImage(_chartImage) ' 作成した図の入るBitMapオブジェクトから、新しいGraphicオブジェクトを作成

        ' Integer division snaps the last click to a 160-pixel cell: a click at x 350 gives 350 \
        ' 160 = 2, so the rectangle starts at 320.
        _cloneGraphics.DrawRectangle(_chartPen, (_clickX \ 160) * 160, (_clickY \ 160) * 160, 160, 160)
        _cloneGraphics.Dispose()

        If PictureBox_Clone.Image IsNot Nothing Then PictureBox_Clone.Image.Dispose()
        ' PictureBox_Clone gets its own copy, so later disposing or redrawing _chartImage does not
        ' change what it shows; its old image is disposed first.
        PictureBox_Clone.Image = New Bitmap(_chartImage)
        ''フラグがTrueの時には拡大画像を表示
        If (_autoScale = True) Then
            Try
                ' The expansion box is given the same image object as SCREEN_VIEW_3232, not a
                ' copy.
                PictureBox_expansion.Image = SCREEN_VIEW_3232.Image
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If

        ' bmp is the copy taken from PictureBox_ORIGIN_3232 above; the box keeps its own image for
        ' the next frame.
        bmp.Dispose()

    End Sub
    Private Sub SelectPixel(sender As Object, e As EventArgs) Handles PictureBox_Clone.Click


        Dim pos_mouse As Point

        ' MousePosition is in screen coordinates; after conversion to form coordinates, the two
        ' stored offsets are subtracted to get _clickX and _clickY.
        pos_mouse = Me.PointToClient(New Point(MousePosition.X, MousePosition.Y)) 'マウスの絶対座標をフォームの相対座標に変換

        _clickX = pos_mouse.X - PackedResourceReader.ReadInt32(6124)
        _clickY = pos_mouse.Y - PackedResourceReader.ReadInt32(6128)


        ' Column plus row times 32 matches the row-major order in RenderScaledImage: a click at
        ' (350, 170) gives column 2 and row 1, so index 34.
        _selectedPixel = ((_clickX \ 160) + (_clickY \ 160 * 32))
        _chartImage.Dispose()
        ' Cloning afresh from SCREEN_VIEW_3232.Image drops the previous rectangle, so only the
        ' current selection is outlined.
        _chartImage = DirectCast(SCREEN_VIEW_3232.Image.Clone(), Bitmap)
        _cloneGraphics = Graphics.FromImage(_chartImage) ' 作成した図の入るBitMapオブジェクトから、新しいGraphicオブジェクトを作成

        _cloneGraphics.DrawRectangle(_chartPen, (_clickX \ 160) * 160, (_clickY \ 160) * 160, 160, 160)
        _cloneGraphics.Dispose()

        LB_PIXELNUM.Text = _selectedPixel
        ' The format gives two integer digits and eight decimals, so 2.5 shows as 02.50000000.
        LB_PIXEL_POINT.Text = Format(SourceValues(_selectedPixel), "00.00000000")

        If PictureBox_Clone.Image IsNot Nothing Then PictureBox_Clone.Image.Dispose()
        PictureBox_Clone.Image = New Bitmap(_chartImage)
    End Sub

End Class
