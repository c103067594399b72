' Runs a help walkthrough with fourteen steps, numbered 0 to 13, for a grating diagram. HelpStages
' reads stage(stg), shows that step's canvas, hides the canvases of the two neighbouring steps,
' and then sets the Prev and Next buttons. Steps 3, 5, 6 to 11 and 12 build shapes in code each
' time they are entered and add them to their canvas: arc rings, a sawtooth ruling, paths from
' Wave objects, path-difference bars and formula text. Steps 3 and 11 also start storyboards from
' MainCanvas resources, and step 13 calls Calculate. Because each step hides only its neighbours,
' the caller must change the step by one between calls.
#Region "Imports"

Imports System
Imports System.Math
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.Windows.Controls
Imports System.Windows.Markup
Imports System.Windows.Shapes
Imports System.Windows.Threading


#End Region

Partial Public Class GratingHelp
    Inherits Window

#Region "Help stages"
    ''' <summary>
    ''' Runs once per step change. It closes the popup, then the Select Case on stage(stg) picks one
    ''' branch from 0 to 13. Each branch makes its own canvas visible and hides the canvases one
    ''' step below and one step above, so a jump of two or more steps would leave an older canvas
    ''' showing. A value outside 0 to 13 matches no case and only closes the popup. Shapes a branch
    ''' adds to its canvas are never removed here, so revisiting a step adds a fresh copy on top of
    ''' the old one.
    ''' </summary>
    Private Sub HelpStages()
        ' Closed first on every call, so the popup never stays open after the step changes.
        GratingHelpCanvas1F1.IsOpen = False
        Select Case stage(stg)
            Case 0
                ' DirectCast gives Nothing when no node is selected, which the next line checks. A
                ' selected item that is not a TreeViewItem throws InvalidCastException instead.
                Dim selectedNode As TreeViewItem = DirectCast(GratingTreeView.SelectedItem, TreeViewItem)
                ' Clears the tree selection whenever the walkthrough returns to its first step.
                If selectedNode IsNot Nothing Then selectedNode.IsSelected = False
                GratingCanvas0.Visibility = Windows.Visibility.Visible
                GratingCanvas1.Visibility = Windows.Visibility.Hidden
                ' Step 0 is the bottom of the range, so this is the only place Prev is disabled.
                Prev.IsEnabled = False
                [Next].IsEnabled = True
            ' Steps 1, 2 and 4 only switch canvas visibility and create nothing in code.
            Case 1
                GratingCanvas0.Visibility = Windows.Visibility.Hidden
                GratingCanvas1.Visibility = Windows.Visibility.Visible
                GratingCanvas2.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                [Next].IsEnabled = True
            Case 2
                GratingCanvas2.Visibility = Windows.Visibility.Visible
                GratingCanvas1.Visibility = Windows.Visibility.Hidden
                GratingCanvas3.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                [Next].IsEnabled = True
            ' Step 3 hides its neighbours, resets four elements, draws two families of half
            ' circles and starts the bs3 storyboard.
            Case 3
                GratingCanvas2.Visibility = Windows.Visibility.Hidden
                GratingCanvas4.Visibility = Windows.Visibility.Hidden
                GratingCanvas3.Visibility = Windows.Visibility.Visible

                ' Calc, Alpha3, Prep3 and Pathdiff3 are hidden on every entry to step 3, whatever
                ' state an earlier visit left them in.
                Calc.Visibility = Windows.Visibility.Hidden

                Alpha3.Visibility = Windows.Visibility.Hidden
                Prep3.Visibility = Windows.Visibility.Hidden
                Pathdiff3.Visibility = Windows.Visibility.Hidden

                'Make a path like Newton's rings
                Dim grating As New Path()
                ' A single Path holds every ring, with a 1-pixel green outline and no fill so that
                ' the overlapping arcs stay visible.
                With grating
                    .Stroke = Brushes.Green
                    .StrokeThickness = 1
                End With

                ' Both loops share this one geometry, so the finished path holds 120 figures.
                Dim myPathGeometry As New PathGeometry()

                Dim myPathFigure As PathFigure
                Dim myArcSegment As ArcSegment


                ' Each figure is a half circle from (305, 300 - 5n) to (305, 300 + 5n) with radius
                ' 5n, so its chord equals its diameter. For n = 10 the arc runs from (305, 250) to
                ' (305, 350) with radius 50. On the y-down canvas, a clockwise sweep from top to
                ' bottom bulges to the right of x = 305.
                For n As Int16 = 1 To 60
                    myPathFigure = New PathFigure()
                    myPathFigure.StartPoint = New Point(305, 300 - n * 5)
                    myArcSegment = New ArcSegment()
                    With myArcSegment
                        .Point = New Point(305, 300 + n * 5)
                        .Size = New Size(5 * n, 5 * n)
                        .SweepDirection = SweepDirection.Clockwise
                    End With
                    myPathFigure.Segments.Add(myArcSegment)
                    myPathGeometry.Figures.Add(myPathFigure)
                    ' Assigns the same geometry object on every pass; only its final contents
                    ' matter for rendering.
                    grating.Data = myPathGeometry
                Next

                ' A second family with the same radii, centred 20 pixels lower at y = 320. For n =
                ' 10 it spans y = 270 to 370. The two offset families overlap to form the ring
                ' pattern.
                For n As Int16 = 1 To 60
                    myPathFigure = New PathFigure()
                    myPathFigure.StartPoint = New Point(305, 320 - n * 5)
                    myArcSegment = New ArcSegment()
                    With myArcSegment
                        .Point = New Point(305, 320 + n * 5)
                        .Size = New Size(5 * n, 5 * n)
                        .SweepDirection = SweepDirection.Clockwise
                    End With
                    myPathFigure.Segments.Add(myArcSegment)
                    myPathGeometry.Figures.Add(myPathFigure)
                    grating.Data = myPathGeometry
                Next


                ' A new ring Path is appended on every entry to step 3, stacking over any ring
                ' path from an earlier visit.
                GratingCanvas3.Children.Add(grating)
                ' Z-index 0 keeps the rings under the slit (3) and under the beam, screen, title
                ' and image (2), whatever order the children were added in.
                Panel.SetZIndex(grating, 0)
                Panel.SetZIndex(Slit3, 3)
                Panel.SetZIndex(ImergingBeam3, 2)
                Panel.SetZIndex(Screen3, 2)
                Panel.SetZIndex(Title3, 2)
                Panel.SetZIndex(Image3, 2)

                ' FindResource searches MainCanvas and its ancestors and throws if "bs3" is not
                ' found. The implicit conversion fails if the resource is not a BeginStoryboard.
                ' Begin restarts the storyboard each time step 3 is shown.
                Dim storyboard As BeginStoryboard = MainCanvas.FindResource("bs3")
                storyboard.Storyboard.Begin()
                Prev.IsEnabled = True
                [Next].IsEnabled = True
            Case 4
                GratingCanvas5.Visibility = Windows.Visibility.Hidden
                GratingCanvas3.Visibility = Windows.Visibility.Hidden
                GratingCanvas4.Visibility = Windows.Visibility.Visible

                Prev.IsEnabled = True
                [Next].IsEnabled = True
            ' Step 5 draws the grating ruling as one closed, filled outline.
            Case 5
                GratingCanvas6.Visibility = Windows.Visibility.Hidden
                GratingCanvas4.Visibility = Windows.Visibility.Hidden
                GratingCanvas5.Visibility = Windows.Visibility.Visible

                ' A dark-grey fill with a silver edge, made of a sawtooth top on a solid base.
                Dim Grating As Path = New Path()
                With Grating
                    .Stroke = Brushes.Silver
                    .StrokeThickness = 1
                    .Fill = Brushes.DarkGray
                End With

                Dim myPath As PathGeometry = New PathGeometry()
                Dim myPathfigure As PathFigure = New PathFigure()
                Dim myLine As LineSegment
                ' The outline starts at (200, 500) on the top line and is traced left to right
                ' along the teeth.
                myPathfigure.StartPoint = New Point(200, 500)
                ' n takes the values 1, 7, 13 and so on up to 115, twenty values in all. Each pass
                ' adds a point on y = 500 at x = 200 + 3n, then a point on y = 504 three pixels
                ' further right. The first tooth goes from (203, 500) to (206, 504) and the next
                ' starts at (221, 500), so the teeth repeat every 18 pixels. The last tooth ends
                ' at (548, 504).
                For n As Int16 = 1 To 120 Step 6
                    myLine = New LineSegment
                    myLine.Point = New Point(200 + n * 3, 500)
                    myPathfigure.Segments.Add(myLine)
                    myLine = New LineSegment
                    myLine.Point = New Point(200 + (n + 1) * 3, 504)
                    myPathfigure.Segments.Add(myLine)
                Next
                ' After the last tooth the outline runs right to x = 560, down to y = 525, left to
                ' x = 185, up to y = 504 and right to x = 200. This forms a base 21 pixels deep
                ' that reaches 15 pixels past the teeth on the left and 12 on the right.
                myLine = New LineSegment
                myLine.Point = New Point(560, 504)
                myPathfigure.Segments.Add(myLine)
                myLine = New LineSegment
                myLine.Point = New Point(560, 525)
                myPathfigure.Segments.Add(myLine)
                myLine = New LineSegment
                myLine.Point = New Point(185, 525)
                myPathfigure.Segments.Add(myLine)
                myLine = New LineSegment
                myLine.Point = New Point(185, 504)
                myPathfigure.Segments.Add(myLine)
                myLine = New LineSegment
                myLine.Point = New Point(200, 504)
                myPathfigure.Segments.Add(myLine)
                ' IsClosed adds the final edge from (200, 504) back up to the start point (200,
                ' 500), sealing the shape so the fill covers all of it.
                myPathfigure.IsClosed = True
                myPath.Figures.Add(myPathfigure)
                Grating.Data = myPath
                ' Added again on every entry to step 5, like the ring path of step 3.
                GratingCanvas5.Children.Add(Grating)

                Prev.IsEnabled = True
                [Next].IsEnabled = True

            ' Steps 6 to 11 share one layout. Two red waves come from Draw and two sky-blue waves
            ' from DrawRef, and each red and blue pair ends at the same point on y = 490, at x =
            ' 375 or x = 435. A rotated source and detector complete the scene. Within a step, all
            ' four waves share one WaveLength. The steps differ in that value, in StartAngle, in
            ' the blue amplitude and starting points, and in ShowSine.
            Case 6
                GratingCanvas7.Visibility = Windows.Visibility.Hidden
                GratingCanvas5.Visibility = Windows.Visibility.Hidden
                GratingCanvas6.Visibility = Windows.Visibility.Visible

                ' Every wave in this step uses this one value, so changing it rescales all four
                ' together.
                Dim WaveLength As Double = 0.15

                ' Each Wave is set up through properties and then asked for a Path; only the
                ' returned Path goes on the canvas.
                Dim SLine As New Wave
                With SLine
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(90, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 295
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                ' The New Path is discarded at once, because the next line replaces it with the
                ' Path returned by Draw.
                Dim SLine1 As New Path
                SLine1 = SLine.Draw
                GratingCanvas6.Children.Add(SLine1)

                ' This blue wave partners the first red wave; both end at (375, 490). It is built
                ' with DrawRef rather than Draw.
                Dim BLine As New Wave
                With BLine
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(540, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 15
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim BLine1 As New Path
                BLine1 = BLine.DrawRef
                GratingCanvas6.Children.Add(BLine1)

                ' The second red wave starts 26 pixels right of and 28 pixels above the first one,
                ' and ends 60 pixels further right at (435, 490).
                Dim SLine2 As New Wave
                With SLine2
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(116, 202)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 265
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim SLine3 As New Path
                SLine3 = SLine2.Draw
                GratingCanvas6.Children.Add(SLine3)

                ' Partners the second red wave at (435, 490). In step 6 it starts at (580, 250)
                ' with StartAngle 200; steps 7 to 11 start it at (583, 260).
                Dim B2Line As New Wave
                With B2Line
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(580, 250)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 200
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim B2Line1 As New Path
                B2Line1 = B2Line.DrawRef
                GratingCanvas6.Children.Add(B2Line1)

                ' Steps 6 to 11 use identical angles and canvas positions, but each step moves its
                ' own pair (Source with Detector, then Source1 to Source5 with Detector1 to
                ' Detector5). Setting one step's pair therefore never disturbs another step's
                ' pair.
                Dim RotTrans As RotateTransform = New RotateTransform()
                RotTrans.Angle = -47.3735943617093

                ' A new RotateTransform with no centre set rotates about the element's top-left
                ' corner. Canvas.SetTop and SetLeft then place that corner at (49, 230).
                Source.RenderTransform = RotTrans
                Canvas.SetTop(Source, 230)
                Canvas.SetLeft(Source, 49)

                Dim RotTrans1 As RotateTransform = New RotateTransform()
                RotTrans1.Angle = 32.3735943617093

                ' The detector turns the opposite way about its own top-left corner, which lands
                ' at (530, 195).
                Detector.RenderTransform = RotTrans1
                Canvas.SetTop(Detector, 195)
                Canvas.SetLeft(Detector, 530)

                Prev.IsEnabled = True
                [Next].IsEnabled = True

            ' Same geometry as step 6, but with WaveLength 0.21 and StartAngle 0 on both red
            ' waves. The blue waves start at (539, 236) and (583, 260), with start angles 80 and
            ' 60 and amplitude 13.
            Case 7
                GratingCanvas8.Visibility = Windows.Visibility.Hidden
                GratingCanvas6.Visibility = Windows.Visibility.Hidden
                GratingCanvas7.Visibility = Windows.Visibility.Visible

                ' Steps 7 and 11 both use 0.21, and they build the same four waves.
                Dim WaveLength As Double = 0.21

                Dim SLine As New Wave
                With SLine
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(90, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim SLine1 As New Path
                SLine1 = SLine.Draw
                GratingCanvas7.Children.Add(SLine1)

                Dim BLine As New Wave
                With BLine
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(539, 236)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 80
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim BLine1 As New Path
                BLine1 = BLine.DrawRef
                GratingCanvas7.Children.Add(BLine1)

                Dim SLine2 As New Wave
                With SLine2
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(116, 202)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim SLine3 As New Path
                SLine3 = SLine2.Draw
                GratingCanvas7.Children.Add(SLine3)

                Dim B2Line As New Wave
                With B2Line
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(583, 260)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 60
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim B2Line1 As New Path
                B2Line1 = B2Line.DrawRef
                GratingCanvas7.Children.Add(B2Line1)

                Dim RotTrans As RotateTransform = New RotateTransform()
                RotTrans.Angle = -47.3735943617093

                Source1.RenderTransform = RotTrans
                Canvas.SetTop(Source1, 230)
                Canvas.SetLeft(Source1, 49)

                Dim RotTrans1 As RotateTransform = New RotateTransform()
                RotTrans1.Angle = 32.3735943617093

                Detector1.RenderTransform = RotTrans1
                Canvas.SetTop(Detector1, 195)
                Canvas.SetLeft(Detector1, 530)

                Prev.IsEnabled = True
                [Next].IsEnabled = True


            ' In steps 8 to 10, WaveLength is 0.26 and ShowSine is False on every wave, so only
            ' the ShowLine part is requested.
            Case 8
                GratingCanvas9.Visibility = Windows.Visibility.Hidden
                GratingCanvas7.Visibility = Windows.Visibility.Hidden
                GratingCanvas8.Visibility = Windows.Visibility.Visible

                Dim WaveLength As Double = 0.26

                Dim SLine As New Wave
                With SLine
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(90, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim SLine1 As New Path
                SLine1 = SLine.Draw
                GratingCanvas8.Children.Add(SLine1)

                Dim BLine As New Wave
                With BLine
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(539, 236)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim BLine1 As New Path
                BLine1 = BLine.DrawRef
                GratingCanvas8.Children.Add(BLine1)

                Dim SLine2 As New Wave
                With SLine2
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(116, 202)
                    .EndPoint = New Point(435, 490)
                    ' The second pair uses StartAngle 355 here and -5 on the second blue wave.
                    ' These are the only wave settings that differ from the first pair in steps 8
                    ' to 10, apart from position.
                    .StartAngle = 355
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim SLine3 As New Path
                SLine3 = SLine2.Draw
                GratingCanvas8.Children.Add(SLine3)

                Dim B2Line As New Wave
                With B2Line
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(583, 260)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = -5
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim B2Line1 As New Path
                B2Line1 = B2Line.DrawRef
                GratingCanvas8.Children.Add(B2Line1)

                Dim RotTrans As RotateTransform = New RotateTransform()
                RotTrans.Angle = -47.3735943617093

                Source2.RenderTransform = RotTrans
                Canvas.SetTop(Source2, 230)
                Canvas.SetLeft(Source2, 49)

                Dim RotTrans1 As RotateTransform = New RotateTransform()
                RotTrans1.Angle = 32.3735943617093

                Detector2.RenderTransform = RotTrans1
                Canvas.SetTop(Detector2, 195)
                Canvas.SetLeft(Detector2, 530)

                Prev.IsEnabled = True
                [Next].IsEnabled = True

            ' Step 9 builds the same four waves and the same source and detector pose as step 8,
            ' on GratingCanvas9 with Source3 and Detector3.
            Case 9
                GratingCanvas8.Visibility = Windows.Visibility.Hidden
                GratingCanvas10.Visibility = Windows.Visibility.Hidden
                GratingCanvas9.Visibility = Windows.Visibility.Visible

                Dim WaveLength As Double = 0.26

                Dim SLine As New Wave
                With SLine
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(90, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim SLine1 As New Path
                SLine1 = SLine.Draw
                GratingCanvas9.Children.Add(SLine1)

                Dim BLine As New Wave
                With BLine
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(539, 236)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim BLine1 As New Path
                BLine1 = BLine.DrawRef
                GratingCanvas9.Children.Add(BLine1)

                Dim SLine2 As New Wave
                With SLine2
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(116, 202)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 355
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim SLine3 As New Path
                SLine3 = SLine2.Draw
                GratingCanvas9.Children.Add(SLine3)

                Dim B2Line As New Wave
                With B2Line
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(583, 260)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = -5
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim B2Line1 As New Path
                B2Line1 = B2Line.DrawRef
                GratingCanvas9.Children.Add(B2Line1)

                Dim RotTrans As RotateTransform = New RotateTransform()
                RotTrans.Angle = -47.3735943617093

                Source3.RenderTransform = RotTrans
                Canvas.SetTop(Source3, 230)
                Canvas.SetLeft(Source3, 49)

                Dim RotTrans1 As RotateTransform = New RotateTransform()
                RotTrans1.Angle = 32.3735943617093

                Detector3.RenderTransform = RotTrans1
                Canvas.SetTop(Detector3, 195)
                Canvas.SetLeft(Detector3, 530)

                Prev.IsEnabled = True
                [Next].IsEnabled = True

            ' Step 10 repeats step 8's drawing once more, on GratingCanvas10 with Source4 and
            ' Detector4.
            Case 10
                GratingCanvas9.Visibility = Windows.Visibility.Hidden
                GratingCanvas11.Visibility = Windows.Visibility.Hidden
                GratingCanvas10.Visibility = Windows.Visibility.Visible

                Dim WaveLength As Double = 0.26

                Dim SLine As New Wave
                With SLine
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(90, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim SLine1 As New Path
                SLine1 = SLine.Draw
                GratingCanvas10.Children.Add(SLine1)

                Dim BLine As New Wave
                With BLine
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(539, 236)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim BLine1 As New Path
                BLine1 = BLine.DrawRef
                GratingCanvas10.Children.Add(BLine1)

                Dim SLine2 As New Wave
                With SLine2
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(116, 202)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 355
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim SLine3 As New Path
                SLine3 = SLine2.Draw
                GratingCanvas10.Children.Add(SLine3)

                Dim B2Line As New Wave
                With B2Line
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(583, 260)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = -5
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = False
                End With
                Dim B2Line1 As New Path
                B2Line1 = B2Line.DrawRef
                GratingCanvas10.Children.Add(B2Line1)

                Dim RotTrans As RotateTransform = New RotateTransform()
                RotTrans.Angle = -47.3735943617093

                Source4.RenderTransform = RotTrans
                Canvas.SetTop(Source4, 230)
                Canvas.SetLeft(Source4, 49)

                Dim RotTrans1 As RotateTransform = New RotateTransform()
                RotTrans1.Angle = 32.3735943617093

                Detector4.RenderTransform = RotTrans1
                Canvas.SetTop(Detector4, 195)
                Canvas.SetLeft(Detector4, 530)

                Prev.IsEnabled = True
                [Next].IsEnabled = True

            ' Step 11 redraws step 7's waves with ShowSine on. It then adds the path-difference
            ' bars, a short red wave and the formula text, and starts bs11.
            Case 11
                GratingCanvas10.Visibility = Windows.Visibility.Hidden
                GratingCanvas11.Visibility = Windows.Visibility.Visible
                GratingCanvas12.Visibility = Windows.Visibility.Hidden

                Dim WaveLength As Double = 0.21

                Dim SLine As New Wave
                With SLine
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(90, 230)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim SLine1 As New Path
                SLine1 = SLine.Draw
                GratingCanvas11.Children.Add(SLine1)

                Dim BLine As New Wave
                With BLine
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(539, 236)
                    .EndPoint = New Point(375, 490)
                    .StartAngle = 80
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim BLine1 As New Path
                BLine1 = BLine.DrawRef
                GratingCanvas11.Children.Add(BLine1)

                Dim SLine2 As New Wave
                With SLine2
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(116, 202)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim SLine3 As New Path
                SLine3 = SLine2.Draw
                GratingCanvas11.Children.Add(SLine3)


                Dim B2Line As New Wave
                With B2Line
                    .Stroke = Colors.SkyBlue
                    .StrokeThickness = 1
                    .WaveLength = WaveLength
                    .StartPoint = New Point(583, 260)
                    .EndPoint = New Point(435, 490)
                    .StartAngle = 60
                    .Amplitude = 13
                    .ShowLine = True
                    .ShowSine = True
                End With
                Dim B2Line1 As New Path
                B2Line1 = B2Line.DrawRef
                GratingCanvas11.Children.Add(B2Line1)

                Dim RotTrans As RotateTransform = New RotateTransform()
                RotTrans.Angle = -47.3735943617093

                Source5.RenderTransform = RotTrans
                Canvas.SetTop(Source5, 230)
                Canvas.SetLeft(Source5, 49)

                Dim RotTrans1 As RotateTransform = New RotateTransform()
                RotTrans1.Angle = 32.3735943617093

                Detector5.RenderTransform = RotTrans1
                Canvas.SetTop(Detector5, 195)
                Canvas.SetLeft(Detector5, 530)

                'Path difference between S and B
                Dim PathDiff As Double
                Dim DiffOffsetX As Double
                Dim DiffSum As Double

                ' These are fixed lengths in pixels. The red bar covers x = 600 to 646.0109, and
                ' the sky-blue bar continues from there to 600 + 46.0109 + 32.7567 = 678.7675,
                ' both on y = 400.
                PathDiff = 46.010868281309364
                DiffOffsetX = 32.7566787083184

                Dim LineDiff As New Path
                With LineDiff
                    .Stroke = Brushes.Red
                    .StrokeThickness = 3
                    ' Str always writes a period as the decimal point and puts a leading space
                    ' before a non-negative number, which the path markup reads as whitespace. The
                    ' second coordinate pair after the M start point is taken as an implicit
                    ' line-to.
                    .Data = Geometry.Parse("M" & 600 & "," & 400 & " " + Str(600 + PathDiff) & "," & 400)
                End With

                Dim LineDiff1 As New Path
                With LineDiff1
                    .Stroke = Brushes.SkyBlue
                    .StrokeThickness = 3

                    ' Starts exactly where the red bar ends, so the two bars read as one segment
                    ' split into a red part and a blue part.
                    .Data = Geometry.Parse("M" & Str(600 + PathDiff) & "," & 400 & " " + Str(600 + PathDiff + DiffOffsetX) & "," & 400)
                End With
                GratingCanvas11.Children.Add(LineDiff)
                GratingCanvas11.Children.Add(LineDiff1)


                'Path difference between S & R

                DiffSum = 600 + PathDiff + DiffOffsetX


                ' With ShowLine off, this wave runs leftward along y = 400 from x = 599, just left
                ' of the red bar's start, to x = 520. Its WaveLength of 0.22 is set directly
                ' rather than taken from the step's variable.
                Dim SLine4 As New Wave
                With SLine4
                    .Stroke = Colors.Red
                    .StrokeThickness = 1
                    .WaveLength = 0.22
                    .StartPoint = New Point(599, 400)
                    .EndPoint = New Point(520, 400)
                    .StartAngle = 0
                    .Amplitude = 15
                    .ShowLine = False
                    .ShowSine = True
                End With
                Dim SLine5 As New Path
                SLine5 = SLine4.Draw
                GratingCanvas11.Children.Add(SLine5)

                ' The two formula lines sit at x = 530, 20 pixels apart at y = 430 and y = 450,
                ' just below the bars.
                Dim Text As New TextBlock
                With Text
                    .FontSize = 16
                    .Foreground = Brushes.Silver
                    .Text = "Path difference = d(Sin i - Sin (-r))"
                End With
                GratingCanvas11.Children.Add(Text)
                Canvas.SetLeft(Text, 530)
                Canvas.SetTop(Text, 430)

                Dim Text1 As New TextBlock
                With Text1
                    .FontSize = 16
                    .Foreground = Brushes.Silver
                    .Text = "d(Sin i + Sin r) =  "

                End With
                GratingCanvas11.Children.Add(Text1)
                Canvas.SetLeft(Text1, 530)
                Canvas.SetTop(Text1, 450)

                Dim Text2 As New TextBlock
                With Text2
                    .FontSize = 16
                    .Foreground = Brushes.Silver
                    ' The Symbol font draws the letter "l" as the Greek lambda, which completes
                    ' the equation begun in Text1.
                    .FontFamily = New System.Windows.Media.FontFamily("Symbol")
                    .Text = "l"
                End With
                GratingCanvas11.Children.Add(Text2)
                ' x = 530 + 118 + 11 = 659 places the glyph after Text1's text, one pixel lower.
                ' The offset is a fixed number, so it will not follow Text1 if that text or its
                ' font size changes.
                Canvas.SetLeft(Text2, 530 + 118 + 11)
                Canvas.SetTop(Text2, 451)

                ' Found the same way as bs3: it throws if missing and restarts on each entry to
                ' step 11.
                Dim storyboard As BeginStoryboard = MainCanvas.FindResource("bs11")
                storyboard.Storyboard.Begin()


                Prev.IsEnabled = True
                [Next].IsEnabled = True
            ' Step 12 rebuilds the sawtooth outline of step 5 with the same coordinates, filled
            ' silver with no stroke.
            Case 12
                GratingCanvas13.Visibility = Windows.Visibility.Hidden
                GratingCanvas11.Visibility = Windows.Visibility.Hidden
                GratingCanvas12.Visibility = Windows.Visibility.Visible

                Dim Atom As New Path
                With Atom
                    .Fill = Brushes.Silver
                End With

                Dim myPath1 As PathGeometry = New PathGeometry()
                Dim myPathfigure1 As PathFigure = New PathFigure()
                Dim myLine1 As LineSegment
                myPathfigure1.StartPoint = New Point(200, 500)
                For n As Int16 = 1 To 120 Step 6
                    myLine1 = New LineSegment
                    myLine1.Point = New Point(200 + n * 3, 500)
                    myPathfigure1.Segments.Add(myLine1)
                    myLine1 = New LineSegment
                    myLine1.Point = New Point(200 + (n + 1) * 3, 504)
                    myPathfigure1.Segments.Add(myLine1)
                Next
                myLine1 = New LineSegment
                myLine1.Point = New Point(560, 504)
                myPathfigure1.Segments.Add(myLine1)
                myLine1 = New LineSegment
                myLine1.Point = New Point(560, 525)
                myPathfigure1.Segments.Add(myLine1)
                myLine1 = New LineSegment
                myLine1.Point = New Point(185, 525)
                myPathfigure1.Segments.Add(myLine1)
                myLine1 = New LineSegment
                myLine1.Point = New Point(185, 504)
                myPathfigure1.Segments.Add(myLine1)
                myLine1 = New LineSegment
                myLine1.Point = New Point(200, 504)
                myPathfigure1.Segments.Add(myLine1)
                myPathfigure1.IsClosed = True
                myPath1.Figures.Add(myPathfigure1)
                Atom.Data = myPath1
                GratingCanvas12.Children.Add(Atom)
                ' The path data uses absolute coordinates, so these canvas offsets shift the whole
                ' shape 60 pixels right and 15 down. It then spans x = 245 to 620 and y = 515 to
                ' 540.
                Canvas.SetTop(Atom, 15)
                Canvas.SetLeft(Atom, 60)

                Prev.IsEnabled = True
                [Next].IsEnabled = True
            ' Final step: only the canvas below is hidden, because no step exists above this one.
            Case 13
                GratingCanvas12.Visibility = Windows.Visibility.Hidden
                GratingCanvas13.Visibility = Windows.Visibility.Visible

                ' Called on every entry to the final step, after its canvas has been made visible.
                Calculate()

                Prev.IsEnabled = True
                ' Step 13 is the top of the range, so this is the only place Next is disabled.
                [Next].IsEnabled = False
        End Select


    End Sub

#End Region

End Class
