Partial Public Class DetectorHelp
    Inherits System.Windows.Window

End Class
