Partial Public Class SourceHelp
    Inherits System.Windows.Window

#Region " Source Help "
#End Region

End Class
