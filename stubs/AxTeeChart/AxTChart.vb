' STAND-IN: the chart ActiveX control AxTeeChart.AxTChart can't be had here (no COM). This small
' control has only the members DLH1000 calls: it keeps the points of each series and draws each
' series as a line, with a legend while Legend.Visible.
Public Class AxTChart
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly seriesList As New List(Of ChartSeries)
    Private ReadOnly colors() As Color = {Color.Red, Color.Blue, Color.Green, Color.Orange}

    Public Sub New()
        Legend = New ChartLegend(Me)
        BackColor = Color.White
        DoubleBuffered = True
    End Sub

    ''' <summary>The ActiveX state blob; the stand-in has none to restore.</summary>
    Public Property OcxState As AxHost.State

    Public ReadOnly Property Legend As ChartLegend

    ''' <summary>Series i, made on first use.</summary>
    Public Function Series(ByVal index As Integer) As ChartSeries
        Do While seriesList.Count <= index
            seriesList.Add(New ChartSeries(Me, "Series" & seriesList.Count, colors(seriesList.Count Mod colors.Length)))
        Loop
        Return seriesList(index)
    End Function

    Public Sub ClearChart()
        seriesList.Clear()
        Invalidate()
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    ''' <summary>
    ''' BeginInit and EndInit have empty bodies in this stub, so nothing waits for EndInit. An
    ''' AxHost-based control such as AxTChart holds back creating its ActiveX control until EndInit.
    ''' </summary>
    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim plot As New Rectangle(40, 10, Math.Max(Width - 60, 10), Math.Max(Height - 40, 10))
        g.DrawRectangle(Pens.Black, plot)
        Dim all As New List(Of PointF)
        For Each s As ChartSeries In seriesList
            all.AddRange(s.Points)
        Next
        If all.Count = 0 Then Return
        Dim minX, maxX, minY, maxY As Single
        minX = all(0).X : maxX = all(0).X : minY = all(0).Y : maxY = all(0).Y
        For Each p As PointF In all
            minX = Math.Min(minX, p.X) : maxX = Math.Max(maxX, p.X)
            minY = Math.Min(minY, p.Y) : maxY = Math.Max(maxY, p.Y)
        Next
        If maxX = minX Then maxX = minX + 1
        If maxY = minY Then maxY = minY + 1
        g.DrawString(maxY.ToString("0.0"), Font, Brushes.Black, 0, plot.Top)
        g.DrawString(minY.ToString("0.0"), Font, Brushes.Black, 0, plot.Bottom - Font.Height)
        For Each s As ChartSeries In seriesList
            Dim pts As New List(Of PointF)
            For Each p As PointF In s.Points
                pts.Add(New PointF(plot.Left + (p.X - minX) / (maxX - minX) * plot.Width,
                                   plot.Bottom - (p.Y - minY) / (maxY - minY) * plot.Height))
            Next
            Using pen As New Pen(s.Color, 2)
                If pts.Count > 1 Then g.DrawLines(pen, pts.ToArray()) Else g.DrawEllipse(pen, pts(0).X - 2, pts(0).Y - 2, 4, 4)
            End Using
        Next
        If Legend.Visible Then
            For i As Integer = 0 To seriesList.Count - 1
                Dim y As Integer = plot.Top + 5 + i * (Font.Height + 2)
                Using b As New SolidBrush(seriesList(i).Color)
                    g.FillRectangle(b, plot.Right - 80, y + 3, 10, Font.Height - 6)
                End Using
                g.DrawString(seriesList(i).Title, Font, Brushes.Black, plot.Right - 66, y)
            Next
        End If
    End Sub
End Class

Public Class ChartLegend
    Private ReadOnly chart As AxTChart
    ''' <summary>
    ''' isVisible starts False, so this stub draws no legend until Visible is set. TeeChart shows
    ''' its legend by default.
    ''' </summary>
    Private isVisible As Boolean

    Friend Sub New(ByVal owner As AxTChart)
        chart = owner
    End Sub

    Public Property Visible As Boolean
        Get
            Return isVisible
        End Get
        Set(ByVal value As Boolean)
            isVisible = value
            chart.Invalidate()
        End Set
    End Property
End Class

Public Class ChartSeries
    Private ReadOnly chart As AxTChart
    Public ReadOnly Property Title As String
    Public ReadOnly Property Color As Color
    Public ReadOnly Property Points As New List(Of PointF)
    Public ReadOnly Property Labels As New List(Of String)

    Friend Sub New(ByVal owner As AxTChart, ByVal seriesTitle As String, ByVal lineColor As Color)
        chart = owner
        Title = seriesTitle
        Color = lineColor
    End Sub

    ''' <summary>Adds a point with its label; the color argument is left to the series' own. Returns its index.</summary>
    Public Function AddXY(ByVal x As Double, ByVal y As Double, ByVal label As String, ByVal color As Integer) As Integer
        Points.Add(New PointF(CSng(x), CSng(y)))
        Labels.Add(label)
        chart.Invalidate()
        Return Points.Count - 1
    End Function
End Class
