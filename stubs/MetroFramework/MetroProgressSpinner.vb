' Stand-in for MetroFramework's progress spinner, which no package registry here serves: only the
' members the viewer calls. While Spinning it draws an arc that turns by 10 degrees times Speed
' every 50 ms.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Controls

    Public Class MetroProgressSpinner
        Inherits Control

        Private ReadOnly turnTimer As New Timer With {.Interval = 50}
        Private angle As Single
        Private isSpinning As Boolean

        Public Property Speed As Single = 1

        Public Sub New()
            AddHandler turnTimer.Tick, Sub()
                                           angle = (angle + 10 * Speed) Mod 360
                                           Invalidate()
                                       End Sub
        End Sub

        Public Property Spinning As Boolean
            Get
                Return isSpinning
            End Get
            Set(value As Boolean)
                isSpinning = value
                turnTimer.Enabled = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If isSpinning Then
                Using pen As New Pen(ForeColor, 3)
                    e.Graphics.DrawArc(pen, 2, 2, Width - 5, Height - 5, angle, 270)
                End Using
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then turnTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
