' Code-behind for a WPF help window: it declares stage, drag-position and animation fields, and
' its constructor loads the XAML layout.
Imports System
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Shapes
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.Xaml
Imports System.Windows.Threading
Partial Public Class SpecHelp
    Inherits Window

    ''' <summary>
    ''' The numeric literals are implicitly converted to strings, which compiles only with Option
    ''' Strict off.
    ''' </summary>
    Private stage() As String = {0, 1, 1.1, 2, 3, 4, 6, 7, 8, 9, 10}
    Private stg As Double = 0
    Private isDragging As Boolean
    Private MousePosition As Point = New Point()
    Private CurrentPosition As Point = New Point()
    Private highPass As Double = 0
    Private cutoff As TextBlock = New TextBlock
    Private beg As BeginStoryboard = New BeginStoryboard
    Private s As AnimControl.AnimControl

    ''' <summary>
    ''' InitializeComponent builds the XAML-defined elements, so it must run before any of them are
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
