' Adds a Boolean field, isDragging, to the SourceHelp window's partial class.
Imports System.Windows.Media.Animation
Imports System.Windows
Imports System.Windows.Controls


Partial Public Class SourceHelp
    Inherits System.Windows.Window

    Dim isDragging As Boolean

End Class
