Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.Windows.Shapes
Imports System.Windows.Controls

Partial Public Class SpecHelp
    Inherits System.Windows.Window

End Class
