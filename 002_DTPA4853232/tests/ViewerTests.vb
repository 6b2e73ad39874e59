Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

Public Class ViewerTests

    ''' <summary>
    ''' MainForm runs as the program starts it. ChildForm_Read stops at the packed resources; the
    ''' handler stands for the exception dialog that Windows shows over MainForm, which Mono lacks.
    ''' </summary>
    <Fact>
    Public Sub Start_MainFormOpensBlackAndTriesChildForm_Read()
        ' This stays Nothing unless the handler runs, and Assert.IsType fails on Nothing, so a
        ' child form that opens without throwing fails the test.
        Dim thrown As Exception = Nothing
        Dim main As New MainForm()
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(sender, e) thrown = e.Exception
        AddHandler Application.ThreadException, handler
        Try
            ' The assertions just after Show need the exception to reach the handler while Show
            ' runs.
            main.Show()
            Assert.IsType(Of NotSupportedException)(thrown)
            Assert.Contains("packed resources", thrown.Message)
            Assert.True(main.Visible)
            Assert.True(main.IsMdiContainer)
            Assert.Equal(Color.Black, main.Controls.OfType(Of MdiClient)().Single().BackColor)
            Assert.Empty(main.MdiChildren)
        Finally
            ' The handler is removed in Finally because Application.ThreadException is shared, so
            ' the closure must not outlive a failing test.
            RemoveHandler Application.ThreadException, handler
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Pixels are filled in row order: with width 2, the third colour goes to (0, 1).
    ''' </summary>
    Private Shared Function Bitmap(width As Integer, height As Integer, ParamArray colors As Color()) As Bitmap
        Dim image As New Bitmap(width, height)
        For i As Integer = 0 To colors.Length - 1
            image.SetPixel(i Mod width, i \ width, colors(i))
        Next
        Return image
    End Function

    <Fact>
    Public Sub ScaleInter_NearestNeighbourRepeatsEachPixel()
        Dim enlarger As New Scale With {.sca_ratio = 2}
        ' Mode 0 turns each source pixel into a 2 by 2 block: (1, 1) maps back to source (0, 0),
        ' which is red, and (3, 2) maps back to (1, 1), which is white.
        Dim result As Bitmap = enlarger.Scale_Inter(Bitmap(2, 2, Color.Red, Color.Lime, Color.Blue, Color.White), 0)
        Assert.Equal(New Size(4, 4), result.Size)
        Assert.Equal(Color.Red.ToArgb(), result.GetPixel(1, 1).ToArgb())
        Assert.Equal(Color.Lime.ToArgb(), result.GetPixel(2, 0).ToArgb())
        Assert.Equal(Color.Blue.ToArgb(), result.GetPixel(1, 3).ToArgb())
        Assert.Equal(Color.White.ToArgb(), result.GetPixel(3, 2).ToArgb())
    End Sub

    <Fact>
    Public Sub ScaleInter_BilinearBlendsNeighboursAndKeepsTheEdge()
        Dim enlarger As New Scale With {.sca_ratio = 2}
        Dim result As Bitmap = enlarger.Scale_Inter(Bitmap(2, 1, Color.Black, Color.FromArgb(200, 100, 0)), 1)
        Assert.Equal(New Size(4, 2), result.Size)
        Assert.Equal(Color.Black.ToArgb(), result.GetPixel(0, 0).ToArgb())
        ' Mode 1 blends: (1, 1) lies halfway between the two source pixels, so red 200 becomes 100
        ' and green 100 becomes 50, while (0, 0) and (3, 0) keep the end colours.
        Assert.Equal(Color.FromArgb(100, 50, 0).ToArgb(), result.GetPixel(1, 1).ToArgb())
        Assert.Equal(Color.FromArgb(200, 100, 0).ToArgb(), result.GetPixel(3, 0).ToArgb())
    End Sub

End Class
