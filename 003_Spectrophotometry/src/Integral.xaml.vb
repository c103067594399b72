' Shows two limit strings and a function string in elements defined in the markup, and colors them
' as one group; each setter keeps its value in a backing field and copies it onto its element.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Media.Animation

Partial Public Class Integral
    Inherits System.Windows.Controls.UserControl

    Private _TopLimit As String
    Public Property TopLimit() As String
        Get
            Return _TopLimit
        End Get
        Set(ByVal value As String)
            _TopLimit = value
            ' The getter returns the field, so text changed directly on UpLim is not reported
            ' back.
            UpLim.Text = value
        End Set
    End Property

    Private _BottomLimit As String
    Public Property BottomLimit() As String
        Get
            Return _BottomLimit
        End Get
        Set(ByVal value As String)
            _BottomLimit = value
            LowLim.Text = value
        End Set
    End Property
    Private _fx As String
    Public Property fx() As String
        Get
            Return _fx
        End Get
        Set(ByVal value As String)
            _fx = value
            fdx.Text = value
        End Set
    End Property

    Private _IntegralColor As Brush
    Public Property IntegralColor() As Brush
        Get
            Return _IntegralColor
        End Get
        Set(ByVal value As Brush)
            _IntegralColor = value
            LowLim.Foreground = value
            UpLim.Foreground = value
            ' One brush sets the stroke of Integ and the text color of both limits and fdx, so
            ' they always match.
            Integ.Stroke = value
            fdx.Foreground = value
        End Set
    End Property
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Integral_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
    End Sub


End Class
