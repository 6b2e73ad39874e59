Imports System.Drawing

Namespace Global.Resources

    Public Module ByteArrayFactory
        Public Function Create(length As Integer) As Byte()
            Return New Byte(length - 1) {}
        End Function
    End Module

    Public Module SingleArrayFactory
        Public Function Create(length As Integer) As Single()
            Return New Single(length - 1) {}
        End Function
    End Module

    Public Module Int16ArrayFactory
        Public Function Create(length As Integer) As Short()
            Return New Short(length - 1) {}
        End Function
    End Module

    Public Module UInt16ArrayFactory
        Public Function Create(length As Integer) As UShort()
            Return New UShort(length - 1) {}
        End Function
    End Module

    Public Module StringArrayFactory
        Public Function Create(length As Integer) As String()
            Return New String(length - 1) {}
        End Function
    End Module

    Public Module StringArrayConcat
        Public Function Concat(parts As String()) As String
            Return String.Concat(parts)
        End Function
    End Module

    Public Module StringConcat3
        Public Function Concat(first As String, second As String, third As String) As String
            Return String.Concat(first, second, third)
        End Function
    End Module

    Public Module BitmapCast
        Public Function ToBitmap(image As Object) As Bitmap
            Return DirectCast(image, Bitmap)
        End Function
    End Module

    Public Module BitmapHolder
        Public Property Current As Bitmap
    End Module

    Public Module PointReset
        Public Sub Reset(ByRef point As Point)
            point = Point.Empty
        End Sub
    End Module

End Namespace
