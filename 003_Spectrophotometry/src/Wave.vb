' Builds a WPF Path that draws a sine curve, and optionally a straight baseline, from StartPoint
' toward EndPoint. It then keeps extending the curve past its whole cycles until one segment meets
' a fixed slanted stop line near the far end, and stores in StopAngle how many degrees past those
' cycles the meeting falls. Callers set the plain properties first, call Draw or DrawRef, and add
' the returned Path to a Canvas. Both methods lay the geometry along the x axis from the origin
' and rotate it into place afterwards. They differ in the slant constant K, the search cap and
' whether the stop test includes its ends.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Namespace SineWave
''' <summary>
''' The shown members never render this element itself; Draw and DrawRef each build and return a
''' separate Path.
''' </summary>
Public Class Wave
    Inherits UIElement

    Private _Stroke As Color
    Public Property Stroke() As Color
        Get
            Return _Stroke
        End Get
        Set(ByVal p As Color)
            _Stroke = p
        End Set
    End Property

    Private _StrokeThickness As Double
    Public Property StrokeThickness() As Double
        Get
            Return _StrokeThickness
        End Get
        Set(ByVal p As Double)
            _StrokeThickness = p
        End Set
    End Property

    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal p As String)
            _Name = p
        End Set
    End Property

    ''' <summary>
    ''' Output of Draw and DrawRef, written only when a curve segment meets the stop line; otherwise
    ''' it keeps its previous value.
    ''' </summary>
    Private _StopAngle As Double
    Public Property StopAngle() As Double
        Get
            Return _StopAngle
        End Get
        Set(ByVal p As Double)
            _StopAngle = p
        End Set
    End Property

    ''' <summary>
    ''' Phase in degrees at which the curve begins; x is measured from it, so the curve starts at x
    ''' = 0 whatever its value.
    ''' </summary>
    Private _StartAngle As Double
    Public Property StartAngle() As Double
        Get
            Return _StartAngle
        End Get
        Set(ByVal p As Double)
            _StartAngle = p
        End Set
    End Property
    Private _StepAngle As Double
    Public Property StepAngle() As Double
        Get
            Return _StepAngle
        End Get
        Set(ByVal p As Double)
            _StepAngle = p
        End Set
    End Property
    Private _Amplitude As Double
    Public Property Amplitude() As Double
        Get
            Return _Amplitude
        End Get
        Set(ByVal p As Double)
            _Amplitude = p
        End Set
    End Property
    ''' <summary>
    ''' Horizontal units per degree of angle, not per cycle, so one full cycle spans 360 *
    ''' WaveLength; the cycle count and loops assume it is positive.
    ''' </summary>
    Private _WaveLength As Double
    Public Property WaveLength() As Double
        Get
            Return _WaveLength
        End Get
        Set(ByVal p As Double)
            _WaveLength = p
        End Set
    End Property

    Private _ShowLine As Boolean
    Public Property ShowLine() As Boolean
        Get
            Return _ShowLine
        End Get
        Set(ByVal p As Boolean)
            _ShowLine = p
        End Set
    End Property
    Private _ShowSine As Boolean
    Public Property ShowSine() As Boolean
        Get
            Return _ShowSine
        End Get
        Set(ByVal p As Boolean)
            _ShowSine = p
        End Set
    End Property
    ''' <summary>
    ''' Canvas position for the Path's origin; together with EndPoint it fixes the length L and the
    ''' rotation.
    ''' </summary>
    Private _StartPoint As Point
    Public Property StartPoint() As Point
        Get
            Return _StartPoint
        End Get
        Set(ByVal p As Point)
            _StartPoint = p
        End Set
    End Property
    Private _EndPoint As Point
    Public Property EndPoint() As Point
        Get
            Return _EndPoint
        End Get
        Set(ByVal p As Point)
            _EndPoint = p
        End Set
    End Property

    ''' <summary>
    ''' Returns the Path as Object, since no As clause is given; the properties do not notify, so
    ''' call again after changing any of them.
    ''' </summary>
    Public Function Draw()

        Dim L As Double = ((_StartPoint.X - _EndPoint.X) ^ 2 + (_StartPoint.Y - _EndPoint.Y) ^ 2) ^ 0.5


        ' K sets the slant of the stop line, which passes through (Px2, PX1) and (Py2, Py1); here
        ' PX1 / K is about 49 and Py1 / K about -49, so the line runs from x = L + 49 at y = -100
        ' to x = L - 49 at y = 100, crossing y = 0 at x = L.
        Dim K As Double = -2.0408163265306123

        Dim PX1 As Double = -100
        Dim Py1 As Double = 100
        Dim Px2 As Double = PX1 / K + L
        Dim Py2 As Double = Py1 / K + L


        ' Line A*x + B*y = C through those two points: A = 200, B = 98 here, and C is chosen so
        ' that (Px2, PX1) satisfies it.
        Dim A As Double = Py1 - PX1
        Dim B As Double = Px2 - Py2
        Dim C As Double = A * Px2 + B * PX1

        Dim i As Int16
        ' Counts whole 360-degree cycles in L, as one degree spans WaveLength units: L = 800 and
        ' WaveLength = 1 give Int(2.22) = 2; the Int16 assignment throws OverflowException when
        ' the count is out of range, as with WaveLength 0 and a positive L.
        i = Int(L / _WaveLength / 360)
        ' With a positive phase, drops one cycle when the leftover degrees plus StartAngle pass
        ' 360: leftover 80 plus StartAngle 300 is 380, so i becomes 1.
        If _StartAngle > 0 Then
            If L / _WaveLength - i * 360 + _StartAngle > 360 Then
                i = i - 1
            End If
        End If
        Dim G As GeometryGroup = New GeometryGroup

        If _ShowLine Then
            Dim line1 As New LineGeometry
            line1.StartPoint = New Point(0, 0)
            line1.EndPoint = New Point(L, 0)
            G.Children.Add(line1)

        End If
        Dim path1 As Shapes.Path = New Shapes.Path
        If _ShowSine Then
            ' Draws i whole cycles in one-degree segments; the bound is inclusive, so i = 2 and
            ' StartAngle 0 give j = 0 to 720, which is 721 segments.
            For j As Double = _StartAngle To i * 360 + _StartAngle
                Dim line As New LineGeometry
                ' y is negated because WPF y grows downward, so positive sine values plot upward.
                line.StartPoint = New Point((j - _StartAngle) * _WaveLength, -Math.Sin(j * Math.PI / 180) * _Amplitude)
                line.EndPoint = New Point((j + 1 - _StartAngle) * _WaveLength, -Math.Sin((j + 1) * Math.PI / 180) * _Amplitude)
                G.Children.Add(line)
            Next

            ' Extends the curve segment by segment until one meets the stop line; the upper bound
            ' only caps the search when none does.
            For j As Double = i * 360 + _StartAngle To i * 360 + 10000
                Dim line As New LineGeometry
                Dim x1 As Double
                Dim x2 As Double
                Dim y1 As Double
                Dim y2 As Double
                x1 = (j - _StartAngle) * _WaveLength
                x2 = (j + 1 - _StartAngle) * _WaveLength
                y1 = -Math.Sin(j * Math.PI / 180) * _Amplitude
                y2 = -Math.Sin((j + 1) * Math.PI / 180) * _Amplitude
                line.StartPoint = New Point(x1, y1)
                line.EndPoint = New Point(x2, y2)
                ' Writes each segment as B1*x + B2*y = C1 and solves it with A*x + B*y = C by
                ' Cramer's rule, with C2 as the determinant; parallel lines make C2 zero and X0,
                ' Y0 infinite or NaN, which fail the tests below.
                Dim B1, B2, C1, C2, X0, Y0 As Double
                B1 = y2 - y1
                B2 = x1 - x2
                C1 = B1 * x1 + B2 * y1
                C2 = A * B2 - B1 * B
                X0 = (B2 * C - B * C1) / C2
                Y0 = (A * C1 - B1 * C) / C2

                G.Children.Add(line)
                ' The crossing must lie on this segment (x1 < x2 when WaveLength is positive) and
                ' within the stop line's span, with Y0 strictly between -100 and 100.
                If X0 >= x1 And X0 <= x2 And Y0 >= Math.Min(y1, y2) And Y0 <= Math.Max(y1, y2) Then
                    If X0 >= Math.Min(Py2, Px2) And X0 <= Math.Max(Px2, Py2) And Y0 > PX1 And Y0 < Py1 Then

                        ' With i = 2, StartAngle 0 and a meeting at j = 760, StopAngle is 40; Exit
                        ' For ends the curve at the line.
                        StopAngle = j - i * 360 - _StartAngle
                        Exit For
                    End If

                End If
            Next

        End If


        ' These attached values take effect only once the caller adds the Path to a Canvas.
        Canvas.SetLeft(path1, _StartPoint.X)
        Canvas.SetTop(path1, _StartPoint.Y)

        Dim tfGroup As TransformGroup = New TransformGroup()
        Dim RotateT As RotateTransform = New RotateTransform()
        ' ScaleT keeps its default scale of 1, so it leaves the geometry unchanged ahead of the
        ' rotation.
        Dim ScaleT As ScaleTransform = New ScaleTransform()


        ' Rotates about the path origin. For example, StartPoint (0, 0) and EndPoint (0, 100) give
        ' Atan2(0, 100) = 0 and an angle of 90, which turns the x axis down toward EndPoint.
        RotateT.Angle = 90 - Math.Atan2(_EndPoint.X - _StartPoint.X, _EndPoint.Y - _StartPoint.Y) * 180 / Math.PI
        RotateT.CenterX = 0
        RotateT.CenterY = 0
        tfGroup.Children.Add(ScaleT)

        tfGroup.Children.Add(RotateT)

        path1.RenderTransform = tfGroup
        path1.StrokeEndLineCap = PenLineCap.Round
        path1.StrokeStartLineCap = PenLineCap.Round
        path1.Stroke = New SolidColorBrush(_Stroke)
        path1.StrokeThickness = _StrokeThickness

        path1.Data = G
        Return path1

    End Function
    ''' <summary>
    ''' Same steps as Draw, but K = 0.6 tilts the stop line the other way, from x = L - 166.7 at y =
    ''' -100 to x = L + 166.7 at y = 100, still crossing y = 0 at x = L.
    ''' </summary>
    Public Function DrawRef()

        Dim L As Double = ((_StartPoint.X - _EndPoint.X) ^ 2 + (_StartPoint.Y - _EndPoint.Y) ^ 2) ^ 0.5


        Dim K As Double = 0.6

        Dim PX1 As Double = -100
        Dim Py1 As Double = 100
        Dim Px2 As Double = PX1 / K + L
        Dim Py2 As Double = Py1 / K + L


        Dim A As Double = Py1 - PX1
        Dim B As Double = Px2 - Py2
        Dim C As Double = A * Px2 + B * PX1

        Dim i As Int16
        i = Int(L / _WaveLength / 360)
        If _StartAngle > 0 Then
            If L / _WaveLength - i * 360 + _StartAngle > 360 Then
            End If
        End If
        Dim G As GeometryGroup = New GeometryGroup

        If _ShowLine Then
            Dim line1 As New LineGeometry
            line1.StartPoint = New Point(0, 0)
            line1.EndPoint = New Point(L, 0)
            G.Children.Add(line1)

        End If
        Dim path1 As Shapes.Path = New Shapes.Path
        If _ShowSine Then
            For j As Double = _StartAngle To i * 360 + _StartAngle
                Dim line As New LineGeometry
                line.StartPoint = New Point((j - _StartAngle) * _WaveLength, -Math.Sin(j * Math.PI / 180) * _Amplitude)
                line.EndPoint = New Point((j + 1 - _StartAngle) * _WaveLength, -Math.Sin((j + 1) * Math.PI / 180) * _Amplitude)
                G.Children.Add(line)
            Next

            ' Searches up to 100000 degrees past the whole cycles, ten times the cap in Draw.
            For j As Double = i * 360 + _StartAngle To i * 360 + 100000
                Dim line As New LineGeometry
                Dim x1 As Double
                Dim x2 As Double
                Dim y1 As Double
                Dim y2 As Double
                x1 = (j - _StartAngle) * _WaveLength
                x2 = (j + 1 - _StartAngle) * _WaveLength
                y1 = -Math.Sin(j * Math.PI / 180) * _Amplitude
                y2 = -Math.Sin((j + 1) * Math.PI / 180) * _Amplitude
                line.StartPoint = New Point(x1, y1)
                line.EndPoint = New Point(x2, y2)
                Dim B1, B2, C1, C2, X0, Y0 As Double
                B1 = y2 - y1
                B2 = x1 - x2
                C1 = B1 * x1 + B2 * y1
                C2 = A * B2 - B1 * B
                X0 = (B2 * C - B * C1) / C2
                Y0 = (A * C1 - B1 * C) / C2

                G.Children.Add(line)
                If X0 >= x1 And X0 <= x2 And Y0 >= Math.Min(y1, y2) And Y0 <= Math.Max(y1, y2) Then
                    ' Unlike Draw, the bounds -100 and 100 count as a hit.
                    If X0 >= Math.Min(Py2, Px2) And X0 <= Math.Max(Px2, Py2) And Y0 >= PX1 And Y0 <= Py1 Then

                        StopAngle = j - i * 360 - _StartAngle
                        Exit For
                    End If

                End If
            Next

        End If


        Canvas.SetLeft(path1, _StartPoint.X)
        Canvas.SetTop(path1, _StartPoint.Y)

        Dim tfGroup As TransformGroup = New TransformGroup()
        Dim RotateT As RotateTransform = New RotateTransform()
        Dim ScaleT As ScaleTransform = New ScaleTransform()


        RotateT.Angle = 90 - Math.Atan2(_EndPoint.X - _StartPoint.X, _EndPoint.Y - _StartPoint.Y) * 180 / Math.PI
        RotateT.CenterX = 0
        RotateT.CenterY = 0
        tfGroup.Children.Add(ScaleT)

        tfGroup.Children.Add(RotateT)

        path1.RenderTransform = tfGroup
        path1.StrokeEndLineCap = PenLineCap.Round
        path1.StrokeStartLineCap = PenLineCap.Round
        path1.Stroke = New SolidColorBrush(_Stroke)
        path1.StrokeThickness = _StrokeThickness

        path1.Data = G
        Return path1

    End Function

End Class
End Namespace
