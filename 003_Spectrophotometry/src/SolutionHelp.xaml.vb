' Drives a step-by-step help window of fourteen pages, SolutionCanvas0 to SolutionCanvas13, plus a
' small transmittance and absorbance converter. The shared index stg picks the page. Next, Prev,
' Shift+Space, the mouse wheel, Home and the tree view all change stg and then call HelpStages,
' which shows that page, hides its neighbours and sets whether Prev1 and Next1 are enabled.
' Presses on shapes inside an AnimControl start, pause, resume or stop the storyboard that control
' names, and the clock handlers feed progress and completion back to the control last started.
' Three text boxes convert between fraction, percent and absorbance as the user types.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports Spectrophotometry.MainWindow
Partial Public Class SolutionHelp
    ''' <summary>
    ''' Maps stg to the key that HelpStages selects on; the integer literals become the strings "0"
    ''' to "14", which Select Case compares back against its numeric cases.
    ''' </summary>
    Private stage() As String = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}
    ''' <summary>
    ''' Current page index, 0 for the menu page up to 13; a Double used directly as the index into
    ''' stage.
    ''' </summary>
    Private stg As Double = 0
    Private isDragging As Boolean
    Private MousePosition, CurrentPosition As New Point
    ''' <summary>
    ''' beg holds the storyboard named by the last pressed AnimControl; s is set only by a Start
    ''' press, and the clock handlers write into it.
    ''' </summary>
    Private beg As New BeginStoryboard, s As AnimControl.AnimControl


    Private Sub MainWindow_PreviewMouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.PreviewMouseDown
        ' Reacts only when the press lands on a Path or Border inside an AnimControl; the Tag of
        ' that shape names the command.
        If TypeOf e.Source Is AnimControl.AnimControl And (TypeOf e.OriginalSource Is Shapes.Path Or TypeOf e.OriginalSource Is Controls.Border) Then
            ' Declared as Object so that .tag below is read by late binding whichever of the two
            ' shape types was hit.
            Dim sb As Object
            If TryCast(e.OriginalSource, Shapes.Path) Is Nothing Then
                sb = TryCast(e.OriginalSource, Controls.Border)
            Else
                sb = CType(e.OriginalSource, Shapes.Path)
            End If
            ' The resource key comes from the pressed control's BeginStrb, so each control drives
            ' the storyboard it names.
            beg = MainCanvas.FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb)

            Select Case sb.tag
                Case "Start"
                    ' Only Start records the control, so Pause, Resume and Stop act on the
                    ' storyboard while the progress handlers keep reporting to the control last
                    ' started.
                    s = CType(e.Source, AnimControl.AnimControl)
                    beg.Storyboard.Begin()
                Case "Pause"
                    beg.Storyboard.Pause()
                Case "Resume"
                    beg.Storyboard.Resume()
                Case "Stop"
                    beg.Storyboard.Stop()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Marks the last started AnimControl finished; relies on s having been set by a Start press.
    ''' </summary>
    Private Sub st_completed(ByVal sender As Object, ByVal e As System.EventArgs)
        s.AnimComplete = True
    End Sub

    Private Sub st_CurrentTimeInvalidated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim st As Clock = CType(sender, Clock)
        ' CurrentProgress has no value while the clock is stopped, and the control's progress is
        ' left as it was then.
        If st.CurrentProgress.HasValue Then

            s.Progress = st.CurrentProgress
        End If


    End Sub

    Private Sub SolutionHelp_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        ' Each load starts again from the menu page.
        stg = 0
        HelpStages()

    End Sub

    ''' <summary>
    ''' Next1 is disabled on page 13, so this button never takes stg past 13.
    ''' </summary>
    Private Sub Next_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Next1.Click
        stg += 1
        HelpStages()
    End Sub
    ''' <summary>
    ''' Shows page stg and collapses only pages stg-1 and stg+1, which is enough when stg moves by
    ''' one; a jump from elsewhere must hide the other pages first, as Home_Click and the tree
    ''' handler do. Prev1 is enabled everywhere except page 0 and Next1 everywhere except page 13,
    ''' which keeps stepping within 0 to 13.
    ''' </summary>
    Private Sub HelpStages()
        Select Case stage(stg)
            Case 0
                ' Clearing the tree selection on the menu page lets the same tree entry be chosen
                ' again later.
                Dim tvi As Controls.TreeViewItem = SourceTreeView.SelectedItem
                If tvi IsNot Nothing Then
                    tvi.IsSelected = False
                End If
                SolutionCanvas0.Visibility = Windows.Visibility.Visible
                SolutionCanvas1.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = False
                Next1.IsEnabled = True
            Case 1
                SolutionCanvas0.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas1.Visibility = Windows.Visibility.Visible
                SolutionCanvas2.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 2
                SolutionCanvas1.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas2.Visibility = Windows.Visibility.Visible
                SolutionCanvas3.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 3
                SolutionCanvas2.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas3.Visibility = Windows.Visibility.Visible
                SolutionCanvas4.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 4
                SolutionCanvas3.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas4.Visibility = Windows.Visibility.Visible
                SolutionCanvas5.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 5
                SolutionCanvas4.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas5.Visibility = Windows.Visibility.Visible
                SolutionCanvas6.Visibility = Windows.Visibility.Collapsed
                ' Page 5 also shows Beam31, which no other page changes here.
                Beam31.Visibility = Windows.Visibility.Visible
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 6
                SolutionCanvas5.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas6.Visibility = Windows.Visibility.Visible
                SolutionCanvas7.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 7
                SolutionCanvas6.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas7.Visibility = Windows.Visibility.Visible
                SolutionCanvas8.Visibility = Windows.Visibility.Collapsed
                ' This local beg hides the field; every run of HelpStages with stg at 7, including
                ' a wheel event that leaves stg unchanged, restarts the bs6 storyboard.
                Dim beg As BeginStoryboard
                beg = MainCanvas.FindResource("bs6")
                beg.Storyboard.Begin()
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 8
                SolutionCanvas7.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas8.Visibility = Windows.Visibility.Visible
                SolutionCanvas9.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 9
                SolutionCanvas8.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas9.Visibility = Windows.Visibility.Visible
                SolutionCanvas10.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 10
                SolutionCanvas9.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas10.Visibility = Windows.Visibility.Visible
                SolutionCanvas11.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True
            Case 11
                SolutionCanvas10.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas11.Visibility = Windows.Visibility.Visible
                SolutionCanvas12.Visibility = Windows.Visibility.Collapsed
                Next1.IsEnabled = True
                Prev1.IsEnabled = True
            Case 12
                SolutionCanvas11.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas12.Visibility = Windows.Visibility.Visible
                SolutionCanvas13.Visibility = Windows.Visibility.Collapsed
                Next1.IsEnabled = True
                Prev1.IsEnabled = True
            Case 13
                SolutionCanvas12.Visibility = Windows.Visibility.Collapsed
                SolutionCanvas13.Visibility = Windows.Visibility.Visible
                Prev1.IsEnabled = True
                Next1.IsEnabled = False

        End Select
    End Sub

    ''' <summary>
    ''' Prev1 is disabled on page 0, so this button never takes stg below 0.
    ''' </summary>
    Private Sub Prev_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Prev1.Click
        stg -= 1
        HelpStages()
    End Sub

    Private Sub MainWindow_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles Me.PreviewKeyDown
        ' Left Shift together with Space steps back one page, just as Prev does.
        If Keyboard.IsKeyDown(Key.LeftShift) And Keyboard.IsKeyDown(Key.Space) = True Then
            If Prev1.IsEnabled = True Then
                Call Prev_Click(sender, e)
            End If

            ' The key press is marked handled even when Prev1 is disabled, so Shift+Space does not
            ' reach the focused control.
            e.Handled = True
        End If
    End Sub
    Private Sub Home_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Home.Click
        ' Home can be pressed from any page, so every SolutionCanvas child is hidden before the
        ' menu page is shown; 14 is the length of the prefix "SolutionCanvas".
        For Each ch As UIElement In MainCanvas.Children
            If TypeOf ch Is Canvas Then
                Dim cha As Canvas = CType(ch, Canvas)

                If cha.Name.Substring(0, 14) = "SolutionCanvas" Then
                    cha.Visibility = Windows.Visibility.Collapsed

                End If
            End If
        Next
        stg = 0

        Call HelpStages()
    End Sub

    Private Sub SourceTreeView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles SourceTreeView.MouseDown
    End Sub

    Private Sub SourceTreeView_SelectedItemChanged(ByVal sender As Object, ByVal e As System.Windows.RoutedPropertyChangedEventArgs(Of Object)) Handles SourceTreeView.SelectedItemChanged
        Dim item As Controls.TreeViewItem = e.NewValue
        ' Deselecting the item at the end of this handler, or on page 0 of HelpStages, raises this
        ' event again with no new item, and that call ends here.
        If item Is Nothing Then

            Exit Sub
        End If
        ' Headers are matched against the title resources; a header that matches none leaves stg
        ' where it was, and that page is shown again.
        Dim tag As String = item.Header
        Select Case tag
            Case Me.FindResource("SolutionTreeViewTitle1")
                stg = 1
            Case Me.FindResource("SolutionTreeViewTitle2")
                stg = 2
            Case Me.FindResource("SolutionTreeViewTitle3")
                stg = 3
            Case Me.FindResource("SolutionTreeViewTitle4")
                stg = 4
            Case Me.FindResource("SolutionTreeViewTitle5")
                stg = 5
            Case Me.FindResource("SolutionTreeViewTitle6")
                stg = 6
            Case Me.FindResource("SolutionTreeViewTitle7")
                stg = 7
            Case Me.FindResource("SolutionTreeViewTitle8")
                stg = 8
            Case Me.FindResource("SolutionTreeViewTitle9")
                stg = 9
            Case Me.FindResource("SolutionTreeViewTitle10")
                stg = 10
            Case Me.FindResource("SolutionTreeViewTitle11")
                stg = 11
            Case Me.FindResource("SolutionTreeViewTitle12")
                stg = 12
            Case Me.FindResource("SolutionTreeViewTitle13")
                stg = 13
        End Select
        ' A tree jump is not a one-step move, so the page it leaves and the menu page are hidden
        ' here rather than by HelpStages.
        For Each page As UIElement In {SolutionCanvas1, SolutionCanvas2, SolutionCanvas3, SolutionCanvas4, SolutionCanvas5, SolutionCanvas6, SolutionCanvas7, SolutionCanvas8, SolutionCanvas9, SolutionCanvas10, SolutionCanvas11, SolutionCanvas12, SolutionCanvas13}
            page.Visibility = Windows.Visibility.Collapsed
        Next
        SolutionCanvas0.Visibility = Windows.Visibility.Collapsed
        ' Deselecting lets the same entry be picked again on a later visit.
        item.IsSelected = False
        Call HelpStages()
    End Sub

    Private Sub SolutionHelp_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseWheelEventArgs) Handles Me.MouseWheel
        ' Only a delta of exactly one notch, 120, moves a page, with downward scrolling going
        ' forward; any other delta still re-runs HelpStages on the current page.
        If e.Delta = -120 And Next1.IsEnabled = True Then
            stg += 1
        End If
        If e.Delta = 120 And Prev1.IsEnabled = True Then
            stg -= 1
        End If

        Call HelpStages()
    End Sub
#Region "Transmittance and absorbance"
    ''' <summary>
    ''' txb1 holds transmittance as a fraction; 0.5 gives 50 in txb2 and 0.30103 in txb3.
    ''' </summary>
    Private Sub txb1_TextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles txb1.TextChanged
        ' Only the box being typed in computes; the boxes it fills leave each other alone.
        If txb1.IsFocused = False Then Exit Sub
        If IsNumeric(txb1.Text) = False Then
            txb2.Text = ""
            txb3.Text = ""
            Exit Sub
        End If
        txb2.Text = (Convert.ToDouble(txb1.Text) * 100).ToString("#0.#")
        ' The format is applied to Log10 before the minus, which turns the text back into a
        ' number: for 0.5, Log10 is about -0.30103, formatted to "-0.30103" and then negated to
        ' 0.30103.
        txb3.Text = -Math.Log10(Convert.ToDouble(txb1.Text)).ToString("0.######")
    End Sub

    ''' <summary>
    ''' txb2 holds percent transmittance; 50 gives 0.5 in txb1 and 0.30103 in txb3.
    ''' </summary>
    Private Sub txb2_TextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles txb2.TextChanged
        ' Only the box being typed in computes; the boxes it fills leave each other alone.
        If txb2.IsFocused = False Then Exit Sub
        If IsNumeric(txb2.Text) = False Then
            txb1.Text = ""
            txb3.Text = ""
            Exit Sub
        End If
        txb1.Text = (Convert.ToDouble(txb2.Text) / 100).ToString("0.###")
        ' The text divided by 100 becomes a number by late conversion before Log10 sees it, and
        ' the minus then flips the formatted result as in txb1_TextChanged.
        txb3.Text = -Math.Log10(Convert.ToDouble(txb2.Text / 100)).ToString("0.######")
    End Sub

    ''' <summary>
    ''' txb3 holds absorbance; 1 gives 0.1 in txb1 and 10 in txb2, while 2 gives 0.01 and 1.
    ''' </summary>
    Private Sub txb3_TextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles txb3.TextChanged
        ' Only the box being typed in computes; the boxes it fills leave each other alone.
        If txb3.IsFocused = False Then Exit Sub
        If IsNumeric(txb3.Text) = False Then
            txb2.Text = ""
            txb1.Text = ""
            Exit Sub
        End If

        ' Negating the text converts it to a Double, so this gives the same power as the explicit
        ' conversion on the next line.
        txb1.Text = (10.0 ^ (-(txb3.Text))).ToString("0.###")
        txb2.Text = (((10.0 ^ (-Convert.ToDouble(txb3.Text))) * 100)).ToString("#0.#")
    End Sub
#End Region
End Class
