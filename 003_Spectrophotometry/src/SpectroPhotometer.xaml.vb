Partial Public Class SpecHelp

    Inherits Window

End Class
