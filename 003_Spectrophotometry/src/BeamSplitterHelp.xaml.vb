' Runs a stepped help window for the beam splitter. A stage counter chooses which of four canvases
' is visible. Next, Prev, Home, the Space keys, the mouse wheel and a tree of topics each change
' that counter and then call HelpStages to redraw. HelpStages enables or disables Prev and Next at
' either end, and the key and wheel handlers check those flags, so these flags keep the counter
' within stages 0 to 3 for those handlers. Separate storyboard handlers flip the beam graphic and
' swap the reference and sample labels while the animations play.
Imports System.ComponentModel, System.Windows.Threading, System.Windows.Media.Animation

Public Class BeamSplitterHelp
    ''' <summary>
    ''' Maps the counter to a stage key. The numbers are stored as strings and compared with the
    ''' integer cases 0 to 3 in HelpStages, so an entry above 3 matches no case and leaves the
    ''' display as it was.
    ''' </summary>
    Dim stage() As String = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}
    ''' <summary>
    ''' Current stage index. It is a Double, yet it is used directly as the index into stage.
    ''' </summary>
    Dim stg As Double = 0
    Private isDragging As Boolean
    Private MousePosition As Point = New Point
    Private CurrentPosition As Point = New Point
    Private ti1 As New DispatcherTimer
    Private ti2 As New DispatcherTimer

    'there are two paths to determine when displaying the beamsplitter is completed
    'path 1 we will assume that canal 1 it will always exist and is one below
    'partially these lets path to go first
    Private Sub ch1Story_Completed(sender As Object, e As EventArgs)   'center partial path

    End Sub

    'path 2 
    Private Sub ch2Story_Completed(sender As Object, e As EventArgs)
        ' When the second channel's animation finishes, both partial beam storyboards start again
        ' together.
        bsH1.Storyboard.Begin()
        bsH2.Storyboard.Begin()

    End Sub

    Private Sub ti2_Tick(sender As Object, e As EventArgs)
        bsH2.Storyboard.Begin()
        ti2.Stop()
    End Sub

    ''' <summary>
    ''' Each timer starts its storyboard once and then stops itself, so it acts as a one-shot delay.
    ''' </summary>
    Private Sub ti1_Tick(sender As Object, e As EventArgs)
        bsH1.Storyboard.Begin()
        ti1.Stop()

    End Sub

    Private Sub ch1Story_Invalidated(sender As Object, e As EventArgs)
        Dim clock As Clock = sender

        ' Any time past the start resets BeamH to its normal, unflipped horizontal scale.
        If clock.CurrentTime > TimeSpan.Zero Then
            Dim myScaleTransform As New ScaleTransform()
            myScaleTransform.ScaleX = 1
            BeamH.RenderTransform = myScaleTransform
        End If

    End Sub
    Private Sub sb24_Invalidated(sender As Object, e As EventArgs)  'CurrentTimeInvalidated
        Dim clock As Clock = sender

        If clock.CurrentTime > TimeSpan.Zero Then
            toRef.Visibility = Visibility.Hidden
            toSample.Visibility = Visibility.Visible
            Balloon29.Visibility = Visibility.Hidden
            Balloon28.Visibility = Visibility.Visible
        End If
        ' Both tests run on each invalidation, and this later one overrides the first after the
        ' midpoint. For example, with a 4000 ms duration, the sample label and Balloon28 show
        ' until 2000 ms, then the reference label and Balloon29 show.
        If clock.CurrentTime > TimeSpan.FromMilliseconds(sb24.Duration.TimeSpan.TotalMilliseconds() / 2) Then
            toRef.Visibility = Visibility.Visible
            toSample.Visibility = Visibility.Hidden
            Balloon29.Visibility = Visibility.Visible
            Balloon28.Visibility = Visibility.Hidden
        End If
    End Sub

    Private Sub ch2Story_Invalidated(sender As Object, e As EventArgs)   'beam will start
        Dim clock As Clock = sender

        ' After 600 ms the beam is mirrored horizontally. ch1Story_Invalidated sets ScaleX back to
        ' 1.
        If clock.CurrentTime > TimeSpan.FromMilliseconds(600) Then
            Dim myScaleTransform As New ScaleTransform()
            myScaleTransform.ScaleX = -1
            BeamH.RenderTransform = myScaleTransform
        End If

    End Sub
    Private Sub Next_Click(sender As Object, e As RoutedEventArgs) Handles Next1.Click
        stg = stg + 1
        HelpStages()
    End Sub

    Private Sub HelpStages()
        Select Case stage(stg)
            Case 0
                Dim selectedItem As TreeViewItem = SourceTreeView.SelectedItem
                ' Clearing the tree selection lets the user pick the same topic again and still
                ' raise SelectedItemChanged. The event this raises carries Nothing, which the
                ' handler ignores.
                If selectedItem IsNot Nothing Then selectedItem.IsSelected = False
                Canvas0.Visibility = Windows.Visibility.Visible
                Canvas1.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = False
                Next1.IsEnabled = True
            Case 1
                Canvas0.Visibility = Windows.Visibility.Hidden
                Canvas1.Visibility = Windows.Visibility.Visible
                Canvas2.Visibility = Windows.Visibility.Hidden
                Canvas3.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 2
                Canvas1.Visibility = Windows.Visibility.Hidden
                Canvas2.Visibility = Windows.Visibility.Visible
                Canvas3.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                Next1.IsEnabled = True

            Case 3
                Canvas1.Visibility = Windows.Visibility.Hidden
                Canvas2.Visibility = Windows.Visibility.Hidden
                Canvas3.Visibility = Windows.Visibility.Visible
                Prev.IsEnabled = True
                Next1.IsEnabled = False
        End Select
    End Sub

    Private Sub Prev_Click(sender As Object, e As RoutedEventArgs) Handles Prev.Click
        stg = stg - 1
        HelpStages()
    End Sub

    Private Sub Home_Click(sender As Object, e As RoutedEventArgs) Handles Home.Click
        ' Case 0 hides only Canvas1, so Home clears canvases 2 and 3 itself before returning to
        ' stage 0.
        Canvas1.Visibility = Windows.Visibility.Hidden
        Canvas2.Visibility = Windows.Visibility.Hidden
        Canvas3.Visibility = Windows.Visibility.Hidden
        stg = 0
        HelpStages()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The window opens on stage 0, which disables Prev.
        HelpStages()
    End Sub

    Private Sub MainWindow_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles Me.PreviewKeyDown
        If (Input.Keyboard.IsKeyDown(Key.LeftShift) And
            Input.Keyboard.IsKeyDown(Key.Space)) Then
            ' Marking the key handled in the preview stops KeyDown from also treating the Space as
            ' a forward step.
            If Prev.IsEnabled Then Prev_Click(sender, e)
            e.Handled = True
        End If
    End Sub

    Private Sub MainWindow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Key = Key.Space Then
            If Next1.IsEnabled Then Next_Click(sender, e)
        End If
    End Sub

    Private Sub SourceTreeView_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles SourceTreeView.SelectedItemChanged
        Dim newItem As TreeViewItem = e.NewValue
        ' Nothing arrives when the selection is cleared in stage 0.
        If newItem Is Nothing Then Return
        ' Only the first three characters of the header pick the stage. An unmatched prefix keeps
        ' the current stage and simply redraws it.
        Select Case CStr(newItem.Header).Substring(0, 3)
            Case "Gri"
                stg = 1
            Case "Sec"
                stg = 2
            Case "Mir"
                stg = 3
        End Select
        ' A topic can jump straight from stage 0 to stage 2 or 3, and neither of those cases hides
        ' Canvas0.
        Canvas0.Visibility = Windows.Visibility.Hidden
        HelpStages()
    End Sub
    Private Sub BeamSplitterHelp_MouseWheel(sender As Object, e As MouseWheelEventArgs) Handles Me.MouseWheel
        ' One notch down (-120) moves forward and one notch up (+120) moves back. Any other delta
        ' only redraws the current stage.
        If e.Delta = -120 And Next1.IsEnabled Then stg = stg + 1
        If e.Delta = 120 And Prev.IsEnabled Then stg = stg - 1
        HelpStages()
    End Sub
End Class
