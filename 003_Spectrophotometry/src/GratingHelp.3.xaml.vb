Partial Public Class GratingHelp
    Inherits System.Windows.Window

End Class
