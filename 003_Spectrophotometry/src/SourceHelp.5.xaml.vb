Partial Public Class SourceHelp
    Inherits System.Windows.Window

End Class
