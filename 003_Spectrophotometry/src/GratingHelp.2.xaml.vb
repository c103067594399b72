Imports System.Windows
Imports System.Windows.Shapes
Imports System.Windows.Media.Animation
Imports System.Windows.Media.Effects
Imports AnimControl
Imports Balloon1

Partial Public Class GratingHelp
    Inherits Window

End Class
