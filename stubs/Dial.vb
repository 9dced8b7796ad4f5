' Stand-in for KineticaRT.Controls.Dial, a gauge renderer that is not to be had here: it keeps the needle's
' value and draws it simply, a circle with the value written in it.
Namespace KineticaRT.Controls
    Public Class DialNeedle
        Private owner As Dial
        Private needleValue As Double

        Friend Sub New(ByVal dial As Dial)
            owner = dial
        End Sub

        Public Property Value() As Double
            Get
                Return needleValue
            End Get
            Set(ByVal v As Double)
                needleValue = v
                owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class Dial
        Inherits Control

        Private ReadOnly dialNeedle As DialNeedle

        Public Sub New()
            dialNeedle = New DialNeedle(Me)
            DoubleBuffered = True
        End Sub

        Public ReadOnly Property Needle() As DialNeedle
            Get
                Return dialNeedle
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim side As Integer = Math.Min(Width, Height) - 2
            e.Graphics.FillEllipse(Brushes.Black, 0, 0, side, side)
            e.Graphics.DrawEllipse(Pens.Silver, 0, 0, side, side)
            Dim fmt As New StringFormat
            fmt.Alignment = StringAlignment.Center
            fmt.LineAlignment = StringAlignment.Center
            Dim box As New RectangleF(0, 0, side, side)
            e.Graphics.DrawString(Text & vbCrLf & Needle.Value.ToString("0.##"), Font, Brushes.White, box, fmt)
        End Sub
    End Class
End Namespace
