''' <summary>
''' Holds three strings under the positional names Column1, Column2 and Column3. The constructor
''' sets all three at once, and each one can be read or replaced through its own property. Nothing
''' is checked, so Nothing or empty values are stored exactly as given.
''' </summary>
Public Class Terms

    Private _Column1 As String

    Private _Column2 As String

    Private _Column3 As String

    Public Sub New(ByVal Column1 As String, ByVal column2 As String, ByVal column3 As String)
        _Column1 = Column1
        _Column2 = column2
        _Column3 = column3
    End Sub

    Public Property Column1() As String
        Get
            Return _Column1
        End Get
        Set(ByVal Value As String)
            _Column1 = Value
        End Set
    End Property

    Public Property Column2() As String
        Get
            Return _Column2
        End Get
        Set(ByVal Value As String)
            _Column2 = Value
        End Set
    End Property

    Public Property Column3() As String
        Get
            Return _Column3
        End Get
        Set(ByVal Value As String)
            _Column3 = Value
        End Set
    End Property

End Class
