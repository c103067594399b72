' A WPF user control that draws a filled band shape whose top and bottom edges are wavy, with a
' centred label above it. On Loaded, the outline is built from the control's Width and Height.
' Optional white limit lines and a dashed centre line are also drawn then. The property setters
' push brushes and text into the shared shapes. Setting LimitLines or ShowLimitLines redraws the
' limit lines, but only when LimitLines is positive. Width and Height must be set explicitly,
' because an auto size yields NaN coordinates.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Shapes
Imports System.Windows.Media
Imports System.Windows.Media.Animation

Partial Public Class UserControl1
    ''' <summary>
    ''' These two paths are reused on every DrawLimitLines call, which removes them from the canvas
    ''' and then re-adds them so they are never added twice.
    ''' </summary>
    Dim lines As Path = New Path
    Dim CenterLine As Path = New Path
    Dim txb As TextBlock = New TextBlock
    Dim bandPath As Path = New Path
    Dim _fillColor As Brush
    Dim _LimitLines As Double
    Dim _lineColor As Brush
    Dim _BandText As String
    ''' <summary>
    ''' The value is matched case-insensitively against "left" and "right"; any other value,
    ''' including Nothing, shows both side lines.
    ''' </summary>
    Dim _ShowLimitLines As String

    Public Property FillColor() As Brush
        Get
            Return _fillColor
        End Get
        Set(ByVal value As Brush)
            _fillColor = value
            bandPath.Fill = _fillColor
        End Set
    End Property

    
    Public Property LimitLines() As Double
        Get
            Return _LimitLines
        End Get
        Set(ByVal value As Double)
            _LimitLines = value
            ' LimitLines is the y coordinate where the limit lines end. A value of zero or less
            ' skips drawing and leaves any lines already drawn in place.
            If _LimitLines > 0 Then DrawLimitLines()
        End Set
    End Property

   
    Public Property LineColor() As Brush
        Get
            Return _lineColor
        End Get
        Set(ByVal value As Brush)
            _lineColor = value
            bandPath.Stroke = _lineColor
        End Set
    End Property

  
    Public Property BandText() As String
        Get
            Return _BandText
        End Get
        Set(ByVal value As String)
            _BandText = value
            txb.Text = _BandText
        End Set
    End Property

    
    Public Property ShowLimitLines() As String
        Get
            Return _ShowLimitLines
        End Get
        Set(ByVal value As String)
            _ShowLimitLines = value
            ' Like LimitLines, draws only once the lines have a length.
            If _LimitLines > 0 Then DrawLimitLines()
        End Set
    End Property


    Public Sub New()
        InitializeComponent()
    End Sub
   
    Private Sub UserControl1_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

        ' The label is placed half the width minus 10 from the left, and 10 above the canvas top.
        txb.SetValue(Canvas.LeftProperty, Me.Width / 2 - 10)
        txb.SetValue(Canvas.TopProperty, CDbl(-10))
        txb.FontSize = 20
        txb.Foreground = Brushes.Silver

        bandPath.StrokeThickness = 3
        bandPath.Stroke = _lineColor
        bandPath.Fill = _fillColor

        ' The outline starts at (5,20) and runs through two arcs swept in opposite directions,
        ' giving an S-shaped top edge. It then goes down the right side, back along the bottom
        ' through two mirrored arcs, and up the left side. With Width 200, each top arc has radius
        ' 100 over a chord of about 95.
        Dim p = New PathGeometry()
        Dim pf = New PathFigure()
        pf.StartPoint = New Point(5, 20)

        Dim arc1 = New ArcSegment
        arc1.Point = New Point(Me.Width / 2, 20)
        arc1.Size = New Size(Me.Width / 2, Me.Width / 2)
        arc1.SweepDirection = SweepDirection.Clockwise

        Dim arc2 = New ArcSegment
        arc2.Point = New Point(Me.Width, 20)
        arc2.Size = New Size(Me.Width / 2, Me.Width / 2)
        arc2.SweepDirection = SweepDirection.Counterclockwise

        Dim l1 = New LineSegment
        l1.Point = New Point(Me.Width, Me.Height)

        Dim arc3 = New ArcSegment
        arc3.Point = New Point(Me.Width / 2, Me.Height)
        arc3.Size = New Size(Me.Width / 2, Me.Width / 2)
        arc3.SweepDirection = SweepDirection.Clockwise

        Dim arc4 = New ArcSegment
        arc4.Point = New Point(5, Me.Height)
        arc4.Size = New Size(Me.Width / 2, Me.Width / 2)
        arc4.SweepDirection = SweepDirection.Counterclockwise

        Dim l2 = New LineSegment
        l2.Point = New Point(5, 20)


        pf.Segments.Add(arc1)
        pf.Segments.Add(arc2)
        pf.Segments.Add(l1)
        pf.Segments.Add(arc3)
        pf.Segments.Add(arc4)
        pf.Segments.Add(l2)


        p.Figures.Add(pf)
        bandPath.Data = p

        bandPath.ClipToBounds = True
        can1.Children.Add(bandPath)
        ' On Loaded, the limit lines are added before the label so the text sits above them. Later
        ' redraws append the lines after the label.
        If _LimitLines > 0 Then DrawLimitLines()

        can1.Children.Add(txb)
    End Sub

    Private Sub DrawLimitLines()
        can1.Children.Remove(lines)
        can1.Children.Remove(CenterLine)

        lines.Stroke = Brushes.White
        lines.StrokeThickness = 1
        Dim limitGeometry = New GeometryGroup
        Dim line1 As LineGeometry = New LineGeometry
        Dim line2 As LineGeometry = New LineGeometry
        line1.StartPoint = New Point(5, 20)
        line1.EndPoint = New Point(5, _LimitLines)

        line2.StartPoint = New Point(Me.Width, 20)
        line2.EndPoint = New Point(Me.Width, _LimitLines)

        Select Case LCase(_ShowLimitLines)
            Case "left"
                limitGeometry.Children.Add(line1)
            Case "right"
                limitGeometry.Children.Add(line2)
            Case Else
                limitGeometry.Children.Add(line1)
                limitGeometry.Children.Add(line2)
        End Select

        lines.Data = limitGeometry
        can1.Children.Add(lines)


        CenterLine.Stroke = Brushes.White
        CenterLine.StrokeThickness = 2
        Dim midLine = New LineGeometry
        ' Width/2 + 2.5 is the midpoint between the left edge at x=5 and the right edge at
        ' x=Width. This line starts at y=15, five units above the side lines.
        midLine.StartPoint = New Point(Me.Width / 2 + 2.5, 15)
        midLine.EndPoint = New Point(Me.Width / 2 + 2.5, _LimitLines)
        ' Dash lengths scale with StrokeThickness, so at thickness 2 this gives 12-unit dashes and
        ' 12-unit gaps.
        CenterLine.StrokeDashArray = New DoubleCollection From {6, 6}
        CenterLine.Data = midLine
        can1.Children.Add(CenterLine)


    End Sub

End Class
