' Runs a five-step tutorial on slit width in a WPF window. A stage counter picks which SlitCanvas
' panel is shown. The Next and Prev buttons, Space and Shift+Space, the Home button and the tree
' view each change that counter and then call HelpStages to redraw. SelectHelpDoc loads help text
' from SlitHelp.xml into a popup that can be dragged, either for the current stage or for a
' clicked TextBlock. Window-level preview mouse handlers turn clicks on AnimControl parts into
' storyboard commands, and the clock handlers write progress and completion back to the control
' that was last started.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Public Class SlitHelp
    Private stage() As String = {0, 1, 2, 3, 4} 'стадии обучения. равно индексу в TreeView
    Private stg As Double = 0 'индекс structs(индекса TreeView)
    ''' <summary>
    ''' Set when the help popup is pressed and cleared on its mouse-up, so MouseMove moves the popup
    ''' only between those two events.
    ''' </summary>
    Dim isDragging As Boolean
    Dim MousePosition, CurrentPosition As Point 'для проги перемещения PopUp
    ''' <summary>
    ''' Replaced on each mouse-down over an AnimControl with the BeginStoryboard found under that
    ''' control's BeginStrb key.
    ''' </summary>
    Dim beg As New BeginStoryboard
    ''' <summary>
    ''' The AnimControl whose storyboard was last started, and so the control that st_completed and
    ''' st_CurrentTimeInvalidated update.
    ''' </summary>
    Dim s As AnimControl.AnimControl

    Public Sub New()
        InitializeComponent()
        AddHandler SlitHelpCanvas1F1.MouseDown, AddressOf SlitHelpCanvas1F1_MouseDown
    End Sub

    Private Sub MainWindow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown 'вызов помощи
        If e.Key = Key.F1 Then 'вызов Help по F1
            ' The name is built from the stage number, so stage 2 gives "SlitCanvas2Help". This
            ' matches the TextBlock names that SlitCanvas1Help_MouseUp passes, so F1 and a click
            ' on a stage's help text open the same XML section.
            Dim H As String = "SlitCanvas" & LTrim(stg) & "Help"
            SelectHelpDoc(H)
            SlitHelpCanvas1F1.IsOpen = True
        End If
        If e.Key = Key.Space Then
            ' Space advances only while Next1 is enabled, so at the last stage it does nothing.
            If Next1.IsEnabled = True Then Next1_Click(sender, e)
        End If
    End Sub
    'Обработка событий при нажатии кнопок Шаг и Шаг назад
    Private Sub Next1_Click(sender As Object, e As RoutedEventArgs) Handles Next1.Click
        stg += 1
        HelpStages()
    End Sub
    Private Sub MainWindow_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles Me.PreviewKeyDown
        ' PreviewKeyDown runs before KeyDown. Marking Shift+Space handled keeps MainWindow_KeyDown
        ' from seeing the Space and moving forward right after the step back.
        If Keyboard.IsKeyDown(Key.LeftShift) And Keyboard.IsKeyDown(Key.Space) Then
            If Prev.IsEnabled = True Then Prev_Click(sender, e)
            e.Handled = True
        End If
    End Sub

    Private Sub HelpStages()
        ' Any stage change closes the F1 popup, so it never shows help for a stage that is no
        ' longer displayed.
        SlitHelpCanvas1F1.IsOpen = False
        ' Prev is disabled at stage 0 and Next1 at stage 4, and the tree view sets only 1 to 4.
        ' This keeps stg inside the five entries of stage.
        Select Case stage(stg)
            Case 0
                'выделение пункта TreeView. Пустой выбор
                Dim totalitem As TreeViewItem = SourceTreeView.SelectedItem
                ' Clearing the selection raises SelectedItemChanged with no new item, and that
                ' handler exits at once, so this does not loop back here.
                If totalitem IsNot Nothing Then totalitem.IsSelected = False
                SlitCanvas0.Visibility = Visibility.Visible
                SlitCanvas1.Visibility = Visibility.Collapsed
                Prev.IsEnabled = False
                Next1.IsEnabled = True
            Case 1
                SlitCanvas0.Visibility = Visibility.Collapsed
                SlitCanvas1.Visibility = Visibility.Visible
                SlitCanvas2.Visibility = Visibility.Collapsed
                SlitCanvas3.Visibility = Visibility.Collapsed
                SlitCanvas4.Visibility = Visibility.Collapsed
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 2
                SlitCanvas1.Visibility = Visibility.Collapsed
                SlitCanvas2.Visibility = Visibility.Visible
                SlitCanvas3.Visibility = Visibility.Collapsed
                SlitCanvas4.Visibility = Visibility.Collapsed
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 3
                SlitCanvas1.Visibility = Visibility.Collapsed
                SlitCanvas2.Visibility = Visibility.Collapsed
                SlitCanvas3.Visibility = Visibility.Visible
                SlitCanvas4.Visibility = Visibility.Collapsed
                Prev.IsEnabled = True
                Next1.IsEnabled = True
            Case 4
                SlitCanvas1.Visibility = Visibility.Collapsed
                SlitCanvas2.Visibility = Visibility.Collapsed
                SlitCanvas3.Visibility = Visibility.Collapsed
                SlitCanvas4.Visibility = Visibility.Visible
                Prev.IsEnabled = True
                Next1.IsEnabled = False
        End Select
    End Sub
    Private Sub Prev_Click(sender As Object, e As RoutedEventArgs) Handles Prev.Click
        stg -= 1
        HelpStages()
    End Sub

    Private Sub MainWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Both are hidden when the window loads. No code in this class shows them again.
        Bandwidth1.Visibility = Visibility.Collapsed
        EffectiveBandwidth1.Visibility = Visibility.Collapsed
        Prev.IsEnabled = False
        SlitCanvas1.Visibility = Visibility.Visible
        ' stg is still 0 here, so HelpStages shows SlitCanvas0 and hides the SlitCanvas1 made
        ' visible just above.
        HelpStages()
    End Sub
    'Вернуться в начало
    Private Sub Home_Click(sender As Object, e As RoutedEventArgs) Handles Home.Click
        ' Stage 0 collapses only SlitCanvas1, so the other panels are hidden here before the
        ' return to the start.
        SlitCanvas1.Visibility = Visibility.Collapsed
        SlitCanvas2.Visibility = Visibility.Collapsed
        SlitCanvas3.Visibility = Visibility.Collapsed
        SlitCanvas4.Visibility = Visibility.Collapsed
        stg = 0
        HelpStages()
    End Sub
    Private Sub SourceTreeView_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles SourceTreeView.SelectedItemChanged
        Dim totalitem As TreeViewItem = e.NewValue 'выбраный обьект
        If totalitem Is Nothing Then Exit Sub
        ' Items are matched on the first 16 characters of their header. A header that matches no
        ' case leaves stg unchanged, and the current stage is redrawn.
        Select Case CStr(totalitem.Header).Substring(0, 16)
            Case "Effective Bandwi"
                stg = 1
            Case "Slit width = Eff"
                stg = 2
            Case "Slit width = 0.7"
                stg = 3
            Case "Slit width = 0.5"
                stg = 4
        End Select
        ' Only stage 1 hides SlitCanvas0, so it is hidden here for a jump to stages 2 to 4.
        SlitCanvas0.Visibility = Visibility.Collapsed
        HelpStages()
    End Sub

    Private Sub SlitHelpCanvas1F1_MouseDown(sender As Object, e As MouseButtonEventArgs)
        ' Drag start: MouseMove keeps this point of the popup under the cursor. The capture spans
        ' the popup's subtree, so X still gets its own mouse-up.
        MousePosition = e.GetPosition(SlitHelpCanvas1F1.Child)
        Mouse.Capture(SlitHelpCanvas1F1.Child, CaptureMode.SubTree)
        isDragging = True
    End Sub

    Private Sub SlitHelpCanvas1F1_MouseMove(sender As Object, e As MouseEventArgs) Handles SlitHelpCanvas1F1.MouseMove
        If isDragging Then
            ' The offset is the cursor position in g1 minus the point where the popup was grabbed.
            ' A cursor at (300,200) with a grab point of (40,10) gives offsets of (260,190), so
            ' the grabbed point stays under the cursor.
            CurrentPosition = e.GetPosition(g1)
            DirectCast(sender, Primitives.Popup).HorizontalOffset = CurrentPosition.X - MousePosition.X
            DirectCast(sender, Primitives.Popup).VerticalOffset = CurrentPosition.Y - MousePosition.Y
        End If
    End Sub

    Private Sub MainWindow_PreviewMouseDown(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseDown
        ' Only a Path (the slider) or a Border (the thumb) inside an AnimControl counts. Its Tag
        ' chooses the storyboard command.
        If TypeOf (e.Source) Is AnimControl.AnimControl And (TypeOf (e.OriginalSource) Is System.Windows.Shapes.Path Or TypeOf (e.OriginalSource) Is Border) Then

            Dim o
            If TryCast(e.OriginalSource, System.Windows.Shapes.Path) Is Nothing Then
                'Mouse shoot on the Thumb
                o = TryCast(e.OriginalSource, Border)
            Else
                'Mouse shoot on the Slider
                o = DirectCast(e.OriginalSource, System.Windows.Shapes.Path)
            End If

            beg = DirectCast(Me.MainCanvas.FindResource(DirectCast(e.Source, AnimControl.AnimControl).BeginStrb), BeginStoryboard)
            ' o is untyped, so Tag is read late-bound. Any tag other than the four below does
            ' nothing.
            Select Case o.tag
                Case "Start"
                    ' The control is stored only on Start. Later Pause, Resume or Stop clicks do
                    ' not change which control the clock handlers update.
                    s = e.Source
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
    'Событие «Завершен», вызванное storyboard movementStoryboard
    Private Sub st_completed(ByVal sender As Object, ByVal e As EventArgs)
        s.AnimComplete = True
    End Sub
    Private Sub st_CurrentTimeInvalidated(sender As Object, e As EventArgs) 'перемещение slider 
        Dim animClock = DirectCast(sender, Clock) 'текущие значения прогресса
        Dim currentProgress = animClock.CurrentProgress 'текущий прогресс анимации
        ' CurrentProgress runs from 0 to 1. It is skipped when the clock reports no progress, so
        ' Progress keeps its last value.
        If currentProgress.HasValue Then s.Progress = CDbl(animClock.CurrentProgress) 'задаем полю в AnimControl
    End Sub
    Private Sub MainWindow_PreviewMouseUp(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseUp
        If TypeOf (e.OriginalSource) Is Grid Then
            Exit Sub
        End If
        ' When a thumb inside an AnimControl is released, the control's Speed becomes the
        ' storyboard's SpeedRatio. The local beg hides the field and leaves it unchanged.
        If TypeOf (e.OriginalSource) Is Primitives.Thumb And TypeOf (e.Source) Is AnimControl.AnimControl Then
            Dim beg As BeginStoryboard = Me.MainCanvas.FindResource(DirectCast(e.Source, AnimControl.AnimControl).BeginStrb)
            beg.Storyboard.SpeedRatio = (DirectCast(e.Source, AnimControl.AnimControl)).Speed
        End If
    End Sub

    Private Sub SlitHelpCanvas1F1_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles SlitHelpCanvas1F1.MouseUp
        ' Releasing the capture taken on mouse-down stops the popup from getting mouse moves from
        ' outside it.
        SlitHelpCanvas1F1.Child.ReleaseMouseCapture()
        isDragging = False
    End Sub
    Private Sub CloseSlitHelpCanvas1F1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles CloseSlitHelpCanvas1F1.MouseUp
        SlitHelpCanvas1F1.IsOpen = False
    End Sub
    Private Sub SlitCanvas1Help_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles SlitCanvas1Help.MouseUp, SlitCanvas2Help.MouseUp, SlitCanvas3Help.MouseUp, SlitCanvas4Help.MouseUp
        ' The TextBlock's name doubles as the XML element name of its help section.
        Dim Name As String = DirectCast(sender, System.Windows.Controls.TextBlock).Name 'Имя объекта по которому кликнули
        SelectHelpDoc(Name)
        SlitHelpCanvas1F1.IsOpen = True
    End Sub

    Private Sub SelectHelpDoc(nam As String)
        'выбираем правильный раздел из xml
        If SlitHelpGrid1.Children.Count > 2 Then SlitHelpGrid1.Children.RemoveAt(2)
        Dim viewer As New FlowDocumentScrollViewer
        Dim d As New FlowDocument
        viewer.Margin = New Thickness(10)
        viewer.VerticalAlignment = Windows.VerticalAlignment.Top
        viewer.VerticalScrollBarVisibility = Controls.ScrollBarVisibility.Auto
        d.FontFamily = New FontFamily("Times New Roman")
        d.PagePadding = New Thickness(0)
        d.MinPageWidth = 550
        d.MinPageHeight = 200
        viewer.Document = d
        SlitHelpGrid1.Children.Add(viewer)
        Dim paragraphList As New List(Of Paragraph)() 'используются параграфы
        ' The file is opened by relative path, so it is looked up from the process's working
        ' directory.
        Dim reader As Xml.XmlTextReader = New Xml.XmlTextReader("SlitHelp.xml")
        ' With no resolver, external references in the file are not fetched.
        reader.XmlResolver = Nothing

        Dim s As String
        Dim paragraphCount As String 'количество параметров
        Dim i As Short 'номер параметра
        While reader.Read()
            If reader.NodeType = Xml.XmlNodeType.Element Then
                ' Skips ahead to the section element named nam. Its first attribute holds the
                ' number of paragraphs to read.
                reader.ReadToFollowing(nam) 'ищем строку с заголовком
                paragraphCount = reader.GetAttribute(0) 'количество параметров 
                For i = 1 To paragraphCount
                    Dim px As New Paragraph 'параграф
                    paragraphList.Add(px)
                    reader.ReadToFollowing("Paragraph")
                    ' Paragraph attributes are read by position: 0 is the colour, 1 the weight, 2
                    ' the alignment and 3 the font size.
                    Dim clrStr As String = reader.GetAttribute(0) 'Цвет строки
                    paragraphList(i - 1).Foreground = New SolidColorBrush(ColorConverter.ConvertFromString(clrStr))
                    ' The integer is cast to TextAlignment, where 0 is Left, 1 Right, 2 Center and
                    ' 3 Justify.
                    paragraphList(i - 1).TextAlignment = CInt(reader.GetAttribute(2))
                    paragraphList(i - 1).FontSize = CDbl(reader.GetAttribute(3)) 'Размер
                    paragraphList(i - 1).FontWeight = New FontWeightConverter().ConvertFromString(reader.GetAttribute(1)) 'Жирность
                    paragraphList(i - 1).Margin = New Thickness(0)
                    paragraphList(i - 1).TextIndent = 3
                    paragraphList(i - 1).LineStackingStrategy = LineStackingStrategy.MaxHeight
                    paragraphList(i - 1).LineHeight = 18
                    ' ReadInnerXml returns the element's content as markup and moves the reader
                    ' past the element, ready for the next ReadToFollowing.
                    s = reader.ReadInnerXml.ToString() 'пишем название строки
                    s = Replace(s, (vbCrLf), " ") 'убираем не регулярных пробелов
                    paragraphList(i - 1).Inlines.Add(s)
                    ' After the last paragraph of the section the loop ends, so nothing past
                    ' the section is read, and that paragraph's text is also copied into Ref. With
                    ' a count of 3, the third paragraph ends the read.
                    If i = CDbl(paragraphCount) Then
                        Ref.Text = s
                        s = ""
                        paragraphList(i - 1).Inlines.Add(s)
                        d.Blocks.Add(paragraphList(i - 1))
                        Exit While
                    End If
                    d.Blocks.Add(paragraphList(i - 1))
                Next
                viewer.Document = d
            End If
        End While
        ' The reader is closed here because Exit While leaves the loop early and does not dispose
        ' it.
        reader.Close()
    End Sub
End Class
