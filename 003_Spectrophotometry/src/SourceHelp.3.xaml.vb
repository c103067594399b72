Imports System
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Shapes
Imports System.Windows.Threading

Partial Public Class SourceHelp

    Inherits System.Windows.Window

End Class
