' Code-behind for a stepped help window in which the stage counter stg chooses which of the twelve
' SourceCanvas pages is shown. Next/Prev buttons, Space and Shift+Space, the mouse wheel, Home and
' the topic tree view each change stg first and then call HelpStages, which shows that stage's
' page and sets the button states. HelpStages hides only neighbouring pages, so a jump of more
' than one stage must hide every page first. Clicking a help TextBlock fills a draggable popup
' with paragraphs read from SourceHelp.xml. Tagged shapes inside each AnimControl start, pause,
' resume or stop that control's storyboard.
Imports System
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.Windows.Input
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.IO
Imports System.Xml

Partial Public Class SourceHelp
    Inherits System.Windows.Window

    ''' <summary>
    ''' Points at the AnimControl whose storyboard was last started with a Start tag. The completion
    ''' and progress handlers report to it.
    ''' </summary>
    Dim s As AnimControl.AnimControl = New AnimControl.AnimControl     'animation control declaration
    ''' <summary>
    ''' Holds the BeginStoryboard of the AnimControl most recently clicked. Pause, Resume and Stop
    ''' act on it.
    ''' </summary>
    Dim beg As BeginStoryboard = New BeginStoryboard                   'storyboard control declaration
    ''' <summary>
    ''' Under loose typing the integers become the strings "0" to "12", so stage(stg) is the text
    ''' form of stg. HelpStages has branches only for "0" to "11".
    ''' </summary>
    Dim stage() 	As String = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}                    'stage array declaration
    ''' <summary>
    ''' Used directly as the array index. The Prev/Next enabled states keep it between 0 and 11.
    ''' </summary>
    Dim stg As Double = 0                               'stage declaration
    Dim SelectedObject As FrameworkElement              'selected object declaration
    Dim currentSpot As Point                            'current point
    Dim MousePosition As Point = New Point(0, 0)
    Dim CurrentPosition As Point = New Point(0, 0)                   'mouse position declaration

    Private Sub MainWindow_PreviewMouseDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs) Handles Me.PreviewMouseDown

        ' Only a Path or Border inside an AnimControl counts as a button, so clicks on other parts
        ' of the control pass through.
        If TypeOf e.Source Is AnimControl.AnimControl And (TypeOf e.OriginalSource Is Shapes.Path Or TypeOf e.OriginalSource Is Controls.Border) Then
            Dim o, tg

            If TypeOf e.OriginalSource Is Shapes.Path = False Then
                o = TryCast(e.OriginalSource, Controls.Border)
            Else
                o = CType(e.OriginalSource, Shapes.Path)
            End If

            ' The resource key is the control's BeginStrb value, looked up from MainCanvas upward.
            ' It must exist, and it is fetched before the tag is checked.
            beg = CType(Me.MainCanvas.FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb), BeginStoryboard)
            ' The tag is read late-bound, so the same line serves both Path and Border. Tags other
            ' than the four below do nothing.
            tg = o.tag

            If tg = "Start" Then
                ' Only Start repoints s. Pausing another control afterwards leaves completion and
                ' progress going to the control last started.
                s = CType(e.Source, AnimControl.AnimControl)
                beg.Storyboard.Begin()

            ElseIf tg = "Pause" Then
                beg.Storyboard.Pause()

            ElseIf tg = "Resume" Then
                beg.Storyboard.Resume()

            ElseIf tg = "Stop" Then
                beg.Storyboard.Stop()

            End If

        End If
    End Sub

    Private Sub st_completed(sender As Object, e As EventArgs)

        ' Writes to whichever control s holds at the moment the storyboard finishes.
        s.AnimComplete = True

    End Sub

    Private Sub st_CurrentTimeInvalidated(ByVal sender As Object, ByVal e As EventArgs)
        Dim clock As Clock = CType(sender, Clock)

        ' CurrentProgress is a nullable Double that is Nothing while the clock is stopped.
        ' Otherwise it runs from 0 to 1 and is copied to the control.
        If clock.CurrentProgress IsNot Nothing Then
            s.Progress = CType(clock.CurrentProgress, Double)
        End If
    End Sub

    Private Sub MainWindow_PreviewMouseUp(ByVal sender As Object, ByVal e As MouseButtonEventArgs) Handles Me.PreviewMouseUp

        Dim beg As BeginStoryboard

        ' A mouse-up on a Grid is ignored. Releasing the Thumb of an AnimControl copies the
        ' control's Speed into SpeedRatio; other thumbs (scroll bars) are ignored.
        If TypeOf e.OriginalSource Is Grid Then

        ElseIf TypeOf e.OriginalSource Is Primitives.Thumb And TypeOf e.Source Is AnimControl.AnimControl Then

            ' This local beg hides the field, so Pause, Resume and Stop keep using the storyboard
            ' from the last mouse-down.
            beg = CType(MainCanvas.FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb), BeginStoryboard)
            beg.Storyboard.SpeedRatio = CType(e.Source, AnimControl.AnimControl).Speed

        Else
            Exit Sub
        End If
    End Sub

    Private Sub Next_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Next1.Click
        ' Next1 is disabled at stage 11, so a click never raises stg above 11.
        stg = stg + 1
        HelpStages()

    End Sub

    Private Sub HelpStages()
        ' Every stage change closes the help popup, because its content belongs to the page being
        ' left.
        SourceHelpCanvas1F1.IsOpen = False

        ' Example: stg = 4 selects "4", which shows SourceCanvas4 and hides SourceCanvas3 and
        ' SourceCanvas5.
        Dim stgstring As String = stage(stg)

        If stgstring = "0" Then

            ' Deselecting lets the same topic fire SelectedItemChanged again later. The change
            ' this causes arrives with a Nothing value, and the tree handler ignores it.
            Dim SourceTreeViewItem = CType(SourceTreeView.SelectedItem, TreeViewItem)

            If SourceTreeViewItem IsNot Nothing Then
                SourceTreeViewItem.IsSelected = False
            End If

            SourceCanvas0.Visibility = Windows.Visibility.Visible
            SourceCanvas1.Visibility = Windows.Visibility.Hidden
            ' Stage 0 is the first page, so only forward is allowed.
            Prev1.IsEnabled = False
            Next1.IsEnabled = True

        ElseIf stgstring = "1" Then
            SourceCanvas0.Visibility = Windows.Visibility.Hidden
            SourceCanvas1.Visibility = Windows.Visibility.Visible
            SourceCanvas2.Visibility = Windows.Visibility.Hidden
            SourceCanvas3.Visibility = Windows.Visibility.Hidden
            SourceCanvas4.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "2" Then
            SourceCanvas1.Visibility = Windows.Visibility.Hidden
            SourceCanvas2.Visibility = Windows.Visibility.Visible
            SourceCanvas3.Visibility = Windows.Visibility.Hidden
            SourceCanvas4.Visibility = Windows.Visibility.Hidden
            ' These two elements are hidden each time stage 2 is entered, whatever earlier
            ' interaction showed them.
            Light2.Visibility = Windows.Visibility.Hidden
            Beam2.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "3" Then
            SourceCanvas1.Visibility = Windows.Visibility.Hidden
            SourceCanvas2.Visibility = Windows.Visibility.Hidden
            SourceCanvas3.Visibility = Windows.Visibility.Visible
            SourceCanvas4.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "4" Then

            SourceCanvas3.Visibility = Windows.Visibility.Hidden
            SourceCanvas4.Visibility = Windows.Visibility.Visible
            SourceCanvas5.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "5" Then

            SourceCanvas4.Visibility = Windows.Visibility.Hidden
            SourceCanvas6.Visibility = Windows.Visibility.Hidden
            SourceCanvas5.Visibility = Windows.Visibility.Visible
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "6" Then

            SourceCanvas5.Visibility = Windows.Visibility.Hidden
            SourceCanvas7.Visibility = Windows.Visibility.Hidden
            SourceCanvas6.Visibility = Windows.Visibility.Visible
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "7" Then

            SourceCanvas7.Visibility = Windows.Visibility.Visible
            SourceCanvas6.Visibility = Windows.Visibility.Hidden
            SourceCanvas8.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "8" Then

            SourceCanvas8.Visibility = Windows.Visibility.Visible
            SourceCanvas7.Visibility = Windows.Visibility.Hidden
            SourceCanvas9.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "9" Then

            SourceCanvas9.Visibility = Windows.Visibility.Visible
            SourceCanvas8.Visibility = Windows.Visibility.Hidden
            SourceCanvas10.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "10" Then

            SourceCanvas10.Visibility = Windows.Visibility.Visible
            SourceCanvas9.Visibility = Windows.Visibility.Hidden
            SourceCanvas11.Visibility = Windows.Visibility.Hidden

            ' The bs10 storyboard restarts from the beginning every time stage 10 is entered,
            ' including a re-entry through a wheel notch that leaves stg unchanged.
            Dim beg1 As BeginStoryboard = CType(Me.FindResource("bs10"), BeginStoryboard)
            beg1.Storyboard.Begin()
            Prev1.IsEnabled = True
            Next1.IsEnabled = True

        ElseIf stgstring = "11" Then

            SourceCanvas11.Visibility = Windows.Visibility.Visible
            SourceCanvas10.Visibility = Windows.Visibility.Hidden
            Prev1.IsEnabled = True
            ' Stage 11 is the last page, so Next is disabled and Space and the wheel stop
            ' advancing.
            Next1.IsEnabled = False

        End If
    End Sub
    ''' <summary>
    ''' Displays the previous help stage.
    ''' </summary>
    Private Sub Prev_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Prev1.Click
        ' Prev1 is disabled at stage 0, so stg never goes below 0 from this button.
        stg = stg - 1
        HelpStages()
    End Sub

    ''' <summary>
    ''' Activates the next help stage if SPACE is pressed.
    ''' </summary>
    Private Sub MainWindow_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Checking Next1.IsEnabled keeps Space from pushing stg past the last stage.
        If e.Key = Key.Space Then

            If Next1.IsEnabled = True Then
                Next_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub MainWindow_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded

        Prev1.IsEnabled = False
        HelpStages()

    End Sub

    ''' <summary>
    ''' Activates Browse Back help page when SHIFT-SPACE are pressed.
    ''' </summary>
    Private Sub MainWindow_PreviewKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.PreviewKeyDown

        ' Only the left Shift key is checked.
        If (Keyboard.IsKeyDown(Key.LeftShift) And Keyboard.IsKeyDown(Key.Space)) Then

            If Prev1.IsEnabled = True Then
                Prev_Click(sender, e)

            End If

            ' The key is marked handled even when Prev is disabled. This stops the bubbling
            ' KeyDown handler from also treating the Space as Next.
            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Activates the Home button.
    ''' </summary>
    Private Sub Home_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Home.Click
        SourceCanvas1.Visibility = Windows.Visibility.Hidden
        SourceCanvas2.Visibility = Windows.Visibility.Hidden
        SourceCanvas3.Visibility = Windows.Visibility.Hidden
        SourceCanvas4.Visibility = Windows.Visibility.Hidden
        SourceCanvas5.Visibility = Windows.Visibility.Hidden
        SourceCanvas6.Visibility = Windows.Visibility.Hidden
        SourceCanvas7.Visibility = Windows.Visibility.Hidden
        SourceCanvas8.Visibility = Windows.Visibility.Hidden
        SourceCanvas9.Visibility = Windows.Visibility.Hidden
        SourceCanvas10.Visibility = Windows.Visibility.Hidden
        SourceCanvas11.Visibility = Windows.Visibility.Hidden
        ' All pages except SourceCanvas0 were hidden above because stage 0 itself hides only
        ' SourceCanvas1. This allows a return home from any stage.
        stg = 0
        HelpStages()

    End Sub


    Private Sub SourceTreeView_SelectedItemChanged(ByVal sender As Object, ByVal e As RoutedPropertyChangedEventArgs(Of Object)) Handles SourceTreeView.SelectedItemChanged
        Dim SourceTreeViewItem = CType(e.NewValue, TreeViewItem)

        If SourceTreeViewItem Is Nothing Then
            Exit Sub
        Else
            ' The header must be text of at least three characters. Its first three letters pick
            ' the stage; for example, a header starting with "Xen" gives stg = 4.
            Dim stageString As String = CStr(SourceTreeViewItem.Header).Substring(0, 3)

            If stageString = "Hal" Then
                stg = 1
            ElseIf stageString = "Lam" Then

                stg = 2
            ElseIf stageString = "Deu" Then

                stg = 3
            ElseIf stageString = "Xen" Then

                stg = 4
            ElseIf stageString = "Mec" Then
                ' This topic has no page of its own, so nothing changes.
                Exit Sub
            ElseIf stageString = "Las" Then

                stg = 5
            ElseIf stageString = "Pum" Then
                stg = 6
            ElseIf stageString = "Spo" Then
                stg = 7
            ElseIf stageString = "Sti" Then
                stg = 8
            ElseIf stageString = "Abs" Then
                stg = 9

            ElseIf stageString = "Ene" Then

                stg = 10
            ElseIf stageString = "Con" Then

                stg = 11
            End If

            ' A topic may lie far from the page shown, and only stages 0 and 1 set SourceCanvas0, so
            ' every page is hidden here before jumping to a topic.
            For Each page As UIElement In {SourceCanvas1, SourceCanvas2, SourceCanvas3, SourceCanvas4, SourceCanvas5, SourceCanvas6, SourceCanvas7, SourceCanvas8, SourceCanvas9, SourceCanvas10, SourceCanvas11}
                ' A prefix that matches none of the topics leaves stg as it was, so the current
                ' page is hidden here and then shown again.
                page.Visibility = Windows.Visibility.Hidden
            Next
            SourceCanvas0.Visibility = Windows.Visibility.Hidden
            HelpStages()
        End If

    End Sub


    Private Sub SourceHelp_MouseWheel(sender As Object, e As MouseWheelEventArgs) Handles Me.MouseWheel


        ' Only a single notch of exactly -120 or 120 moves the page, one stage a notch.
        If e.Delta = -120 And Next1.IsEnabled = True Then
            ' A notch toward the user (negative delta) moves forward and one away moves back.
            ' HelpStages runs even when stg did not change.
            stg = stg + 1
        End If

        If e.Delta = 120 And Prev1.IsEnabled = True Then
            stg = stg - 1
        End If

        HelpStages()

    End Sub

    Private Sub DetectorHelp_MouseWheel(sender As Object, e As MouseWheelEventArgs)

        ' Applies the same notch rule as SourceHelp_MouseWheel.
        If e.Delta = -120 And Next1.IsEnabled = True Then
            stg = stg + 1
        End If

        If e.Delta = 120 And Prev1.IsEnabled = True Then
            stg = stg - 1
        End If

        HelpStages()
    End Sub
    Private Sub SourceHelpCanvas1F1_MouseDown(ByVal sender As System.Object, ByVal e As MouseButtonEventArgs) Handles SourceHelpCanvas1F1.MouseDown
        ' Drag start: MouseMove keeps this point of the popup under the pointer. The capture spans
        ' the popup's subtree, so X still gets its own mouse-up.
        MousePosition = e.GetPosition(SourceHelpCanvas1F1.Child)
        ' The point is taken relative to the popup's child, so the grab offset survives the move.
        ' For example, grabbing at (20,10) and then moving to (300,200) over g1 gives offsets
        ' (280,190).
        Mouse.Capture(SourceHelpCanvas1F1.Child, CaptureMode.SubTree)
        isDragging = True
    End Sub

    Private Sub SourceHelpCanvas1F1_MouseMove(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles SourceHelpCanvas1F1.MouseMove

        If isDragging Then
            ' Positions are taken relative to g1, so the popup offsets are measured from that
            ' element.
            CurrentPosition = e.GetPosition(g1)

            CType(sender, Primitives.Popup).HorizontalOffset = CurrentPosition.X - MousePosition.X
            CType(sender, Primitives.Popup).VerticalOffset = CurrentPosition.Y - MousePosition.Y
        End If

    End Sub

    Private Sub SourceHelpCanvas1F1_MouseUp(ByVal sender As System.Object, ByVal e As MouseButtonEventArgs) Handles SourceHelpCanvas1F1.MouseUp
        ' Releasing the capture ends the drag begun on mouse-down. Without it, later clicks
        ' elsewhere would still go to the popup.
        SourceHelpCanvas1F1.Child.ReleaseMouseCapture()
        isDragging = False
    End Sub

    Private Sub CloseSourceHelpCanvas1F1_MouseUp(ByVal sender As System.Object, ByVal e As MouseButtonEventArgs) Handles CloseSourceHelpCanvas1F1.MouseUp
        SourceHelpCanvas1F1.IsOpen = False
    End Sub

    Private Sub SourceCanvas1Help_MouseUp(ByVal sender As System.Object, ByVal e As MouseButtonEventArgs) Handles SourceCanvas1Help.MouseUp, SourceCanvas3Help.MouseUp, SourceCanvas4Help.MouseUp, SourceCanvas5Help.MouseUp, SourceCanvas6Help.MouseUp, SourceCanvas7Help.MouseUp, SourceCanvas8Help.MouseUp, SourceCanvas9Help.MouseUp, SourceCanvas10Help.MouseUp, SourceCanvas11Help.MouseUp

        ' The sender's Name is used as the XML element name. SourceHelp.xml therefore needs an
        ' element named after each TextBlock listed in the Handles clause.
        Dim helpName = CType(sender, TextBlock).Name
        SelectHelpDoc(helpName)
        ' The popup is opened only after its document has been rebuilt.
        SourceHelpCanvas1F1.IsOpen = True

    End Sub

    Private Sub SelectHelpDoc(ByVal nam As String)

        ' The first two children of the grid are kept. Index 2 is the viewer added by the previous
        ' call, so the grid never holds more than one document viewer.
        If SrcHelpGrid1.Children.Count > 2 Then
            SrcHelpGrid1.Children.RemoveAt(2)
        End If

        Dim docScroll As New FlowDocumentScrollViewer
        Dim docFlow As New FlowDocument
        docScroll.Margin = New Thickness(10)

        docScroll.VerticalAlignment = VerticalAlignment.Top
        docScroll.VerticalScrollBarVisibility = ScrollBarVisibility.Auto

        docFlow.FontFamily = New FontFamily("Times New Roman")
        docFlow.PagePadding = New Thickness(0)
        docFlow.MinPageWidth = 550
        docFlow.MinPageHeight = 200
        docScroll.Document = docFlow
        SrcHelpGrid1.Children.Add(docScroll)

        Dim panel As Paragraph

        Dim listparagraph As New List(Of Paragraph)
        Dim xtr As XmlReader
        ' The relative file name is resolved against the current working directory. With no
        ' XmlResolver, external references in the file are not fetched.
        xtr = New XmlTextReader("SourceHelp.xml") With {.XmlResolver = Nothing}


        While xtr.Read()

            If xtr.NodeType = XmlNodeType.Element Then

                ' On the first element node the reader jumps straight to the element named nam.
                ' That element must exist and carry the paragraph count as its first attribute.
                xtr.ReadToFollowing(nam)
                Dim numPar1 As String = xtr.GetAttribute(0)
                ' For example, a count of "3" produces three paragraphs, and the third one ends
                ' the reading.
                Dim numPar As Int16 = CShort(numPar1)

                For j As Int16 = 1 To numPar

                    panel = New Paragraph
                    listparagraph.Add(panel)
                    ' Each Paragraph element supplies, by attribute position, the color (0), font
                    ' weight (1), TextAlignment as a number (2) and font size (3).
                    xtr.ReadToFollowing("Paragraph")
                    Dim numLine As String = xtr.GetAttribute(0)

                    listparagraph(j - 1).Foreground = New SolidColorBrush(ColorConverter.ConvertFromString(numLine))
                    listparagraph(j - 1).TextAlignment = CInt(xtr.GetAttribute(2))
                    listparagraph(j - 1).FontSize = CDbl(xtr.GetAttribute(3))
                    listparagraph(j - 1).FontWeight = New FontWeightConverter().ConvertFromString(xtr.GetAttribute(1))
                    listparagraph(j - 1).Margin = New Thickness(0)
                    listparagraph(j - 1).TextIndent = 3
                    listparagraph(j - 1).LineStackingStrategy = LineStackingStrategy.MaxHeight
                    listparagraph(j - 1).LineHeight = 18

                    ' ReadInnerXml returns the element's content with any markup as plain text and
                    ' moves past the element. This lets the next ReadToFollowing find the
                    ' following Paragraph.
                    Dim txt As String = xtr.ReadInnerXml().ToString
                    txt = Replace(txt, vbCrLf, " ")

                    listparagraph(j - 1).Inlines.Add(txt)

                    ' The integer is compared with the count string by late-bound conversion. The
                    ' last paragraph's text is also shown in Ref.
                    If j = numPar1 Then
                        Ref.Text = txt
                        txt = ""
                        listparagraph(j - 1).Inlines.Add(txt)
                        docFlow.Blocks.Add(listparagraph(j - 1))
                        ' Leaving the While after the last paragraph stops the reader from
                        ' searching for nam again further on in the file.
                        Exit While
                    Else
                        docFlow.Blocks.Add(listparagraph(j - 1))
                    End If

                Next

                docScroll.Document = docFlow

            End If
        End While
        ' The file is reopened on every call, so edits to SourceHelp.xml appear the next time a
        ' help item is clicked.
        xtr.Close()
    End Sub

End Class
