' Three pieces of WPF display code live here. Quotient stacks two texts over a bar and keeps all
' three the same width by calling Fit whenever a text is assigned, when the control loads and when
' the numerator resizes; QColor paints the texts and the bar alike. Photon keeps its look in
' dependency properties whose setters also push each value onto its Elem shape or grid1. On load,
' Photon makes itself its own DataContext, mirrors itself if ToLeft is set and fills unset values
' with defaults. Potentials pairs an electrode name with a voltage, both held as strings.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Markup
Imports System.Windows.Media
''' <summary>
''' Represents a linear arrangement of two magnitudes
''' </summary>
Public Class Quotient
    Inherits UserControl
    Private _Nom As String
    ''' <summary>
    ''' Setting either text runs Fit at once, so the widths follow even before the control is
    ''' loaded.
    ''' </summary>
    Public Property Nominator As String
        Get
            Return _Nom
        End Get
        Set(ByVal value As String)
            _Nom = value
            Nm.Text = value
            Fit()
        End Set
    End Property
    Private _Denominator As String
    Public Property Denominator As String
        Get
            Return _Denominator
        End Get
        Set(ByVal value As String)
            _Denominator = value
            Denm.Text = value
            Fit()
        End Set
    End Property

    ''' <summary>
    ''' Both texts take the natural width of the wider one, centred over the bar, which is 5
    ''' wider. The widths are measured afresh: ActualWidth is 0 before the first layout pass and,
    ''' once Width is set, only repeats it.
    ''' </summary>
    Private Sub Fit()
        Nm.Width = Double.NaN
        Denm.Width = Double.NaN
        Nm.Measure(New Size(Double.PositiveInfinity, Double.PositiveInfinity))
        Denm.Measure(New Size(Double.PositiveInfinity, Double.PositiveInfinity))
        ' Example: a numerator 30 wide and a denominator 42 wide give w = 42, so both texts become
        ' 42 wide, the bar 47 and the control 42.
        Dim w As Double = Math.Max(Nm.DesiredSize.Width, Denm.DesiredSize.Width)
        QL.Width = w + 5
        Nm.Width = w
        Denm.Width = w
        Me.Width = w
    End Sub

    ''' <summary>In the window the texts may take another font, so the fit is redone.</summary>
    Private Sub Quotient_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Fit()
    End Sub

    Private _QColor As Brush
    Public Property QColor As Brush
        Get
            Return _QColor
        End Get
        Set(ByVal value As Brush)
            ' The brush is copied straight to both texts and to the bar's stroke, so all three
            ' always share one colour.
            _QColor = value
            Nm.Foreground = value
            Denm.Foreground = value
            QL.Stroke = value
        End Set
    End Property

    ''' <summary>A change of the numerator's size redoes the fit.</summary>
    Private Sub Nm_SizeChanged(sender As Object, e As SizeChangedEventArgs) Handles Nm.SizeChanged
        Fit()
    End Sub
End Class
''' <summary>
''' Represents a single photon
''' </summary>
Public Class Photon
    ''' <summary>
    ''' These are registered without metadata, so their defaults are 0 for the Double properties,
    ''' Nothing for the brush and False for ToLeft. Loaded relies on these defaults to detect unset
    ''' values.
    ''' </summary>
    Public Shared PhotonStrokeProperty As DependencyProperty = DependencyProperty.Register("PhotonStroke", GetType(Brush), GetType(Photon))
    Public Shared StrokeThicknessProperty As DependencyProperty = DependencyProperty.Register("StrokeThickness", GetType(Double), GetType(Photon))
    Public Shared PhotonWidthProperty As DependencyProperty = DependencyProperty.Register("PhotonWidth", GetType(Double), GetType(Photon))
    Public Shared PhotonHeightProperty As DependencyProperty = DependencyProperty.Register("PhotonHeight", GetType(Double), GetType(Photon))
    Public Shared ToLeftProperty As DependencyProperty = DependencyProperty.Register("ToLeft", GetType(Boolean), GetType(Photon))

    Private Sub Photon_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' With the photon as its own data context, bindings that name no source read these
        ' properties.
        DataContext = Me
        ' ToLeft is read only here, so changing it after loading leaves the orientation as it was.
        If ToLeft Then
            Dim st As New ScaleTransform
            st.ScaleX = -1
            Elem.RenderTransform = st
        End If
        ' A value of 0 or Nothing counts as unset, so an explicit 0 is also replaced by the
        ' default.
        If StrokeThickness = 0 Then StrokeThickness = 1
        If PhotonStroke Is Nothing Then PhotonStroke = Brushes.White
        If PhotonWidth = 0 Then PhotonWidth = 20
        If PhotonHeight = 0 Then PhotonHeight = 10
    End Sub
    Public Shadows Property PhotonStroke As Brush
        Get
            Return GetValue(PhotonStrokeProperty)
        End Get
        Set(ByVal value As Brush)
            SetValue(PhotonStrokeProperty, value)
            ' The copy to Elem happens in this setter, which is why Loaded assigns its defaults
            ' through the properties rather than through SetValue.
            Elem.Stroke = value
        End Set
    End Property
    Public Shadows Property StrokeThickness As Double
        Get
            Return GetValue(StrokeThicknessProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(StrokeThicknessProperty, value)
            ' The getter reads back the value just stored, so Elem receives the new thickness.
            Elem.StrokeThickness = StrokeThickness
        End Set
    End Property
    Public Property PhotonWidth As Double
        Get
            Return GetValue(PhotonWidthProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(PhotonWidthProperty, value)
            ' Width and height are applied to grid1, not to Elem.
            grid1.Width = PhotonWidth
        End Set
    End Property
    Public Property PhotonHeight As Double
        Get
            Return GetValue(PhotonHeightProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(PhotonHeightProperty, value)
            grid1.Height = PhotonHeight
        End Set
    End Property

    Public Property ToLeft As Boolean
        Get
            Return GetValue(ToLeftProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(ToLeftProperty, value)
        End Set
    End Property
End Class


''' <summary>
''' Plain holder of an electrode label and its voltage. The voltage is kept as text rather than a
''' number, and the properties raise no change notifications.
''' </summary>
Public Class Potentials
    Private _electrode As String
    Property Electrode As String
        Get
            Return _electrode
        End Get
        Set(value As String)
            _electrode = value
        End Set
    End Property
    Private _Voltage As String
    Property Voltage As String
        Get
            Return _Voltage
        End Get
        Set(value As String)
            _Voltage = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor writes the fields directly. The property setters do nothing more than this,
    ''' so the result is the same as assigning through them.
    ''' </summary>
    Public Sub New(Electrode As String, Voltage As String)
        _electrode = Electrode
        _Voltage = Voltage
    End Sub
End Class
