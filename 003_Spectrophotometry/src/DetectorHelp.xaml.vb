' Drives a stepped help window on light detectors with six stages, each shown as one canvas.
' Stages are reached by the Next and Prev buttons, Space and Shift+Space, the mouse wheel, Home,
' or a topic picked in the tree. Every route changes the stage number stg and then calls
' HelpStages, which shows and hides canvases and enables the buttons so that stg stays within 0 to
' 5. Animation controls on the canvases start, pause, resume and stop storyboards found by key in
' the MainCanvas resources. The field s ties the last started control to storyboard progress and
' completion. Help text is read from DetectorHelp.xml into a draggable popup, opened by F1 or by
' clicking a canvas's help text.
Imports System.Xml
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Markup
Imports System.Windows.Media.Animation
Imports System.IO
Imports System.Windows.Threading
Partial Public Class DetectorHelp
    Inherits System.Windows.Window

    ''' <summary>
    ''' Maps stg to a stage. The entries are numbers stored as strings and are compared with the
    ''' numeric cases in HelpStages, so entry k is stage k.
    ''' </summary>
    Dim stage() As String = {0, 1, 2, 3, 4, 5}
    ''' <summary>
    ''' Current stage, from 0 (the overview) to 5. It is used both as the index into stage and as
    ''' the Choose index for F1 help.
    ''' </summary>
    Dim stg As Double = 0
    Dim beg As New BeginStoryboard
    ''' <summary>
    ''' Point grabbed inside the popup's child at drag start, in the child's own coordinates.
    ''' </summary>
    Dim MousePosition As New Point
    Dim CurrentPosition As New Point
#Region "Animation Code"
    ''' <summary>
    ''' Handles the buttons inside an AnimControl. The click must come from a Path or Border within
    ''' it, and that part's Tag names the command. The control's BeginStrb is the resource key of
    ''' its BeginStoryboard in MainCanvas, so each control drives its own storyboard.
    ''' </summary>
    Private Sub MainWindow_PreviewMouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.PreviewMouseDown
        If TypeOf e.Source Is AnimControl.AnimControl And (TypeOf e.OriginalSource Is Shapes.Path Or TypeOf e.OriginalSource Is Border) Then
            Dim o As Object
            If TryCast(e.OriginalSource, Shapes.Path) Is Nothing Then
                o = TryCast(e.OriginalSource, Border)
            Else
                o = CType(e.OriginalSource, Shapes.Path)
            End If
            beg = MainCanvas.FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb)
            Select Case o.tag
                Case "Start"
                    ' Only Start records the control in s, so progress and completion always go to
                    ' the control started last, even if another control is paused or stopped
                    ' afterwards.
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
    ''' Marks the control held in s as finished; s is set only by a Start press.
    ''' </summary>
    Private Sub st_completed(ByVal sender As Object, ByVal e As System.EventArgs)
        s.AnimComplete = True
    End Sub

    ''' <summary>
    ''' CurrentProgress is the fraction of the current iteration done, from 0 to 1. It has no value
    ''' while the clock is stopped, and the control's progress is then left as it was.
    ''' </summary>
    Private Sub st_CurrentTimeInvalidated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim c As Clock = CType(sender, Clock)
        If c.CurrentProgress.HasValue Then
            s.Progress = CDbl(c.CurrentProgress)
        End If
    End Sub

    ''' <summary>
    ''' A mouse-up on a Thumb inside an AnimControl applies the control's Speed as its storyboard's
    ''' SpeedRatio; a Speed of 2 plays it twice as fast. Presses on a Grid, and anything else, are
    ''' ignored.
    ''' </summary>
    Private Sub MainWindow_PreviewMouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.PreviewMouseUp
        If TypeOf e.OriginalSource Is Grid Then
        ElseIf TypeOf e.OriginalSource Is Primitives.Thumb And TypeOf e.Source Is AnimControl.AnimControl Then
            Dim beg1 As BeginStoryboard = MainCanvas.FindResource(CType(e.Source, AnimControl.AnimControl).BeginStrb)
            beg1.Storyboard.SpeedRatio = CType(e.Source, AnimControl.AnimControl).Speed
        Else
        End If
    End Sub

    Private Sub MainWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown
        If (e.Key = Key.F1) AndAlso stg > 0 Then
            ' The section is that of the canvas the stage shows (see HelpStages): stage 1 gives
            ' "DetectorCanvas3Help". Stage 0 is the overview and has no F1 help.
            Dim f1 As String = "DetectorCanvas" + LTrim(Choose(stg, 3, 1, 2, 4, 5)) + "Help"
            SelectHelpDoc(f1)
            DetectorHelpCanvas1F1.IsOpen = True
        End If
        ' Space steps forward only while Next is enabled, which keeps stg from passing 5.
        If e.Key = Key.Space Then
            If Next1.IsEnabled Then
                Next_Click(sender, e)
            End If
        End If
    End Sub



#End Region
    Public Sub New()
        ' Initialize component
        InitializeComponent()
        ' Fills DataGrid1 with each electrode's potential: the cathode at 0 V, the dynodes in 90 V
        ' steps (Dynode 4 at 360), and the anode at 900 V, so each of the ten gaps is 90 V.
        Dim Items As New List(Of Potentials)
        Items.Add(New Potentials("Cathode", "0 V"))
        Items.Add(New Potentials("Dynode 1", 90))
        Items.Add(New Potentials("Dynode 2", 180))
        Items.Add(New Potentials("Dynode 3", 270))
        Items.Add(New Potentials("Dynode 4", 360))
        Items.Add(New Potentials("Dynode 5", 450))
        Items.Add(New Potentials("Dynode 6", 540))
        Items.Add(New Potentials("Dynode 7", 630))
        Items.Add(New Potentials("Dynode 8", 720))
        Items.Add(New Potentials("Dynode 9", 810))
        Items.Add(New Potentials("Anode", "900 V"))
        Me.DataGrid1.ItemsSource = Items
        ' Opens on stage 0, the overview.
        HelpStages()
    End Sub

    ''' <summary>
    ''' The button is disabled at stage 5, so stg stops there.
    ''' </summary>
    Private Sub Next_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Next1.Click
        stg += 1
        HelpStages()
    End Sub


    ''' <summary>
    ''' Applies stg by closing the help popup, showing the stage's canvas, and setting Prev (off at
    ''' 0) and Next (off at 5). Stages 1 to 5 show canvases 3, 1, 2, 4 and 5. Each case hides only
    ''' the canvases a one-step move can leave visible, so callers that jump must hide the rest
    ''' first, as Home and the tree handler do.
    ''' </summary>
    Private Sub HelpStages()
        DetectorHelpCanvas1F1.IsOpen = False
        Select Case stage(stg)
            Case 0
                ' Clearing the tree selection lets the same topic be picked again. The change
                ' event this raises carries no new item and returns early.
                Dim item As TreeViewItem = CType(SourceTreeView.SelectedItem, TreeViewItem)
                If item IsNot Nothing Then item.IsSelected = False
                DetectorCanvas0.Visibility = Windows.Visibility.Visible
                DetectorCanvas1.Visibility = Windows.Visibility.Hidden
                DetectorCanvas2.Visibility = Windows.Visibility.Hidden
                DetectorCanvas3.Visibility = Windows.Visibility.Hidden
                DetectorCanvas4.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = False
                Next1.IsEnabled = True

            Case 1
                DetectorCanvas0.Visibility = Windows.Visibility.Hidden
                DetectorCanvas1.Visibility = Windows.Visibility.Hidden
                DetectorCanvas2.Visibility = Windows.Visibility.Hidden
                DetectorCanvas3.Visibility = Windows.Visibility.Visible
                DetectorCanvas4.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 2
                DetectorCanvas1.Visibility = Windows.Visibility.Visible
                DetectorCanvas2.Visibility = Windows.Visibility.Hidden
                DetectorCanvas3.Visibility = Windows.Visibility.Hidden
                DetectorCanvas4.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 3
                DetectorCanvas1.Visibility = Windows.Visibility.Hidden
                DetectorCanvas2.Visibility = Windows.Visibility.Visible
                DetectorCanvas3.Visibility = Windows.Visibility.Hidden
                DetectorCanvas4.Visibility = Windows.Visibility.Hidden
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 4
                DetectorCanvas5.Visibility = Windows.Visibility.Hidden
                DetectorCanvas2.Visibility = Windows.Visibility.Hidden
                DetectorCanvas3.Visibility = Windows.Visibility.Hidden
                DetectorCanvas4.Visibility = Windows.Visibility.Visible
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 5
                DetectorCanvas4.Visibility = Windows.Visibility.Hidden
                DetectorCanvas5.Visibility = Windows.Visibility.Visible
                Prev.IsEnabled = True
                Next1.IsEnabled = False
        End Select
    End Sub
    Private Sub Prev_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Prev.Click
        stg -= 1
        HelpStages()
    End Sub
    ''' <summary>
    ''' Shift+Space steps back. Marking the key handled in this tunneling event stops the bubbling
    ''' KeyDown from also treating Space as Next, even at stage 0, where nothing happens.
    ''' </summary>
    Private Sub MainWindow_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles MyBase.PreviewKeyDown
        If Input.Keyboard.IsKeyDown(Key.LeftShift) And Input.Keyboard.IsKeyDown(Key.Space) Then
            If Prev.IsEnabled Then
                Prev_Click(sender, e)
            End If
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Hides every stage canvas before returning to stage 0, since case 0 hides only canvases 1 to
    ''' 4 and Home can be pressed on stage 5.
    ''' </summary>
    Private Sub Home_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Home.Click
        DetectorCanvas1.Visibility = Windows.Visibility.Hidden
        DetectorCanvas2.Visibility = Windows.Visibility.Hidden
        DetectorCanvas3.Visibility = Windows.Visibility.Hidden
        DetectorCanvas4.Visibility = Windows.Visibility.Hidden
        DetectorCanvas5.Visibility = Windows.Visibility.Hidden
        stg = 0
        HelpStages()
    End Sub

    ''' <summary>
    ''' Jumps straight to the stage of the picked topic. A header that matches no case leaves stg
    ''' unchanged, but the pages are still hidden and the current stage is redrawn.
    ''' </summary>
    Private Sub SourceTreeView_SelectedItemChanged(ByVal sender As Object, ByVal e As System.Windows.RoutedPropertyChangedEventArgs(Of Object)) Handles SourceTreeView.SelectedItemChanged
        Dim item As TreeViewItem = CType(e.NewValue, TreeViewItem)
        ' A deselection, such as stage 0 clearing the tree, gives Nothing, and stg must not change
        ' then.
        If item Is Nothing Then Return
        Select Case CStr(item.Header)
            Case "Photo Tube"
                stg = 1
            Case "Photomultiplier (photon reponse)"
                stg = 2
            Case "Photomultiplier (steady reponse)"
                stg = 3
            Case "Photodiode"
                stg = 4
            Case "Photodiode Array"
                stg = 5
        End Select
        ' A topic may lie far from the page shown, and each stage hides only some of the others.
        For Each page As UIElement In {DetectorCanvas1, DetectorCanvas2, DetectorCanvas3, DetectorCanvas4, DetectorCanvas5}
            page.Visibility = Windows.Visibility.Hidden
        Next
        ' Only stage 1 hides the overview canvas, so it is hidden here for a jump to stages 2 to 5.
        DetectorCanvas0.Visibility = Windows.Visibility.Hidden
        HelpStages()
    End Sub

    ''' <summary>
    ''' One notch down (delta -120) moves forward and one notch up (+120) moves back, each only if
    ''' the matching button is enabled. Any other delta changes nothing but still redraws the stage
    ''' and closes the popup.
    ''' </summary>
    Private Sub DetectorHelp_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Input.MouseWheelEventArgs) Handles MyBase.MouseWheel
        If e.Delta = -120 And Next1.IsEnabled Then stg += 1
        If e.Delta = 120 And Prev.IsEnabled Then stg -= 1
        HelpStages()
    End Sub

#Region "Drag Pane"
    Private Sub DetectorHelpCanvas1F1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles DetectorHelpCanvas1F1.MouseDown
        ' Drag start: MouseMove keeps this point of the popup under the cursor. The capture spans
        ' the popup's subtree, so X still gets its own mouse-up.
        MousePosition = e.GetPosition(DetectorHelpCanvas1F1.Child)
        Mouse.Capture(DetectorHelpCanvas1F1.Child, CaptureMode.SubTree)
        isDragging = True
    End Sub

    Private Sub DetectorHelpCanvas1F1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles DetectorHelpCanvas1F1.MouseMove
        If isDragging Then
            ' Offset is the cursor position in g1 minus the grab point: grabbing at (20, 10) with
            ' the cursor at (300, 200) gives offsets of (280, 190).
            CurrentPosition = e.GetPosition(g1)
            CType(sender, System.Windows.Controls.Primitives.Popup).HorizontalOffset = CurrentPosition.X - MousePosition.X
            CType(sender, System.Windows.Controls.Primitives.Popup).VerticalOffset = CurrentPosition.Y - MousePosition.Y
        End If
    End Sub

    Private Sub DetectorHelpCanvas1F1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles DetectorHelpCanvas1F1.MouseUp
        ' Ends the drag by releasing the capture taken on mouse-down.
        DetectorHelpCanvas1F1.Child.ReleaseMouseCapture()
        isDragging = False
    End Sub

    Private Sub CloseDetectorHelpCanvas1F1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles CloseDetectorHelpCanvas1F1.MouseUp
        DetectorHelpCanvas1F1.IsOpen = False
    End Sub
#End Region

    Private Sub DetectorCanvas1Help_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles DetectorCanvas1Help.MouseUp, DetectorCanvas2Help.MouseUp, DetectorCanvas3Help.MouseUp, DetectorCanvas4Help.MouseUp, DetectorCanvas5Help.MouseUp
        ' The help text's Name is the element looked up in DetectorHelp.xml, the same names that
        ' F1 builds. The local s hides the field s here.
        Dim s As String = CType(sender, TextBlock).Name
        SelectHelpDoc(s)
        DetectorHelpCanvas1F1.IsOpen = True
    End Sub

    ''' <summary>
    ''' Rebuilds the popup's help from the element named nam in DetectorHelp.xml. Its first
    ''' attribute gives the paragraph count, and each following Paragraph element becomes one
    ''' paragraph of a new flow document.
    ''' </summary>
    Private Sub SelectHelpDoc(ByVal nam As String)
        ' The grid's first two children stay. A third child is the viewer from the previous call,
        ' and removing it leaves only one viewer showing.
        If DetHelpGrid1.Children.Count > 2 Then DetHelpGrid1.Children.RemoveAt(2)
        Dim myFDSV As New FlowDocumentScrollViewer
        Dim myflowDoc As New FlowDocument
        myFDSV.VerticalAlignment = VerticalAlignment.Top
        myFDSV.VerticalScrollBarVisibility = ScrollBarVisibility.Auto
        myflowDoc.FontFamily = New System.Windows.Media.FontFamily("Times New Roman")
        myFDSV.Document = myflowDoc
        DetHelpGrid1.Children.Add(myFDSV)

        Dim my_paragraphs As List(Of Paragraph) = New List(Of Paragraph)
        ' The file is read afresh from a relative path on every call. XmlResolver = Nothing keeps
        ' the reader from fetching external resources the file refers to.
        Dim reader As XmlReader = New XmlTextReader("DetectorHelp.xml") With {.XmlResolver = Nothing}
        While (reader.Read())
            If (reader.NodeType = XmlNodeType.Element) Then
                reader.ReadToFollowing(nam)
                ' Attributes are read by position, so their order in the file matters.
                Dim Paragraphs As String = reader.GetAttribute(0)
                For i As Int16 = 1 To CType(Paragraphs, Short)
                    ' Development of paragraphs
                    Dim myparagraph As Paragraph = New Paragraph
                    my_paragraphs.Add(myparagraph)
                    reader.ReadToFollowing("Paragraph")
                    ' Paragraph attributes in order are colour, font weight, alignment as a
                    ' TextAlignment number, and font size. For example, "Blue", "Bold", "2", "14"
                    ' gives a blue, bold, centred paragraph of size 14.
                    Dim FirstDescription As String = reader.GetAttribute(0)
                    my_paragraphs.Item(i - 1).Foreground = New SolidColorBrush(CType(ColorConverter.ConvertFromString(FirstDescription), Color))
                    my_paragraphs.Item(i - 1).TextAlignment = CInt(reader.GetAttribute(2))
                    my_paragraphs.Item(i - 1).FontSize = CDbl(reader.GetAttribute(3))
                    my_paragraphs.Item(i - 1).FontWeight = CType((New FontWeightConverter).ConvertFromString(reader.GetAttribute(1)), FontWeight)
                    my_paragraphs.Item(i - 1).Margin = New Thickness(0)
                    my_paragraphs.Item(i - 1).TextIndent = 3
                    my_paragraphs.Item(i - 1).LineStackingStrategy = LineStackingStrategy.MaxHeight
                    my_paragraphs.Item(i - 1).LineHeight = 18

                    ' ReadInnerXml returns the element's content as raw text, markup included, and
                    ' moves the reader past the element. Line breaks become spaces so the document
                    ' can reflow the text.
                    Dim text As String = reader.ReadInnerXml().ToString()
                    text = Replace(text, vbCrLf, " ")
                    my_paragraphs.Item(i - 1).Inlines.Add(text)

                    ' After the last paragraph its text is also copied into Ref and the loop
                    ' ends, so the read stops there. The viewer already holds myflowDoc from
                    ' earlier, so the added blocks still appear.
                    If i = Paragraphs Then
                        Ref.Text = text
                        text = ""
                        my_paragraphs.Item(i - 1).Inlines.Add(text)
                        myflowDoc.Blocks.Add(my_paragraphs.Item(i - 1))
                        Exit While
                    End If
                    myflowDoc.Blocks.Add(my_paragraphs.Item(i - 1))
                Next i
                ' Reached only with a count of zero, because the last paragraph leaves through
                ' Exit While. The outer loop then searches for the next element of that name.
                myFDSV.Document = myflowDoc
            End If
        End While
        reader.Close()
    End Sub
End Class
