' Stand-in for the charting ActiveX control (AxTeeChart.AxTChart with its TeeChart.ISeries) that the
' data-analysis window draws on. No registry serves that control and there is no COM here, so this
' small Control holds only the members that Frm_Along1 calls: it keeps the points of ten series and
' paints the active ones as lines over the bottom axis' range, with a legend of their titles.
Namespace AxTeeChart
    Public Class AxTChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly SeriesList As New List(Of TeeChart.Series)
        Private Shared ReadOnly Colors() As Color = {Color.Red, Color.Blue, Color.Green, Color.Orange, Color.Purple, _
                                                     Color.Brown, Color.DeepPink, Color.Teal, Color.Olive, Color.Black}
        Public ReadOnly Property Legend As TeeChart.Legend
        Public ReadOnly Property Axis As TeeChart.Axes
        ''' <summary>The saved state of the ActiveX control; Nothing when the resources hold none.</summary>
        Public Property OcxState As AxHost.State

        Public Sub New()
            For i As Integer = 0 To Colors.Length - 1
                SeriesList.Add(New TeeChart.Series(Me, Colors(i)))
            Next
            Legend = New TeeChart.Legend(Me)
            Axis = New TeeChart.Axes(Me)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Series(ByVal index As Integer) As TeeChart.ISeries
            Get
                Return SeriesList(index)
            End Get
        End Property

        ''' <summary>
        ''' Empty in this stub, and EndInit only repaints; in the real AxHost wrapper, EndInit is
        ''' where the control is created and its saved state applied.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim legendWidth As Integer = If(Legend.Visible, 200, 0)
            Dim plot As New Rectangle(60, 10, Width - 70 - legendWidth, Height - 20 - 2 * Font.Height)
            If plot.Width <= 0 Or plot.Height <= 0 Then Exit Sub
            g.DrawRectangle(Pens.Gray, plot)
            Dim minX As Double = Axis.Bottom.Minimum, maxX As Double = Axis.Bottom.Maximum
            If maxX <= minX Then maxX = minX + 1
            ' The vertical scale follows the values of the points that the bottom axis shows.
            Dim minY As Double = Double.MaxValue, maxY As Double = Double.MinValue
            For Each s As TeeChart.Series In SeriesList
                If s.Active Then
                    For i As Integer = 0 To s.X.Count - 1
                        If s.X(i) >= minX And s.X(i) <= maxX Then
                            minY = Math.Min(minY, s.Y(i))
                            maxY = Math.Max(maxY, s.Y(i))
                        End If
                    Next
                End If
            Next
            If minY > maxY Then minY = 0 : maxY = 1
            If minY = maxY Then minY -= 1 : maxY += 1
            g.DrawString(maxY.ToString("G7"), Font, Brushes.Black, 2, plot.Top)
            g.DrawString(minY.ToString("G7"), Font, Brushes.Black, 2, plot.Bottom - Font.Height)
            g.DrawString(minX.ToString(), Font, Brushes.Black, plot.Left, plot.Bottom + 2)
            g.DrawString(maxX.ToString(), Font, Brushes.Black, plot.Right - 30, plot.Bottom + 2)
            Dim row As Integer = 0
            For Each s As TeeChart.Series In SeriesList
                If Not s.Active Then Continue For
                Dim points As New List(Of PointF)
                For i As Integer = 0 To s.X.Count - 1
                    If s.X(i) >= minX And s.X(i) <= maxX Then
                        points.Add(New PointF(CSng(plot.Left + (s.X(i) - minX) * plot.Width / (maxX - minX)), _
                                              CSng(plot.Bottom - (s.Y(i) - minY) * plot.Height / (maxY - minY))))
                    End If
                Next
                Using pen As New Pen(s.Color, 2)
                    If points.Count > 1 Then
                        g.DrawLines(pen, points.ToArray())
                    ElseIf points.Count = 1 Then
                        g.DrawEllipse(pen, points(0).X - 2, points(0).Y - 2, 4, 4)
                    End If
                    If Legend.Visible Then
                        Dim y As Integer = plot.Top + row * (Font.Height + 2) + Font.Height \ 2
                        g.DrawLine(pen, plot.Right + 8, y, plot.Right + 24, y)
                        g.DrawString(s.Title, Font, Brushes.Black, plot.Right + 28, y - Font.Height \ 2)
                    End If
                End Using
                row += 1
            Next
        End Sub
    End Class
End Namespace

Namespace TeeChart
    Public Interface ISeries
        Property Active As Boolean
        Property Title As String
        ReadOnly Property Marks As Marks
        Sub Clear()
        Sub AddArray(ByVal ArraySize As Integer, ByVal YArray As Double(), ByVal XArray As Integer())
    End Interface

    ''' <summary>The point labels of a series: one at every DrawEvery-th point when they are shown.</summary>
    Public Class Marks
        ''' <summary>
        ''' This stub only stores DrawEvery and never draws point labels, whatever its value;
        ''' TeeChart draws marks on the points once they are made visible.
        ''' </summary>
        Public Property DrawEvery As Integer = 1
    End Class

    Public Class Legend
        Private ReadOnly Owner As Control
        Private VisibleValue As Boolean
        Friend Sub New(ByVal chart As Control)
            Owner = chart
        End Sub
        Public Property Visible As Boolean
            Get
                Return VisibleValue
            End Get
            Set(ByVal value As Boolean)
                VisibleValue = value
                Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class Axes
        Public ReadOnly Property Bottom As Axis
        Friend Sub New(ByVal chart As Control)
            Bottom = New Axis(chart)
        End Sub
    End Class

    Public Class Axis
        Private ReadOnly Owner As Control
        ''' <summary>
        ''' This stub's bottom axis stays at 0 to 10 until SetMinMax is called, and points outside
        ''' that range are not drawn; TeeChart's axes scale to the series' points automatically by
        ''' default.
        ''' </summary>
        Public Property Minimum As Double = 0
        Public Property Maximum As Double = 10
        Friend Sub New(ByVal chart As Control)
            Owner = chart
        End Sub
        Public Sub SetMinMax(ByVal min As Double, ByVal max As Double)
            Minimum = min
            Maximum = max
            Owner.Invalidate()
        End Sub
    End Class

    Public Class Series
        Implements ISeries
        Private ReadOnly Owner As Control
        Private ActiveValue As Boolean = True
        Private TitleValue As String = ""
        Friend ReadOnly Color As Color
        Friend ReadOnly X As New List(Of Double)
        Friend ReadOnly Y As New List(Of Double)
        Public ReadOnly Property Marks As New Marks Implements ISeries.Marks

        Friend Sub New(ByVal chart As Control, ByVal lineColor As Color)
            Owner = chart
            Color = lineColor
        End Sub

        Public Property Active As Boolean Implements ISeries.Active
            Get
                Return ActiveValue
            End Get
            Set(ByVal value As Boolean)
                ActiveValue = value
                Owner.Invalidate()
            End Set
        End Property

        Public Property Title As String Implements ISeries.Title
            Get
                Return TitleValue
            End Get
            Set(ByVal value As String)
                TitleValue = value
                Owner.Invalidate()
            End Set
        End Property

        Public Sub Clear() Implements ISeries.Clear
            X.Clear()
            Y.Clear()
            Owner.Invalidate()
        End Sub

        ''' <summary>Appends ArraySize points, the i-th at (XArray(i), YArray(i)).</summary>
        Public Sub AddArray(ByVal ArraySize As Integer, ByVal YArray As Double(), ByVal XArray As Integer()) Implements ISeries.AddArray
            For i As Integer = 0 To ArraySize - 1
                X.Add(XArray(i))
                Y.Add(YArray(i))
            Next
            Owner.Invalidate()
        End Sub
    End Class
End Namespace
