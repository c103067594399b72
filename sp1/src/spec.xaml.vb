Imports System.IO

''' <summary>
''' The spectrophotometer on the bench. MainWindow seats cuvettes in it (SampleIn, ReferenceIn,
''' Component1, SpectrumColor, Conc) when its lid is open; Scan draws the seated solution's
''' absorbance from Components\&lt;Component1&gt;.jdx on the screen.
''' </summary>
Partial Public Class spec
    Dim _scale As Double = 2
    Dim isDragging As Boolean
    Dim MousePosition As Point
    Dim _lidOpen As Boolean
    Dim _type As String = "Single Beam"
    ''' <summary>Absorbance at the top of the screen.</summary>
    Const MaxAbsorbance As Double = 2

    Public Property SampleIn As Boolean
    Public Property ReferenceIn As Boolean
    Public Property Lockedto As String
    Public Property Component1 As String
    Public Property SpectrumColor As String
    ''' <summary>0.1 / molarity of the seated sample; the files hold a 0.1 M solution.</summary>
    Public Property Conc As Double

    ''' <summary>Sizes the instrument as the cuvette's Scale does: 400 by 300 at scale 2.</summary>
    Public Property Scale As Double
        Get
            Return _scale
        End Get
        Set(value As Double)
            _scale = value
            Width = 200 * value
            Height = 150 * value
        End Set
    End Property

    ''' <summary>"Single Beam" or "Double Beam", chosen with Panel.</summary>
    Public Property SpectrophotometerType As String
        Get
            Return _type
        End Get
        Set(value As String)
            _type = value
            TypeText.Text = value
        End Set
    End Property

    Public Property LidOpen As Boolean
        Get
            Return _lidOpen
        End Get
        Set(value As Boolean)
            _lidOpen = value
            LidRotate.Angle = If(value, -70, 0)
            OpenButton.Content = If(value, "Close", "Open")
        End Set
    End Property

    Private Sub OpenButton_Click(sender As Object, e As RoutedEventArgs) Handles OpenButton.Click
        LidOpen = Not LidOpen
    End Sub

    Private Sub PanelButton_Click(sender As Object, e As RoutedEventArgs) Handles PanelButton.Click
        SpectrophotometerType = If(SpectrophotometerType = "Single Beam", "Double Beam", "Single Beam")
    End Sub

    ''' <summary>Scans only with a sample seated, and in Double Beam with the reference too.</summary>
    Private Sub ScanButton_Click(sender As Object, e As RoutedEventArgs) Handles ScanButton.Click
        SpectrumLine.Points.Clear()
        If Not SampleIn OrElse String.IsNullOrEmpty(Component1) Then Exit Sub
        If SpectrophotometerType = "Double Beam" And Not ReferenceIn Then Exit Sub
        Dim points = Jcamp.Parse(File.ReadAllText(Path.Combine("Components", Component1 & ".jdx")))
        For Each p In Jcamp.ToScreen(points, Conc, Screen.ActualWidth, Screen.ActualHeight, MaxAbsorbance)
            SpectrumLine.Points.Add(New Point(p(0), p(1)))
        Next
        SpectrumLine.Stroke = New SolidColorBrush(ColorConverter.ConvertFromString(SpectrumColor))
    End Sub

    ''' <summary>Dragged along the table; MainWindow keeps it on the table top.</summary>
    Private Sub spec_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseLeftButtonDown
        isDragging = True
        MousePosition = e.GetPosition(Me)
        CaptureMouse()
    End Sub

    Private Sub spec_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isDragging Then
            Canvas.SetLeft(Me, Math.Max(0, Canvas.GetLeft(Me) + e.GetPosition(Me).X - MousePosition.X))
        End If
    End Sub

    ''' <summary>A dialog opened by a double-click takes the capture; losing it ends the drag too.</summary>
    Private Sub spec_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, Me.LostMouseCapture
        ReleaseMouseCapture()
        isDragging = False
    End Sub
End Class
