' Replacement for the Balloon1 callout control, written for this project from the way the help
' windows use it: Content in a rounded box with a tail.

Public Enum TailDirection
    TopCenter
    BottomCenter
    RightTop
End Enum

Public Class Balloon
    Inherits ContentControl

    Public Shared ReadOnly TailLengthProperty As DependencyProperty = DependencyProperty.Register(
        "TailLength", GetType(Double), GetType(Balloon), New FrameworkPropertyMetadata(10.0, FrameworkPropertyMetadataOptions.AffectsRender))
    Public Shared ReadOnly TailThicknessProperty As DependencyProperty = DependencyProperty.Register(
        "TailThickness", GetType(Double), GetType(Balloon), New FrameworkPropertyMetadata(1.0, FrameworkPropertyMetadataOptions.AffectsRender))
    Public Shared ReadOnly TailDirectionProperty As DependencyProperty = DependencyProperty.Register(
        "TailDirection", GetType(TailDirection), GetType(Balloon), New FrameworkPropertyMetadata(TailDirection.BottomCenter, FrameworkPropertyMetadataOptions.AffectsRender))
    Public Shared ReadOnly CornerRadiusProperty As DependencyProperty = DependencyProperty.Register(
        "CornerRadius", GetType(Double), GetType(Balloon), New FrameworkPropertyMetadata(3.0, FrameworkPropertyMetadataOptions.AffectsRender))

    Public Property TailLength As Double
        Get
            Return GetValue(TailLengthProperty)
        End Get
        Set(value As Double)
            SetValue(TailLengthProperty, value)
        End Set
    End Property

    Public Property TailThickness As Double
        Get
            Return GetValue(TailThicknessProperty)
        End Get
        Set(value As Double)
            SetValue(TailThicknessProperty, value)
        End Set
    End Property

    Public Property TailDirection As TailDirection
        Get
            Return GetValue(TailDirectionProperty)
        End Get
        Set(value As TailDirection)
            SetValue(TailDirectionProperty, value)
        End Set
    End Property

    Public Property CornerRadius As Double
        Get
            Return GetValue(CornerRadiusProperty)
        End Get
        Set(value As Double)
            SetValue(CornerRadiusProperty, value)
        End Set
    End Property

    ''' <summary>The content sits a little inside the box.</summary>
    Shared Sub New()
        Dim presenter As New FrameworkElementFactory(GetType(ContentPresenter))
        presenter.SetValue(MarginProperty, New Thickness(5, 2, 5, 2))
        TemplateProperty.OverrideMetadata(GetType(Balloon), New FrameworkPropertyMetadata(New ControlTemplate(GetType(Balloon)) With {.VisualTree = presenter}))
    End Sub

    Public Sub New()
        Background = Brushes.LightYellow
    End Sub

    ''' <summary>The box and its tail are drawn beneath the content.</summary>
    Protected Overrides Sub OnRender(dc As DrawingContext)
        Dim box As New Rect(0, 0, ActualWidth, ActualHeight)
        Dim pen As New Pen(Brushes.Black, TailThickness)
        Dim root As Point, tip As Point
        Select Case TailDirection
            Case TailDirection.TopCenter
                root = New Point(box.Width / 2, 0)
                tip = New Point(box.Width / 2, -TailLength)
            Case TailDirection.RightTop
                root = New Point(box.Width, box.Height / 4)
                tip = New Point(box.Width + TailLength, -TailLength / 2)
            Case Else
                root = New Point(box.Width / 2, box.Height)
                tip = New Point(box.Width / 2, box.Height + TailLength)
        End Select
        dc.DrawLine(pen, root, tip)
        dc.DrawRoundedRectangle(Background, pen, box, CornerRadius, CornerRadius)
    End Sub
End Class
