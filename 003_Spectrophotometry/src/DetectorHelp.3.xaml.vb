Imports System
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Shapes
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.IO

Partial Public Class DetectorHelp
    Inherits Window

End Class
