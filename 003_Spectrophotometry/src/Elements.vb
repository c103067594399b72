Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Markup
Imports System.Windows.Media
''' <summary>
''' Represents a linear arrangement of two magnitudes
''' </summary>
Public Class Quotient
    Inherits UserControl
    Dim x As Double
    Dim y As Double
    Private _Nom As String
    Public Property Nominator As String
        Get
            Return _Nom
        End Get
        Set(ByVal value As String)
            _Nom = value
            Nm.Text = value
            If Denm.ActualWidth > Nm.ActualWidth Then
                QL.Width = Denm.ActualWidth + 5
                Nm.Width = Denm.ActualWidth
                Denm.Width = Denm.ActualWidth
                Me.Width = Denm.ActualWidth

            Else
                QL.Width = Nm.ActualWidth + 5
                Denm.Width = Nm.ActualWidth
                Nm.Width = Denm.Width
                Me.Width = Nm.ActualWidth
            End If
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
            Denm.Measure(New Size(x, y))
            Dim w As Double = Denm.DesiredSize.Width
            If Denm.ActualWidth > Nm.ActualWidth Then
                QL.Width = Denm.ActualWidth + 5
                Nm.Width = Denm.ActualWidth
                Denm.Width = Denm.ActualWidth
                Me.Width = Denm.ActualWidth
            Else
                QL.Width = Nm.ActualWidth + 5
                Denm.Width = Nm.ActualWidth
                Nm.Width = Denm.Width
                Me.Width = Nm.ActualWidth
            End If
        End Set
    End Property

    ''' <summary>
    ''' Before the first layout pass both ActualWidths are 0, so the fit is redone here once the
    ''' parts have been measured.
    ''' </summary>
    Private Sub Quotient_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If Denm.ActualWidth > Nm.ActualWidth Then
            QL.Width = Denm.ActualWidth + 5
            Nm.Width = Denm.ActualWidth
            Denm.Width = Denm.ActualWidth
            Me.Width = Denm.ActualWidth
        Else
            QL.Width = Nm.ActualWidth + 5
            Denm.Width = Nm.ActualWidth
            Nm.Width = Denm.Width
            Me.Width = Nm.ActualWidth
        End If
    End Sub

    Private _QColor As Brush
    Public Property QColor As Brush
        Get
            Return _QColor
        End Get
        Set(ByVal value As Brush)
            ' One brush colours both texts and the dividing line together.
            _QColor = value
            Nm.Foreground = value
            Denm.Foreground = value
            QL.Stroke = value
        End Set
    End Property

    ''' <summary>
    ''' ActualWidth changes only after a layout pass, so this handler redoes the fit once the
    ''' numerator's new text is measured. The setters alone still see the old widths.
    ''' </summary>
    Private Sub Nm_SizeChanged(sender As Object, e As SizeChangedEventArgs) Handles Nm.SizeChanged
        If Denm.ActualWidth > Nm.ActualWidth Then
            QL.Width = Denm.ActualWidth + 5
            Nm.Width = Denm.ActualWidth
            Denm.Width = Denm.ActualWidth
            Me.Width = Denm.ActualWidth
        Else
            QL.Width = Nm.ActualWidth + 5
            Denm.Width = Nm.ActualWidth
            Nm.Width = Denm.Width
            Me.Width = Nm.ActualWidth
        End If
    End Sub
End Class
''' <summary>
''' Represents a single photon
''' </summary>
Public Class Photon
    Public Shared PhotonStrokeProperty As DependencyProperty = DependencyProperty.Register("PhotonStroke", GetType(Brush), GetType(Photon))
    Public Shared StrokeThicknessProperty As DependencyProperty = DependencyProperty.Register("StrokeThickness", GetType(Double), GetType(Photon))
    Public Shared PhotonWidthProperty As DependencyProperty = DependencyProperty.Register("PhotonWidth", GetType(Double), GetType(Photon))
    Public Shared PhotonHeightProperty As DependencyProperty = DependencyProperty.Register("PhotonHeight", GetType(Double), GetType(Photon))
    Public Shared ToLeftProperty As DependencyProperty = DependencyProperty.Register("ToLeft", GetType(Boolean), GetType(Photon))

    Private Sub Photon_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Bindings inside the control then resolve against its own properties.
        DataContext = Me
        ' ToLeft is read only here, so setting it after loading does not mirror the path.
        If ToLeft Then
            Dim st As New ScaleTransform
            st.ScaleX = -1
            Elem.RenderTransform = st
        End If
        ' Zero or Nothing counts as unset, because the properties were registered without
        ' defaults. Assigning through the properties also pushes these defaults to Elem and grid1.
        If StrokeThickness = 0 Then StrokeThickness = 1
        If PhotonStroke Is Nothing Then PhotonStroke = Brushes.White
        If PhotonWidth = 0 Then PhotonWidth = 20
        If PhotonHeight = 0 Then PhotonHeight = 10
    End Sub
    ''' <summary>
    ''' Only an assignment through this property updates Elem. A value arriving by binding or style
    ''' changes the dependency property alone.
    ''' </summary>
    Public Shadows Property PhotonStroke As Brush
        Get
            Return GetValue(PhotonStrokeProperty)
        End Get
        Set(ByVal value As Brush)
            SetValue(PhotonStrokeProperty, value)
            Elem.Stroke = value
        End Set
    End Property
    Public Shadows Property StrokeThickness As Double
        Get
            Return GetValue(StrokeThicknessProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(StrokeThicknessProperty, value)
            Elem.StrokeThickness = StrokeThickness
        End Set
    End Property
    Public Property PhotonWidth As Double
        Get
            Return GetValue(PhotonWidthProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(PhotonWidthProperty, value)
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
''' Voltage is kept as text, so no numeric check happens here.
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

    Public Sub New(Electrode As String, Voltage As String)
        _electrode = Electrode
        _Voltage = Voltage
    End Sub
End Class
