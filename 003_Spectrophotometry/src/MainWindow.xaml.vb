' Runs a virtual lab bench in which two buttons add spectrophotometers (spec) and cuvettes to
' MainCanvas, and each one slides in from the left to a slot picked by a shared counter. Mouse
' handlers mark the drop zones over an open-lidded instrument. On release they snap a cuvette into
' the sample or reference holder and link the pair both ways by name through Lockedto, and
' pressing the cuvette again undoes the link. The shared scale field is changed by the
' Larger/Smaller buttons, after which ScaleElements reseats every element. F4 slides all
' instruments out, and each one is removed when its storyboard completes.
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports SpectrumCuvette
Imports sp1

Partial Class MainWindow
    Dim obj1, obj2 As Object
    Dim spSize, cuSize As Size
    ''' <summary>
    ''' Size factor given to each new instrument and cuvette; set to 2 on load and multiplied or
    ''' divided by 1.2 per Larger/Smaller click.
    ''' </summary>
    Dim scale As Double
    ''' <summary>
    ''' Copy of Counter that MoveIn reads to pick the target slot of the element being added.
    ''' </summary>
    Dim sCounter, cCounter As Double
    ''' <summary>
    ''' Grows by one per added element and is never lowered here, so names stay unique and slots
    ''' keep advancing after removals: the third element added becomes e.g. "Cuvette3" and slides to
    ''' Left 150.
    ''' </summary>
    Dim Counter As Double
    ''' <summary>
    ''' Culture name captured in MainWindow_Loaded before the thread culture is replaced, then
    ''' handed to each new Cuvette.
    ''' </summary>
    Dim MainCulture As String

    Public Sub New()
        InitializeComponent()
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler Button2.Click, AddressOf Button2_Click
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim s As New spec
        s.Scale = scale
        AddToBench(s, "Spectrophotometer")
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim c As New Cuvette
        c.Scale = scale
        c.MainCulture = MainCulture
        AddToBench(c, "Cuvette")
    End Sub

    ''' <summary>
    ''' Names the new element uniquely and slides it from the left into the next slot on the table.
    ''' </summary>
    Private Sub AddToBench(ByVal element As FrameworkElement, ByVal kind As String)
        ' Counter and sCounter must both be updated before MoveIn runs, because MoveIn reads
        ' sCounter for the slot.
        Counter += 1
        sCounter = Counter
        element.Name = kind & Counter
        ' Starts one element-width left of the canvas origin so the slide-in begins out of view.
        Canvas.SetLeft(element, -element.Width)
        Canvas.SetTop(element, Canvas.GetTop(Table) - element.Height)
        MainCanvas.Children.Add(element)
        MoveIn(element)
    End Sub

    Private Sub MainWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown
        If e.Key = Key.F4 Then
            ' Removal is deferred to the storyboard's Completed handler, so Children is not
            ' changed while this loop enumerates it.
            For Each i As UIElement In MainCanvas.Children
                If TypeOf (i) Is Cuvette Then
                    MoveOut(i)
                End If
                If TypeOf (i) Is spec Then
                    MoveOut(i)
                End If
            Next
        End If
    End Sub

    Private Sub MoveOut(ByVal sender As Object)
        Dim disappearStoryboard As New Storyboard
        ' The Completed handler gets the element as its sender, so each storyboard removes its own.
        AddHandler disappearStoryboard.Completed, Sub(clock, args) disappearStoryboard_Completed(sender, args)

        Dim y As New DoubleAnimation
        ' The element slides past the right end of the table before it is removed.
        y.To = Table.Width
        y.Duration = TimeSpan.FromSeconds(1)
        Storyboard.SetTarget(y, CType(sender, UIElement))
        Storyboard.SetTargetProperty(y, New PropertyPath("(Canvas.Left)"))
        disappearStoryboard.Children.Add(y)
        disappearStoryboard.Begin()
        ' The wait cursor lasts until a Completed handler restores the arrow; with several
        ' storyboards running, the first one to finish restores it.
        Cursor = Cursors.Wait
    End Sub

    Private Sub disappearStoryboard_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is the element captured in MoveOut's lambda, not the storyboard clock.
        MainCanvas.Children.Remove(sender)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub MainWindow_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        scale = 2
        MainCulture = System.Globalization.CultureInfo.CurrentCulture.ToString()
        ' Later formatting on this thread follows the UI culture, while cuvettes still receive the
        ' name saved in MainCulture.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CurrentUICulture
        ' Folder is resolved against the current working directory; Directory.GetFiles throws if
        ' it does not exist.
        Dim cdir = Directory.GetCurrentDirectory & "\Components"
        Dim files = Directory.GetFiles(cdir)
        Dim file2 As String
        For Each file In files
            file2 = Path.GetFileNameWithoutExtension(file)
            ' Only the three data files named here are kept. Every other file in the folder is
            ' renamed to Spectrum.jdx, replacing one renamed before, and emptied.
            If Not (file2 = "KMnO4" Or file2 = "K2Cr2O7" Or file2 = "Reference") Then
                System.IO.File.Move(file, cdir & "\Spectrum.jdx", True)
                System.IO.File.WriteAllText(cdir & "\Spectrum.jdx", "")
            End If
        Next
    End Sub

    Private Sub MoveIn(ByVal sender As Object)
        Dim appearStoryboard As New Storyboard
        ' The Completed handler gets the element and its slot, so each storyboard places its own.
        Dim slot As Double = sCounter
        ' slot is copied into a local so that a later AddToBench changing sCounter before this
        ' animation ends cannot shift this element's final position.
        AddHandler appearStoryboard.Completed, Sub(clock, args) appearStoryboard_Completed(sender, slot)

        Dim y As New DoubleAnimation
        ' Slots are 50 units apart: slot 2 ends at Left 100.
        y.To = sCounter * 50
        y.Duration = TimeSpan.FromSeconds(0.5)
        Storyboard.SetTarget(y, CType(sender, UIElement))
        Storyboard.SetTargetProperty(y, New PropertyPath("(Canvas.Left)"))
        appearStoryboard.Children.Add(y)
        ' With FillBehavior.Stop the animated Left is released at the end and reverts to its base
        ' value, so appearStoryboard_Completed must set Left itself.
        appearStoryboard.FillBehavior = System.Windows.Media.Animation.FillBehavior.Stop
        appearStoryboard.Begin()
    End Sub

    Private Sub appearStoryboard_Completed(ByVal sender As Object, ByVal slot As Double)
        ' Rests the element on the table. With the table top at 500 and a height of 120, Top
        ' becomes 380. The Height lookup on sender is late-bound.
        Canvas.SetTop(sender, Canvas.GetTop(Table) - sender.Height)
        Canvas.SetLeft(sender, slot * 50)
    End Sub

    Private Sub MainWindow_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseDoubleClick
        Dim pathName As String
        Dim dialog As SpecHelp
        ' Only a double-click on a Path named "Spec" opens the spectrophotometer help dialog.
        If TypeOf e.OriginalSource Is Shapes.Path Then
            pathName = TryCast(e.OriginalSource, Shapes.Path).Name
            If pathName = "Spec" Then
                dialog = New SpecHelp
                dialog.ShowDialog()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub MainWindow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseDown
        If TypeOf e.Source Is spec Then
            ' Raises the instrument 1 unit off the table while pressed; MouseUp applies the same
            ' offset.
            Canvas.SetTop(e.Source, Canvas.GetTop(Table) - CType(e.Source, FrameworkElement).Height - 1)
        End If
        If TypeOf e.Source Is Cuvette Then
            Dim c As Cuvette = e.Source
            For Each i In MainCanvas.Children
                If TypeOf i Is spec Then
                    Dim s = CType(i, spec)
                    ' Is compares string references, and the match holds because MouseUp stores
                    ' s.Name itself in c.Lockedto.
                    If s.Name Is c.Lockedto Then
                        ' A reference cuvette in a double-beam instrument frees only the reference
                        ' holder; any other cuvette clears every sample field on the instrument.
                        ' And evaluates both operands.
                        If c.Component1 = "Reference" And s.SpectrophotometerType = "Double Beam" Then
                            c.Lockedto = ""
                            s.ReferenceIn = False
                            Exit For
                        Else
                            c.Lockedto = ""
                            s.Lockedto = ""
                            s.SpectrumColor = ""
                            s.Component1 = ""
                            s.SampleIn = False
                        End If
                    End If
                End If
            Next
        Else
            ' A press off any cuvette with the left button up (a right or middle press) opens the
            ' help menu.
            If Mouse.LeftButton = Input.MouseButtonState.Released Then
                HelpMenu.IsOpen = True
            End If
        End If

    End Sub

    Private Sub MainWindow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Me.MouseMove
        If TypeOf e.Source Is Cuvette Then
            Dim c As Cuvette = e.Source
            For Each i In MainCanvas.Children
                If TypeOf i Is spec Then
                    Dim s = CType(i, spec)
                    If c.Component1 = "Reference" And s.SpectrophotometerType = "Double Beam" Then
                        ' Hover zones: reference holder 68–72% of the instrument width, sample
                        ' holder 73–80%, and the cuvette bottom between 0.31 and 0.17 instrument
                        ' heights above the table, lid open. With Left 100, Width 500, table top
                        ' 500 and Height 400, the sample zone is Left 465–500 with the bottom
                        ' between 376 and 432. Exit For stops a later instrument from resetting
                        ' the cursor.
                        If Canvas.GetLeft(c) > Canvas.GetLeft(s) + s.Width * 0.68 And Canvas.GetLeft(c) < Canvas.GetLeft(s) + s.Width * 0.72 And Canvas.GetTop(c) + c.Height > Canvas.GetTop(Table) - 0.31 * s.Height And Canvas.GetTop(c) + c.Height < Canvas.GetTop(Table) - 0.17 * s.Height And s.LidOpen Then
                            Cursor = Cursors.ScrollS
                            Exit For
                        Else
                            Cursor = Cursors.Arrow
                        End If
                    Else
                        If Canvas.GetLeft(c) > Canvas.GetLeft(s) + s.Width * 0.73 And Canvas.GetLeft(c) < Canvas.GetLeft(s) + s.Width * 0.8 And Canvas.GetTop(c) + c.Height > Canvas.GetTop(Table) - 0.31 * s.Height And Canvas.GetTop(c) + c.Height < Canvas.GetTop(Table) - 0.17 * s.Height And s.LidOpen Then
                            Cursor = Cursors.ScrollS
                            Exit For
                        Else
                            Cursor = Cursors.Arrow
                        End If
                    End If
                Else

                End If
            Next
        End If
    End Sub

    Private Sub MainWindow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseUp
        Cursor = Cursors.Arrow
        If TypeOf e.Source Is spec Then
            Canvas.SetTop(e.Source, Canvas.GetTop(Table) - CType(e.Source, FrameworkElement).Height - 1)
        ElseIf TypeOf e.Source Is Cuvette Then
            Dim c As Cuvette = e.Source
            For Each i In MainCanvas.Children
                If TypeOf i Is spec Then
                    Dim s = CType(i, spec)
                    If c.Component1 = "Reference" And s.SpectrophotometerType = "Double Beam" Then
                        ' The release band (0.29 to 0.15 heights) is slightly lower than the hover
                        ' band. The snap sets Top to 0.14 instrument heights above the seated
                        ' position, and sets Left to 0.696 of the width for the reference holder
                        ' (448 for Left 100, Width 500) or 0.76 for the sample holder (480).
                        If Canvas.GetLeft(c) > Canvas.GetLeft(s) + s.Width * 0.68 And Canvas.GetLeft(c) < Canvas.GetLeft(s) + s.Width * 0.72 And Canvas.GetTop(c) + c.Height > Canvas.GetTop(Table) - 0.29 * s.Height And Canvas.GetTop(c) + c.Height < Canvas.GetTop(Table) - 0.15 * s.Height And s.LidOpen Then
                            Canvas.SetTop(c, Canvas.GetTop(Table) - c.Height - 0.14 * s.Height)
                            Canvas.SetLeft(c, Canvas.GetLeft(s) + s.Width * 0.696)
                            s.SpectrumColor = c.SolutionColor
                            ' The reference link is one-way: only the cuvette records the
                            ' instrument, so the instrument's Lockedto remains free for a sample
                            ' cuvette.
                            c.Lockedto = s.Name
                            s.ReferenceIn = True
                            ' Z-index 2 draws the seated cuvette over the instrument.
                            Panel.SetZIndex(c, 2)
                            Exit Sub
                        End If
                    Else
                        If Canvas.GetLeft(c) > Canvas.GetLeft(s) + s.Width * 0.73 And Canvas.GetLeft(c) < Canvas.GetLeft(s) + s.Width * 0.8 And Canvas.GetTop(c) + c.Height > Canvas.GetTop(Table) - 0.29 * s.Height And Canvas.GetTop(c) + c.Height < Canvas.GetTop(Table) - 0.15 * s.Height And s.LidOpen Then
                            Canvas.SetTop(c, Canvas.GetTop(Table) - c.Height - 0.14 * s.Height)
                            Canvas.SetLeft(c, Canvas.GetLeft(s) + s.Width * 0.76)
                            s.SpectrumColor = c.SolutionColor
                            s.Lockedto = c.Name
                            c.Lockedto = s.Name
                            s.Component1 = c.Component1
                            s.SampleIn = True
                            ' Concentration is 0.1 divided by the cuvette's molarity: Molarity
                            ' 0.02 gives 5.
                            s.Conc = 0.1 / c.Molarity
                            Panel.SetZIndex(c, 2)
                            Exit Sub
                        End If
                    End If
                End If

            Next
            ' No holder matched, so the cuvette rests 1 unit above the table.
            Canvas.SetTop(c, Canvas.GetTop(Table) - c.Height - 1)
        End If
    End Sub

    Private Sub ScaleElements()
        For Each i As UIElement In MainCanvas.Children
            If TypeOf i Is spec Then
                Dim s As spec = i
                s.Scale = scale
                ' Each instrument is reseated after rescaling, and the cuvettes linked to it are
                ' then re-snapped with the same offsets MouseUp uses, so they follow its new size.
                Canvas.SetTop(s, Canvas.GetTop(Table) - s.Height)
                For Each j As UIElement In MainCanvas.Children
                    If TypeOf j Is Cuvette Then
                        Dim c As Cuvette = j
                        If c.Component1 = "Reference" And s.SpectrophotometerType = "Double Beam" Then
                            ' Reference comparison again, matching the instance stored by MouseUp.
                            If c.Lockedto Is s.Name Then
                                c.Scale = scale
                                Canvas.SetTop(c, Canvas.GetTop(Table) - c.Height - 0.14 * s.Height)
                                Canvas.SetLeft(c, Canvas.GetLeft(s) + s.Width * 0.696)
                            End If
                        Else
                            If c.Lockedto Is s.Name Then
                                c.Scale = scale
                                Canvas.SetTop(c, Canvas.GetTop(Table) - c.Height - 0.14 * s.Height)
                                Canvas.SetLeft(c, Canvas.GetLeft(s) + s.Width * 0.76)
                            End If
                        End If
                    End If
                Next
            End If
            If TypeOf i Is Cuvette Then
                Dim c As Cuvette = i
                ' Unlinked cuvettes are rescaled and put back on the table at their current Left.
                If c.Lockedto Is Nothing Or c.Lockedto = "" Then
                    c.Scale = scale
                    Canvas.SetTop(c, Canvas.GetTop(Table) - c.Height)
                    Canvas.SetLeft(c, Canvas.GetLeft(c))
                End If
            End If
        Next
    End Sub

    Private Sub MainWindow_PreviewMouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.PreviewMouseUp
        ' Runs in the tunnelling phase, before the button sees the release. For each instrument on
        ' the canvas, the event's Source cast to spec is passed to MoveOut.
        If TypeOf e.OriginalSource Is Button Then
            If CType(e.OriginalSource, Button).Name = "RemoveButton" Then
                For Each i As FrameworkElement In MainCanvas.Children
                    If TypeOf i Is spec Then
                        Dim s As spec = e.Source
                        MoveOut(s)
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub LargerButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles LargerButton.Click
        ' Scale grows geometrically: 2 becomes 2.4, then 2.88; Smaller divides by the same factor.
        scale *= 1.2
        ScaleElements()
    End Sub

    Private Sub SmallerButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles SmallerButton.Click
        scale /= 1.2
        ScaleElements()
    End Sub

    Private Sub Slider1_ValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.RoutedPropertyChangedEventArgs(Of System.Double)) Handles Slider1.ValueChanged
        ' Scrolls the bench by shifting the whole canvas left by the slider value.
        Canvas.SetLeft(MainCanvas, -e.NewValue)
    End Sub

    Private Sub Menu_Help(ByVal sender As Object, ByVal e As EventArgs)
        Dim menuItemHeader = DirectCast(sender, MenuItem).Header

        ' Header is an Object matched against the strings below; a header not listed opens
        ' nothing.
        Select Case menuItemHeader
            Case "Source Help"
                Dim dialog As New SourceHelp
                dialog.ShowDialog()

            Case "Grating Help"
                Dim dialog As New GratingHelp
                dialog.ShowDialog()

            Case "Detector Help"
                Dim dialog As New DetectorHelp
                dialog.ShowDialog()

            Case "Beam Splitter Help"
                Dim dialog As New BeamSplitterHelp
                dialog.ShowDialog()

            Case "Slit Help"
                Dim dialog As New SlitHelp
                dialog.ShowDialog()

            Case "Spectrophotometer Help"
                Dim dialog As New SpecHelp
                dialog.ShowDialog()

            Case "Solutions Help"
                Dim dialog As New SolutionHelp
                dialog.ShowDialog()
        End Select
    End Sub

    Private Sub ToggleButton5_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles ToggleButton5.Checked
        HelpCanvas.Visibility = System.Windows.Visibility.Visible
    End Sub

    Private Sub ToggleButton5_Unchecked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles ToggleButton5.Unchecked
        HelpCanvas.Visibility = System.Windows.Visibility.Hidden
    End Sub

    Private Sub CloseMainHelp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles CloseMainHelp.MouseDown
        ' Unchecking raises ToggleButton5_Unchecked, which hides the help canvas.
        ToggleButton5.IsChecked = False
    End Sub

    Private Sub Image2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Image2.MouseDown
        canvasAbout.Visibility = Windows.Visibility.Visible
        ' Z-index 12 draws the about panel above cuvettes raised to 2.
        Panel.SetZIndex(canvasAbout, 12)
    End Sub

    Private Sub CloseAboutButton_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles CloseAboutButton.MouseUp
        canvasAbout.Visibility = Windows.Visibility.Collapsed
    End Sub
End Class
