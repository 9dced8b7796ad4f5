' Stand-in for SoftwareFX.ChartFX.Chart, a chart renderer that is not to be had here: it keeps its series of
' values, takes new points in real time between OpenData and CloseData, and draws each visible series as a line.
Namespace SoftwareFX.ChartFX
    <Flags()> Public Enum COD
        Values = 1
        Scroll = 16
        AddPoints = 128
    End Enum

    Public Enum RealTimeStyle
        None = 0
        LoopPos = 1
        NoWaitArrow = 2
    End Enum

    Public Class SeriesAttributes
        Public Property Visible() As Boolean = True
    End Class

    Public Class RealTimeSettings
        Public Property Style() As RealTimeStyle
    End Class

    Public Class Chart
        Inherits Control

        Private ReadOnly data As New List(Of List(Of Double))
        Private ReadOnly attributes As New List(Of SeriesAttributes)
        Private ReadOnly legends As New List(Of String)
        Private ReadOnly settings As New RealTimeSettings
        Private pointCount As Integer = 1
        Private openPoints As Integer
        Private openValues As List(Of Double)
        Private openLegend As String

        Public Sub New()
            DoubleBuffered = True
        End Sub

        ''' <summary>The number of points each series holds.</summary>
        Public Property NValues() As Integer
            Get
                Return pointCount
            End Get
            Set(ByVal v As Integer)
                pointCount = v
                Dim s As List(Of Double)
                For Each s In data
                    Resize(s, v)
                Next
                Resize(legends, v)
            End Set
        End Property

        Public ReadOnly Property Series(ByVal index As Integer) As SeriesAttributes
            Get
                SeriesData(index)
                Return attributes(index)
            End Get
        End Property

        Public ReadOnly Property RealTimeSettings() As RealTimeSettings
            Get
                Return settings
            End Get
        End Property

        ''' <summary>A point's value; between OpenData and CloseData with AddPoints, index 0 is the new point.</summary>
        Public Property Value(ByVal seriesIndex As Integer, ByVal index As Integer) As Double
            Get
                Return SeriesData(seriesIndex)(index)
            End Get
            Set(ByVal v As Double)
                If openPoints > 0 Then
                    Resize(openValues, Math.Max(openValues.Count, seriesIndex + 1))
                    openValues(seriesIndex) = v
                Else
                    SeriesData(seriesIndex)(index) = v
                End If
            End Set
        End Property

        Public Property Legend(ByVal index As Integer) As String
            Get
                Return legends(index)
            End Get
            Set(ByVal v As String)
                If openPoints > 0 Then openLegend = v Else legends(index) = v
            End Set
        End Property

        ''' <summary>
        ''' In this stub only AddPoints has an effect, and seriesCount is never read. In ChartFX,
        ''' OpenData with Values sets the number of series and points; here NValues sets the point
        ''' count, and SeriesData adds series on first use.
        ''' </summary>
        Public Sub OpenData(ByVal what As COD, ByVal seriesCount As Integer, ByVal points As Integer)
            If (what And COD.AddPoints) = COD.AddPoints Then
                openPoints = points
                openValues = New List(Of Double)
                openLegend = ""
                For s = 0 To data.Count - 1
                    openValues.Add(data(s)(pointCount - 1))
                Next
            End If
        End Sub

        ''' <summary>Closing with Scroll moves every series one point on and appends the new point.</summary>
        Public Sub CloseData(ByVal what As COD)
            If openPoints > 0 Then
                For s = 0 To openValues.Count - 1
                    Dim d As List(Of Double) = SeriesData(s)
                    d.RemoveAt(0)
                    d.Add(openValues(s))
                Next
                legends.RemoveAt(0)
                legends.Add(openLegend)
                openPoints = 0
            End If
            Invalidate()
        End Sub

        Private Function SeriesData(ByVal index As Integer) As List(Of Double)
            While data.Count <= index
                Dim s As New List(Of Double)
                Resize(s, pointCount)
                data.Add(s)
                attributes.Add(New SeriesAttributes)
            End While
            Resize(legends, pointCount)
            Return data(index)
        End Function

        Private Shared Sub Resize(Of T)(ByVal items As List(Of T), ByVal count As Integer)
            While items.Count < count
                items.Add(Nothing)
            End While
            While items.Count > count
                items.RemoveAt(0)
            End While
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.Black)
            Dim top As Double = 1, bottom As Double = 0
            For s = 0 To data.Count - 1
                If attributes(s).Visible Then
                    Dim v As Double
                    For Each v In data(s)
                        top = Math.Max(top, v)
                        bottom = Math.Min(bottom, v)
                    Next
                End If
            Next
            Dim colours() As Color = {Color.Yellow, Color.Lime, Color.Cyan, Color.Magenta, Color.Orange, Color.Red, Color.White, Color.DodgerBlue}
            For s = 0 To data.Count - 1
                If attributes(s).Visible AndAlso pointCount > 1 Then
                    Dim pts(pointCount - 1) As PointF
                    For i = 0 To pointCount - 1
                        pts(i) = New PointF(CSng(i * (Width - 1) / (pointCount - 1)), CSng((Height - 4) * (1 - (data(s)(i) - bottom) / (top - bottom)) + 2))
                    Next
                    Using pen As New Pen(colours(s Mod colours.Length))
                        e.Graphics.DrawLines(pen, pts)
                    End Using
                End If
            Next
            If legends.Count > 0 AndAlso legends(legends.Count - 1) <> "" Then
                e.Graphics.DrawString(legends(legends.Count - 1), Font, Brushes.Silver, Width - 60, Height - 16)
            End If
        End Sub
    End Class
End Namespace
