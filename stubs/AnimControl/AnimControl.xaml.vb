' Replacement for the AnimControl play bar, written for this project from the help windows' use:
' its Tag parts start, pause, resume and stop the storyboard named by BeginStrb, which the window
' finds in its resources; the window reports Progress and AnimComplete back, and reads Speed.

Partial Public Class AnimControl
    ''' <summary>Resource key of the BeginStoryboard this bar plays.</summary>
    Public Property BeginStrb As String

    Public Property Progress As Double
        Get
            Return ProgressBar1.Value
        End Get
        Set(value As Double)
            ProgressBar1.Value = value
        End Set
    End Property

    ''' <summary>Set when the storyboard has run to its end; the bar then shows it full.</summary>
    Public Property AnimComplete As Boolean
        Get
            Return ProgressBar1.Value >= 1
        End Get
        Set(value As Boolean)
            If value Then ProgressBar1.Value = 1
        End Set
    End Property

    Public ReadOnly Property Speed As Double
        Get
            Return SpeedSlider.Value
        End Get
    End Property
End Class
