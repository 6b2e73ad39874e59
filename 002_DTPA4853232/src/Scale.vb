' Resizes a 32-bit ARGB bitmap by the factor in sca_ratio, using either nearest-neighbour sampling
' or bilinear interpolation. Scale_Inter locks the source, copies its pixels into a flat array and
' then a 2D grid, and fills a second grid at the new size by mapping each target pixel back into
' source coordinates. That grid is written into a fresh bitmap, which is returned. sca_ratio must
' be set before the call, and the source bitmap is disposed along the way.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows
Imports System.Runtime.InteropServices
Public Class Scale
    ''' <summary>
    ''' Scale factor applied to both width and height; Scale_Inter reads it but never sets it.
    ''' </summary>
    Public sca_ratio As Single

    ''' <summary>
    ''' 图像缩放
    ''' </summary>
    ''' <param name="img"></param>
    ''' <param name="type">0为最邻近，1为双线性插值</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Scale_Inter(ByVal img As Bitmap, ByVal type As Integer) As Bitmap
        '缩放实现完全等比缩放,如果不能完全等比可以尽量接近原比例
        '水平、垂直像素个数
        Dim imageH_int, imageW_int As Integer
        Dim src_ptr, new_ptr As BitmapData
        Dim view As Bitmap
        Dim array_ptr1, array_ptr2 As IntPtr
        Dim pixels, new_pixels As Int32()
        Dim new_image(,) As Integer
        imageH_int = img.Height
        imageW_int = img.Width
        ReDim pixels(imageH_int * imageW_int - 1)
        Dim image_data(imageH_int - 1, imageW_int - 1) As Integer

        '计算目标的大小
        imageH_int = Int(sca_ratio * imageH_int)
        ' Target sizes are truncated, so with sca_ratio 0.5 a 101x80 image becomes 50x40, which
        ' keeps the ratio only approximately.
        imageW_int = Int(sca_ratio * imageW_int)
        ReDim new_pixels(imageH_int * imageW_int - 1)
        ReDim new_image(imageH_int - 1, imageW_int - 1)
        view = New Bitmap(imageW_int, imageH_int)

        '返回与 Bitmap 具有相同的像素格式的指定部分的 BitmapData。
        '空间与目标空间之比
        '将数据封送到新分配的内存中
        src_ptr = img.LockBits(New Rectangle(0, 0, img.Width, img.Height),
                               Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format32bppArgb)

        '在非托管内存中分配的内存的指针
        array_ptr1 = src_ptr.Scan0
        'ByVal如果lengthSource大于长度pixels参数，则可能会引发异常,lengthSource是pixels需要的空间
        Marshal.Copy(array_ptr1, pixels, 0, pixels.Length)
        For i = 0 To img.Height - 1
            For j = 0 To img.Width - 1
                ' A 32bpp row is exactly Width*4 bytes, so pixel (i, j) sits at flat index
                ' i*Width+j with no stride padding.
                image_data(i, j) = pixels(i * img.Width + j)
            Next
        Next

        Try
            Select Case type
                Case 0
                    '最邻近
                    Dim x_scale, y_scale As Integer
                    For p_y As Integer = 0 To imageH_int - 1
                        For p_x As Integer = 0 To imageW_int - 1
                            ' Target pixel is mapped back to the source and truncated; with
                            ' sca_ratio 2, p_x = 5 gives Int(2.5) = 2.
                            x_scale = Int(p_x / sca_ratio)
                            y_scale = Int(p_y / sca_ratio)
                            new_image(p_y, p_x) = image_data(y_scale, x_scale)
                        Next
                    Next
                Case 1
                    '双线性插值
                    Dim p_dfX, p_dfY, p_dfX0, p_dfY0 As Single
                    Dim p_X0, p_x1, p_y0, p_y1 As Integer
                    For p_y As Integer = 0 To imageH_int - 1
                        For p_x As Integer = 0 To imageW_int - 1
                            ' With sca_ratio 2, p_x = 3 maps to 1.5, so p_X0 = 1, p_x1 = 2 and
                            ' p_dfX = 0.5, weighting both columns equally.
                            p_dfX0 = p_x / sca_ratio
                            p_dfY0 = p_y / sca_ratio
                            p_X0 = Int(p_dfX0)
                            p_y0 = Int(p_dfY0)
                            ' On the last column or row the second sample is clamped to the same
                            ' pixel so the lookup stays inside image_data.
                            If p_X0 = img.Width - 1 Then
                                p_x1 = img.Width - 1
                            Else
                                p_x1 = p_X0 + 1
                            End If
                            If p_y0 = img.Height - 1 Then
                                p_y1 = img.Height - 1
                            Else
                                p_y1 = p_y0 + 1
                            End If
                            p_dfX = p_dfX0 - p_X0
                            p_dfY = p_dfY0 - p_y0
                            Dim r1, r2, r3 As Single
                            ' Each channel is a weighted sum of the four neighbours; the weights
                            ' (1-dx)(1-dy), dx(1-dy), (1-dx)dy and dx·dy add up to 1.
                            r1 = (1.0 - p_dfX) * (1.0 - p_dfY) * getR(image_data(p_y0, p_X0)) + p_dfX * (1.0 - p_dfY) * getR(image_data(p_y0, p_x1)) + (1.0 - p_dfX) * p_dfY * getR(image_data(p_y1, p_X0)) + p_dfX * p_dfY * getR(image_data(p_y1, p_x1))
                            r2 = (1.0 - p_dfX) * (1.0 - p_dfY) * getG(image_data(p_y0, p_X0)) + p_dfX * (1.0 - p_dfY) * getG(image_data(p_y0, p_x1)) + (1.0 - p_dfX) * p_dfY * getG(image_data(p_y1, p_X0)) + p_dfX * p_dfY * getG(image_data(p_y1, p_x1))
                            r3 = (1.0 - p_dfX) * (1.0 - p_dfY) * getB(image_data(p_y0, p_X0)) + p_dfX * (1.0 - p_dfY) * getB(image_data(p_y0, p_x1)) + (1.0 - p_dfX) * p_dfY * getB(image_data(p_y1, p_X0)) + p_dfX * p_dfY * getB(image_data(p_y1, p_x1))
                            ' Alpha is forced to 255 here, so the bilinear path drops source
                            ' transparency, while the nearest-neighbour path copies whole ARGB
                            ' values.
                            new_image(p_y, p_x) = &HFF000000 Or (CLng(r1) << 16) Or (CLng(r2) << 8) Or CLng(r3)
                        Next
                    Next

            End Select
        Catch ex As Exception
            ' On an exception the message is shown and execution continues, leaving any unwritten
            ' target pixels at 0, which is transparent black.
            MessageBox.Show(ex.Message)
        End Try
        '将托管数组中的数据复制到非托管内存指针
        '将定长的 32 位 (4 字节) 带符号整数数组从托管内存指针 pixels 复制到非托管内存指针 array_ptr1。
        '目标指针，src数组
        Marshal.Copy(pixels, 0, array_ptr1, pixels.Length)

        '将原始图片在内存中占用的空间停止锁定，否则后果极其严重且极难预料免受影响
        img.UnlockBits(src_ptr)
        ' The caller's bitmap is disposed here, so it cannot be used after Scale_Inter returns.
        img.Dispose()
        new_ptr = view.LockBits(New Rectangle(0, 0, imageW_int, imageH_int),
                               Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format32bppArgb)
        array_ptr2 = new_ptr.Scan0
        Marshal.Copy(array_ptr2, new_pixels, 0, new_pixels.Length)
        For new_y As Integer = 0 To imageH_int - 1
            For new_x As Integer = 0 To imageW_int - 1
                ' The 2D result is flattened row by row with the new width as the row length.
                new_pixels(new_y * imageW_int + new_x) = new_image(new_y, new_x)
            Next
        Next
        '再转换回去，将处理后的数据转移到view中
        Marshal.Copy(new_pixels, 0, array_ptr2, new_pixels.Length)
        ' Unlocking before returning commits new_pixels to view.
        view.UnlockBits(new_ptr)
        Return view
    End Function

    '解析32位图：byte一个字节,按照argb的格式
    Private Function getB(ByVal i As Integer) As Byte
        '取低字节
        Return CByte(i And &HFF)
    End Function
    Private Function getG(ByVal i As Integer) As Byte
        Return CByte((i >> 8) And &HFF)
    End Function
    ''' <summary>
    ''' Red lives in bits 16–23 of an ARGB integer; getG and getB read bits 8–15 and 0–7.
    ''' </summary>
    Private Function getR(ByVal i As Integer) As Byte
        Return CByte((i >> 16) And &HFF)
    End Function
End Class
