Imports System.Windows

Partial Public Class SourceHelp
    Inherits Window

End Class
