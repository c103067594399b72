' Runs a step-by-step spectrophotometry help window. The stage counter stg picks which overlay
' canvas is shown. Next/Prev, Space and Shift+Space, the mouse wheel, Home and the topic tree each
' change stg and then call HelpStages, which alone maps the stage to page visibility and button
' states. Clicking drawn instrument parts opens a modal help dialog, and hovering over them
' switches the cursor to Help. Animation controls drive storyboards looked up as resources. One
' page draws a multi-order grating wavelength scale, which Calculate redraws whenever the
' high-pass slider changes.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.Windows.Shapes

Partial Public Class SpecHelp
    Inherits System.Windows.Window

    ''' <summary>
    ''' Works in the preview (tunnelling) phase, so it sees the click before the animation control's
    ''' own parts do. The tag of the clicked Path or Border names the storyboard command to run.
    ''' </summary>
    Private Sub MainWindow_PreviewMouseDown(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseDown
        If TypeOf e.Source Is AnimControl.AnimControl And (TypeOf e.OriginalSource Is Path Or TypeOf e.OriginalSource Is Border) Then
            Dim p As Object
            ' p is declared As Object, so p.tag below is resolved late and works for either
            ' element type.
            If TypeOf e.OriginalSource Is Path = False Then
                p = TryCast(e.OriginalSource, Border)
            Else
                p = CType(e.OriginalSource, Path)
            End If
            ' BeginStrb on the clicked control holds the resource key of its BeginStoryboard.
            ' FindResource looks the key up through this window's resources and the application
            ' resources.
            beg = CType(FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb), BeginStoryboard)
            Select Case p.tag
                ' Only Start records the control in s. The clock handlers below write to that
                ' control, so they follow whichever control was started last.
                Case "Start"
                    s = CType(e.Source, AnimControl.AnimControl)
                    beg.Storyboard.Begin()
                Case "Pause"
                    beg.Storyboard.Pause()
                Case "Resume"
                    beg.Storyboard.Resume()
                Case "Stop"
                    beg.Storyboard.Stop()
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Not wired with Handles here. It writes to s, which is set only in the Start case of the
    ''' preview mouse-down handler.
    ''' </summary>
    Private Sub st_completed(sender As Object, e As EventArgs)
        s.AnimComplete = True
    End Sub

    ''' <summary>
    ''' sender is the storyboard's Clock. CurrentProgress runs from 0 to 1 across one pass and is
    ''' Nothing while the clock is stopped, hence the HasValue guard.
    ''' </summary>
    Private Sub st_CurrentTimeInvalidated(sender As Object, e As EventArgs)
        Dim Clock As Clock = CType(sender, Clock)
        If Clock.CurrentProgress.HasValue Then
            s.Progress = CType(Clock.CurrentProgress, Double)
        End If
    End Sub

    ''' <summary>
    ''' Runs on release, after a slider thumb drag on an animation control, and copies that
    ''' control's Speed into its storyboard's SpeedRatio.
    ''' </summary>
    Private Sub MainWindow_PreviewMouseUp(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseUp
        ' Releases over a Grid background are ignored at once.
        If TypeOf e.OriginalSource Is Grid Then
            Return
        End If
        If TypeOf e.OriginalSource Is System.Windows.Controls.Primitives.Thumb And TypeOf e.Source Is AnimControl.AnimControl Then
            Dim x As BeginStoryboard = CType(MainCanvas.FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb), BeginStoryboard)
            x.Storyboard.SpeedRatio = CType(e.Source, AnimControl.AnimControl).Speed
        Else

        End If
    End Sub

    ''' <summary>
    ''' F1 does nothing on the opening stage, stg = 0.
    ''' </summary>
    Private Sub MainWindow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Key = Key.F1 AndAlso stg > 0 Then
            ' LTrim turns the number into text, so stg = 3 gives the name "SpCanvas3Help".
            Dim g As String = "SpCanvas" + LTrim(stg) + "Help"

            SelectHelpDoc(g)

            SpHelpCanvas1F1.IsOpen = True
        End If
        ' Shift+Space is consumed in PreviewKeyDown, so Space reaches this point only without
        ' Shift.
        If e.Key = Key.Space Then
            If Next1.IsEnabled Then
                Next_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the grating outline in code, then shows the first stage with Prev disabled.
    ''' </summary>
    Private Sub MainWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Dim gratingLeft As Double = 300
        Dim gratingTop As Double = 449
        Dim gratingHeight As Double = 15
        Dim gratingWidth As Double = 200
        Dim gratingGeometry = New PathGeometry
        Dim p As PathFigure = New PathFigure
        Dim gray As System.Windows.Media.Brush = New SolidColorBrush(Colors.Gray)
        Dim LineColor As System.Windows.Media.Color = Colors.Gray
        Dim j As Short
        With GratingPath
            .Stroke = New SolidColorBrush(LineColor)
            .Fill = gray
            .StrokeThickness = 2.0
        End With

        With GratingPath6
            .Stroke = New SolidColorBrush(LineColor)
            .Fill = gray
            .StrokeThickness = 2.0
        End With

        ' The figure starts at (300,449) and runs down to (300,464), right to (500,464) and up to
        ' (500,449). The teeth below then walk left along the top edge. IsClosed joins the last
        ' point back to the start.
        With p
            .StartPoint = New Point(gratingLeft, gratingTop)
            .IsClosed = True
            .Segments.Add(New LineSegment(New Point(gratingLeft, gratingTop + gratingHeight), True))
            .Segments.Add(New LineSegment(New Point(gratingWidth + gratingLeft, gratingTop + gratingHeight), True))
            .Segments.Add(New LineSegment(New Point(gratingLeft + gratingWidth, gratingTop), True))
            ' Twenty teeth, each 10 wide, with peaks 5 above the top. For j = 0 the peak is at
            ' (498,444) and the valley at (490,449). For j = 19 the last valley lands on
            ' (300,449), the start point.
            For j = 0 To 19
                .Segments.Add(New LineSegment( _
                    New Point(gratingLeft + gratingWidth - 2.0 - (10 * j), gratingTop - 5), True))
                .Segments.Add(New LineSegment( _
                    New Point(gratingLeft + gratingWidth - ((j + 1) * 10), gratingTop), True))
            Next
        End With
        ' Both grating paths share one geometry instance, so a change to it shows in both places.
        gratingGeometry.Figures.Add(p)
        GratingPath6.Data = gratingGeometry
        GratingPath.Data = gratingGeometry

        ' GratingPath gets its handlers here and not through Handles clauses. GratingPath6 gets
        ' none in this code.
        AddHandler GratingPath.MouseDown, AddressOf GratingPath_MouseDown
        AddHandler GratingPath.MouseEnter, AddressOf GratingPath_MouseEnter
        AddHandler GratingPath.MouseLeave, AddressOf GratingPath_MouseLeave

        Prev1.IsEnabled = False
        stg = 0
        HelpStages()
    End Sub

    ''' <summary>
    ''' No bound is checked here. The button's IsEnabled state, set in HelpStages, limits how far
    ''' stg can go.
    ''' </summary>
    Private Sub Next_Click(sender As Object, e As RoutedEventArgs) Handles Next1.Click
        stg = stg + 1
        HelpStages()
    End Sub

    ''' <summary>
    ''' Each case shows its own page and collapses only the neighbours it is usually reached from.
    ''' Jumps from elsewhere rely on Home or the tree handler collapsing every page first.
    ''' </summary>
    Private Sub HelpStages()

        Dim g As String
        Dim ts As TreeViewItem
        ' Any open F1 popup belongs to the previous stage, so it is closed before the page
        ' changes.
        SpHelpCanvas1F1.IsOpen = False
        ' g is a String while each Case is a number. Visual Basic converts the text to a number
        ' for the match, so a value of 1.1 reaches the 1.1 page. A value that matches no case
        ' changes nothing.
        g = stage(stg)
        Select Case g

            Case 0
                ' Clearing the tree selection lets the same topic be picked again later, because
                ' SelectedItemChanged fires only on a change. The Nothing it raises now is ignored
                ' by that handler.
                ts = CType(SourceTreeView.SelectedItem, TreeViewItem)
                If ts Is Nothing = False Then
                    ts.IsSelected = False
                End If
                SpHelpCanvas0.Visibility = Windows.Visibility.Visible
                SpHelpCanvas1.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = False
                Next1.IsEnabled = True


            Case 1
                SpHelpCanvas0.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas1.Visibility = Windows.Visibility.Visible
                SpHelpCanvas1Point1.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas2.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas3.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas4.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True

            Case 1.1
                SpHelpCanvas1Point1.Visibility = Windows.Visibility.Visible
                SpHelpCanvas1.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas2.Visibility = Windows.Visibility.Collapsed
                ' Calculate draws the grating scale into this page, using the current highPass.
                Calculate()
                Prev1.IsEnabled = True
                Next1.IsEnabled = True


            Case 2
                SpHelpCanvas1Point1.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas2.Visibility = Windows.Visibility.Visible
                SpHelpCanvas3.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True

            Case 3
                SpHelpCanvas1.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas2.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas3.Visibility = Windows.Visibility.Visible
                SpHelpCanvas4.Visibility = Windows.Visibility.Collapsed
                Prev1.IsEnabled = True
                Next1.IsEnabled = True

            Case 4
                SpHelpCanvas6.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas3.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas4.Visibility = Windows.Visibility.Visible
                Next1.IsEnabled = True
                Prev1.IsEnabled = True

            Case 6
                SpHelpCanvas6.Visibility = Windows.Visibility.Visible
                SpHelpCanvas4.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas7.Visibility = Windows.Visibility.Collapsed
                Next1.IsEnabled = True
                Prev1.IsEnabled = True

            Case 7
                SpHelpCanvas7.Visibility = Windows.Visibility.Visible
                SpHelpCanvas6.Visibility = Windows.Visibility.Collapsed
                SpHelpCanvas8.Visibility = Windows.Visibility.Collapsed
                Next1.IsEnabled = True
                Prev1.IsEnabled = True

            Case 8
                SpHelpCanvas8.Visibility = Windows.Visibility.Visible
                SpHelpCanvas7.Visibility = Windows.Visibility.Collapsed
                Next1.IsEnabled = True
                Prev1.IsEnabled = True
            ' The last stage does not get a page of its own. It pulls stg back to 8, keeps page 8
            ' visible and opens the slit dialog.
            Case 9
                stg = 8
                Dim s1 As New SlitHelp
                If SpHelpCanvas8.IsVisible = False Then
                    SpHelpCanvas8.Visibility = Windows.Visibility.Visible
                End If
                ' ShowDialog blocks until the dialog closes, so the buttons are updated only
                ' afterwards.
                s1.ShowDialog()
                Next1.IsEnabled = False
                Prev1.IsEnabled = True
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Like Next, the lower bound comes only from Prev1.IsEnabled.
    ''' </summary>
    Private Sub Prev_Click(sender As Object, e As RoutedEventArgs) Handles Prev1.Click
        stg = stg - 1
        HelpStages()
    End Sub

    ''' <summary>
    ''' Each click creates a new modal dialog. Nothing on this window responds until it is closed.
    ''' </summary>
    Private Sub GratingPath_MouseDown(sender As Object, e As MouseButtonEventArgs)
        Dim g1 As GratingHelp = New GratingHelp
        g1.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves both slits. The same pattern, a fresh modal dialog per click, repeats for
    ''' detectors, sources, the beam splitter and the cells below.
    ''' </summary>
    Private Sub ExitSlit_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles EntranceSlit.MouseDown, ExitSlit.MouseDown
        Dim sl As SlitHelp = New SlitHelp
        sl.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Help cursor marks parts that open a dialog when clicked. The matching MouseLeave puts
    ''' the arrow back.
    ''' </summary>
    Private Sub ExitSlit_MouseEnter(sender As Object, e As MouseEventArgs) Handles EntranceSlit.MouseEnter, ExitSlit.MouseEnter
        Cursor = Cursors.Help
    End Sub

    Private Sub ExitSlit_MouseLeave(sender As Object, e As MouseEventArgs) Handles EntranceSlit.MouseLeave, ExitSlit.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub GratingPath_MouseEnter(sender As Object, e As MouseEventArgs)
        Cursor = Cursors.Help
    End Sub

    Private Sub GratingPath_MouseLeave(sender As Object, e As MouseEventArgs)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Detector_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles Detector.MouseDown, Detector3.MouseDown, Detector32.MouseDown, DiodeArray.MouseDown
        Dim sl As DetectorHelp = New DetectorHelp
        sl.ShowDialog()
    End Sub


    Private Sub Detector_MouseEnter(sender As Object, e As MouseEventArgs) Handles Detector.MouseEnter, Detector3.MouseEnter, Detector32.MouseEnter, DiodeArray.MouseEnter
        Cursor = Cursors.Help
    End Sub

    Private Sub Detector_MouseLeave(sender As Object, e As MouseEventArgs) Handles Detector.MouseLeave, Detector3.MouseLeave, Detector32.MouseLeave, DiodeArray.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Source_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles Source.MouseDown, Source3.MouseDown, Source4.MouseDown
        Dim sl As SourceHelp = New SourceHelp
        sl.ShowDialog()
    End Sub

    Private Sub BeamSplitter3_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles BeamSplitter3.MouseDown
        Dim BsHelp As BeamSplitterHelp = New BeamSplitterHelp
        BsHelp.ShowDialog()
    End Sub

    Private Sub ReferenceCell_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles SampleCell.MouseDown, ReferenceCell.MouseDown, SampleCell3.MouseDown, ReferenceCell3.MouseDown, SampleCell4.MouseDown, ReferenceCell4.MouseDown
        Dim p As SolutionHelp = New SolutionHelp
        p.ShowDialog()
    End Sub

    Private Sub Source_MouseEnter(sender As Object, e As MouseEventArgs) Handles SampleCell.MouseEnter, ReferenceCell.MouseEnter, Source.MouseEnter, SampleCell3.MouseEnter, ReferenceCell3.MouseEnter, Source3.MouseEnter, BeamSplitter3.MouseEnter, SampleCell4.MouseEnter, ReferenceCell4.MouseEnter, Source4.MouseEnter
        Cursor = Cursors.Help
    End Sub

    Private Sub Source_MouseLeave(sender As Object, e As MouseEventArgs) Handles SampleCell.MouseLeave, ReferenceCell.MouseLeave, Source.MouseLeave, SampleCell3.MouseLeave, ReferenceCell3.MouseLeave, Source3.MouseLeave, BeamSplitter3.MouseLeave, SampleCell4.MouseLeave, ReferenceCell4.MouseLeave, Source4.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The check reads the live keyboard state rather than e.Key. Either key may be the one just
    ''' pressed, as long as both are down.
    ''' </summary>
    Private Sub MainWindow_PreviewKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles Me.PreviewKeyDown
        If Keyboard.IsKeyDown(Key.LeftShift) And Keyboard.IsKeyDown(Key.Space) Then
            If Prev1.IsEnabled = True Then
                Prev_Click(sender, e)
            End If
            ' Marking the event handled stops the bubbling KeyDown, so Shift+Space does not also
            ' step forward through the Space branch.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Collapses every page, including 5, which HelpStages never hides itself. HelpStages then
    ''' shows page 0 and clears the tree selection.
    ''' </summary>
    Private Sub Home_Click(sender As Object, e As RoutedEventArgs) Handles Home.Click
        SpHelpCanvas1Point1.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas1.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas2.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas3.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas4.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas5.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas6.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas7.Visibility = Windows.Visibility.Collapsed
        SpHelpCanvas8.Visibility = Windows.Visibility.Collapsed
        stg = 0
        HelpStages()
    End Sub

    ''' <summary>
    ''' A Nothing value arrives when HelpStages deselects the tree item. It exits here, so no stage
    ''' is chosen.
    ''' </summary>
    Private Sub SourceTreeView_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles SourceTreeView.SelectedItemChanged
        Dim tvItem As TreeViewItem = e.NewValue
        If tvItem Is Nothing Then
            Exit Sub
        End If
        ' Only the first three characters of the header pick the stage. The header must be text at
        ' least three characters long, or Substring throws.
        Select Case CStr(tvItem.Header).Substring(0, 3)
            Case "Cze"
                stg = 1
            Case "Eli"
                stg = 2
            Case "Sin"
                stg = 3
            Case "Dou"
                stg = 4
            Case "Dio"
                stg = 5
            ' The "Per" case has no body and Visual Basic does not fall through, so stg keeps its
            ' previous value.
            Case "Per"
            Case "Spe"
                stg = 6
            Case "Dis"
                stg = 7
            Case "Res"
                stg = 8
            Case "Lig"
                stg = 8
            Case "Eff"
                stg = 9
        End Select
        ' A topic may lie far from the page shown, and each stage hides only some of the others.
        For Each page As UIElement In {SpHelpCanvas1, SpHelpCanvas1Point1, SpHelpCanvas2, SpHelpCanvas3, SpHelpCanvas4, SpHelpCanvas5, SpHelpCanvas6, SpHelpCanvas7, SpHelpCanvas8}
            page.Visibility = Windows.Visibility.Collapsed
        Next
        ' Page 0 is hidden as well, since the tree can be used while the opening page is showing.
        SpHelpCanvas0.Visibility = Windows.Visibility.Collapsed
        HelpStages()
    End Sub

    ''' <summary>
    ''' Draws one tick row per diffraction order, n = 1 to 4, a baseline, and an "n =" label per
    ''' row. Each call appends new elements to the canvas and removes none.
    ''' </summary>
    Private Sub Calculate()
        Dim startAngle As Decimal = 10
        Dim endAngle As Decimal = -35
        Dim endWavelength As Decimal = 0
        Dim startWavelength As Decimal = 0
        Dim direction As Decimal
        Dim scaleTop As Short = 400
        Dim l1 As Line
        Dim incidence As Decimal = 50
        Dim linesPerMm As Decimal = 1000
        Dim orders As Short = 4
        Dim order As Short
        For order = 1 To orders
            ' The -35 degree end matches the equation below: 1000·(sin 50° + sin(−35°))/n ≈
            ' 192.468/n. startWavelength·n stays 939.62 in every order, so it works as a fixed x
            ' origin.
            endWavelength = 192.468006 / order

            startWavelength = 939.62262 / order
            ' Int drops the fraction, for example 192.468 gives 192 in order 1 and 48.117 gives 48
            ' in order 4.
            Dim tickWavelength As Decimal = Int(endWavelength)
            Dim angle As Decimal
            Dim wavelength As Decimal
            ' startAngle is above endAngle, so direction is always -1 here. The angle steps downward and
            ' the tick wavelength steps upward.
            If startAngle < endAngle Then
                direction = 1
            Else
                direction = -1
            End If
            Dim Q As Short
            ' With direction = -1 the value climbs to the next multiple of 50: 192 becomes 200, 96
            ' and 64 become 100, and 48 becomes 50. The gap is always under 50, so 100 tries are
            ' enough.
            For Q = 100 To 1 Step -1
                If (tickWavelength Mod 50 = 0) Then
                    Exit For
                Else
                    tickWavelength = tickWavelength - 1 * direction
                End If
            Next
            For angle = startAngle To endAngle Step direction * 0.01
                ' This is the grating equation n·λ = d(sin α + sin β), with d = 1e6 / linesPerMm = 1000,
                ' α = incidence = 50 degrees and β = angle stepping from 10 down to -35 degrees in
                ' 0.01 steps.
                wavelength = (1 / linesPerMm) * (Math.Sin(incidence * Math.PI / 180) + Math.Sin(angle * Math.PI / 180)) * (10 ^ 6) / order
                ' This reads as "wavelength ≥ tick". The highest wavelength comes first, at 10
                ' degrees, so the ticks are drawn on the first iterations, one per step. In order
                ' 1 they run 200, 250, … up to 900, stopping once 950 passes about 939.7.
                If wavelength * direction <= tickWavelength * direction Then
                    l1 = New Line
                    ' With direction = -1, x = 60 + 939.62 − n·λ. Ticks with equal n·λ share one x, so
                    ' the orders line up by angle: 500 nm in order 1 and 250 nm in order 2 both
                    ' sit near x = 499.6.
                    l1.X1 = direction * (tickWavelength - startWavelength) * order + 60
                    l1.X2 = direction * (tickWavelength - startWavelength) * order + 60
                    l1.Y1 = scaleTop - 10
                    l1.Y2 = scaleTop
                    l1.Stroke = New SolidColorBrush(Colors.Red)
                    SpHelpCanvas1Point1.Children.Add(l1)
                    Dim label As TextBlock = New TextBlock
                    ' Ticks may fall below 100 in higher orders, for example 50 in order 4.
                    label.Text = tickWavelength.ToString("###.#")
                    ' Ticks outside 181–900 are red. Inside that range, ticks below highPass are
                    ' sky blue and the rest are wheat. With highPass = 500, order-1 ticks 200–450
                    ' are sky blue and 50, 100 and 150 are red.
                    If Val(label.Text) < 901 And Val(label.Text) > 180 Then
                        If Val(label.Text) < highPass Then
                            label.Foreground = Brushes.SkyBlue
                        Else
                            label.Foreground = New SolidColorBrush(Colors.Wheat)
                        End If
                    Else
                        label.Foreground = New SolidColorBrush(Colors.Red)
                    End If
                    ' The label sits 8 left of its tick so the text is roughly centred on it.
                    Canvas.SetLeft(label, direction * (tickWavelength - startWavelength) * order + 52)
                    ' Rows stack upward: order 1 labels sit at y = 375 and order 4 labels at y =
                    ' 315.
                    Canvas.SetTop(label, scaleTop - 25 - (order - 1) * 20)
                    SpHelpCanvas1Point1.Children.Add(label)
                    ' Advances to the next tick 50 nm above. The condition above is then checked
                    ' against later, smaller wavelengths.
                    tickWavelength = tickWavelength - 50 * direction
                End If
            Next

        Next
        Dim l As Line = New Line
        l.X1 = 90
        l.Y1 = scaleTop
        ' Uses the values left over from the last order, but the ·orders factor cancels the
        ' division. X2 = 60 + 939.62 − 192.47 ≈ 807.2 for any order count.
        l.X2 = direction * (-startWavelength + endWavelength) * orders + 60
        l.Y2 = scaleTop
        l.Stroke = New SolidColorBrush(Colors.Red)
        l.StrokeThickness = 3
        SpHelpCanvas1Point1.Children.Add(l)

        For order = 1 To orders
            Dim t As TextBlock = New TextBlock
            t.Text = "n = " & order
            t.Foreground = New SolidColorBrush(Colors.Wheat)
            Canvas.SetLeft(t, 40)
            ' The y = 374 − 20(n−1) position lines each "n =" label up with its row of tick labels
            ' one pixel below.
            Canvas.SetTop(t, scaleTop - 6 - order * 20)
            SpHelpCanvas1Point1.Children.Add(t)
        Next

    End Sub

    ''' <summary>
    ''' Maps the slider to three filter settings: below 0.5 gives 500 nm, above 0.8 gives none (0),
    ''' and between gives 300 nm. Exactly 0.5 changes nothing.
    ''' </summary>
    Private Sub SpecSlider_ValueChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Double)) Handles SpecSlider.ValueChanged
        Dim x As Double = SpecSlider.Value
        ' Each branch returns early when highPass already holds its value, so Calculate runs only
        ' on a real change.
        If x < 0.5 Then
            If highPass = 500 Then
                Exit Sub
            Else
                highPass = 500
                Calculate()
                ' cutoff is removed before it is re-added, because an element can appear only once
                ' in a Children collection.
                SpHelpCanvas1Point1.Children.Remove(cutoff)
                With cutoff
                    .Foreground = Brushes.SkyBlue
                    .FontSize = 18
                    .Text = "High pass filter at 500 nm"
                End With
                Canvas.SetLeft(cutoff, 500)
                Canvas.SetTop(cutoff, 420)
                SpHelpCanvas1Point1.Children.Add(cutoff)
            End If
        ElseIf x > 0.8 Then
            If highPass = 0 Then
                Exit Sub
            Else
                highPass = 0
                Calculate()
                SpHelpCanvas1Point1.Children.Remove(cutoff)
            End If
        Else
            If x > 0.5 Then
                If highPass = 300 Then
                    Exit Sub
                Else
                    highPass = 300
                    Calculate()
                    SpHelpCanvas1Point1.Children.Remove(cutoff)
                    With cutoff
                        .Foreground = Brushes.SlateBlue
                        .FontSize = 18
                        .Text = "High pass filter at 300 nm"
                    End With
                    Canvas.SetLeft(cutoff, 500)
                    Canvas.SetTop(cutoff, 420)
                    SpHelpCanvas1Point1.Children.Add(cutoff)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only a single notch, exactly ±120, steps the stage. Any other wheel event still calls
    ''' HelpStages, which redraws the current stage and closes the F1 popup.
    ''' </summary>
    Private Sub SpecHelp_MouseWheel(sender As Object, e As MouseWheelEventArgs) Handles Me.MouseWheel
        ' Wheel down (negative delta) moves forward and wheel up moves back, each gated by its
        ' button's enabled state.
        If e.Delta = -120 And Next1.IsEnabled = True Then
            stg = stg + 1
        End If
        If e.Delta = 120 And Prev1.IsEnabled = True Then
            stg = stg - 1
        End If
        HelpStages()
    End Sub

    Private Sub SpHelpCanvas1F1_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles SpHelpCanvas1F1.MouseDown
        ' Drag start: MouseMove keeps this point of the popup under the pointer. The capture spans
        ' the popup's subtree, so X still gets its own mouse-up.
        Me.MousePosition = e.GetPosition(Me.SpHelpCanvas1F1.Child)
        Mouse.Capture(Me.SpHelpCanvas1F1.Child, CaptureMode.SubTree)
        Me.isDragging = True
    End Sub

    ''' <summary>
    ''' The offset is the pointer's position minus the grab point taken on mouse-down, so the popup
    ''' moves by exactly the pointer's travel.
    ''' </summary>
    Private Sub SpHelpCanvas1F1_MouseMove(sender As Object, e As MouseEventArgs) Handles SpHelpCanvas1F1.MouseMove
        If Me.isDragging Then
            Me.CurrentPosition = e.GetPosition(g1)
            CType(sender, Primitives.Popup).HorizontalOffset = Me.CurrentPosition.X - Me.MousePosition.X
            CType(sender, Primitives.Popup).VerticalOffset = Me.CurrentPosition.Y - Me.MousePosition.Y
        End If
    End Sub

    ''' <summary>
    ''' Releasing capture and clearing the flag ends the drag. Later moves then leave the popup
    ''' where it is.
    ''' </summary>
    Private Sub SpHelpCanvas1F1_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles SpHelpCanvas1F1.MouseUp
        Me.SpHelpCanvas1F1.Child.ReleaseMouseCapture()
        Me.isDragging = False
    End Sub

    ''' <summary>
    ''' Only this element's release closes the popup.
    ''' </summary>
    Private Sub CloseSpHelpCanvas1F1_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles CloseSpHelpCanvas1F1.MouseUp
        SpHelpCanvas1F1.IsOpen = False
    End Sub
End Class
