' Event handlers for a stepped help window about diffraction gratings. Navigation by buttons,
' keys, mouse wheel and tree view changes the shared stage number stg and then calls HelpStages,
' while F1 and help links open a draggable popup whose text SelectHelpDoc loads from
' GratingHelp.xml under keys of the form "GratingCanvas<n>Help". Five text boxes take angles,
' lines per mm and an order count; PreviewTextInput filters them first, then TextChanged.
' Calculate reads them and draws wavelength scales onto GratingCanvas13. The popup drag needs
' MouseDown, MouseMove and MouseUp in that order, sharing MousePosition and isDragging.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Shapes
Imports System.Windows.Media.Animation
Imports System.Xaml
Imports System.Windows.Controls.Primitives
Imports System.Windows.Markup
Imports System.Windows.Input
Imports System.Windows.Threading
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Windows.Documents
Imports System.Windows.Media.Effects


Partial Public Class GratingHelp
    Inherits System.Windows.Window

    ''' <summary>
    ''' Selecting all on focus lets the first keystroke replace the old value instead of adding to
    ''' it.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As RoutedEventArgs) Handles TextBox1.GotFocus, TextBox2.GotFocus, _
        TextBox4.GotFocus, TextBox5.GotFocus, TextBox3.GotFocus
        DirectCast(sender, TextBox).SelectAll()
    End Sub

    Private Sub TextBox1_PreviewTextInput(sender As Object, e As TextCompositionEventArgs) _
        Handles TextBox1.PreviewTextInput, TextBox2.PreviewTextInput, TextBox4.PreviewTextInput, _
        TextBox5.PreviewTextInput, TextBox3.PreviewTextInput

        ' InStr gives the position of an existing "-" (0 if none), so And with the True of e.Text
        ' = "-" is nonzero only when a minus is already there, and the second minus is blocked;
        ' Handled keeps the character out of the box.
        If InStr(DirectCast(sender, TextBox).Text, "-") And e.Text = "-" Then
            e.Handled = True

        ElseIf Char.IsNumber(e.Text) Or e.Text = "." Or e.Text = "-" Then
            ' Digits, "." and a first "-" pass through and every other character is swallowed;
            ' where "-" goes and how many "." there are is not checked here, so text such as
            ' "1.2." is left for TextChanged to clear.
            e.Handled = False
        Else : e.Handled = True
        End If

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As TextChangedEventArgs) _
        Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox3.TextChanged
        ' Runs after every change, including text that reaches the box without PreviewTextInput,
        ' such as a paste. Non-numeric text is wiped entirely, but a lone "-" is kept so a
        ' negative value can be typed one key at a time.
        If Not IsNumeric(DirectCast(sender, TextBox).Text) Then
            If DirectCast(sender, TextBox).Text <> "-" Then DirectCast(sender, TextBox).Text = ""
        End If
    End Sub

    Private Sub Prev_Click(sender As Object, e As RoutedEventArgs) Handles Prev.Click
        stg -= 1
        HelpStages()
    End Sub

    Private Sub MainWindow_PreviewKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles Me.PreviewKeyDown
        ' Handling the event in the preview phase keeps the bubbling KeyDown from also seeing
        ' Space and calling Next_Click, so Shift+Space never moves forward, and does nothing when
        ' Prev is disabled.
        If Keyboard.IsKeyDown(Key.LeftShift) And Keyboard.IsKeyDown(Key.Space) Then
            If Prev.IsEnabled Then Prev_Click(sender, e)
            e.Handled = True
        End If
    End Sub

    Private Sub MainWindow_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown
        If e.Key = Key.F1 Then
            ' LTrim turns the stage number into text without padding, so stage 3 asks for the
            ' element "GratingCanvas3Help", the same form the help links use as their names.
            Dim nam As String = "GratingCanvas" & LTrim(stg) & "Help"
            SelectHelpDoc(nam)
            GratingHelpCanvas1F1.IsOpen = True
        End If
        If e.Key = Key.Space Then
            If [Next].IsEnabled Then Next_Click(sender, e)
        End If
    End Sub
    Private Sub Home_Click(sender As Object, e As RoutedEventArgs) Handles Home.Click
        ' Hides every numbered page and resets to stage 0; GratingCanvas0 is left as it is, unlike
        ' in the tree view handler.
        GratingCanvas1.Visibility = Windows.Visibility.Hidden
        GratingCanvas2.Visibility = Windows.Visibility.Hidden
        GratingCanvas3.Visibility = Windows.Visibility.Hidden
        GratingCanvas4.Visibility = Windows.Visibility.Hidden
        GratingCanvas5.Visibility = Windows.Visibility.Hidden
        GratingCanvas6.Visibility = Windows.Visibility.Hidden
        GratingCanvas7.Visibility = Windows.Visibility.Hidden
        GratingCanvas8.Visibility = Windows.Visibility.Hidden
        GratingCanvas9.Visibility = Windows.Visibility.Hidden
        GratingCanvas10.Visibility = Windows.Visibility.Hidden
        GratingCanvas11.Visibility = Windows.Visibility.Hidden
        GratingCanvas12.Visibility = Windows.Visibility.Hidden
        GratingCanvas13.Visibility = Windows.Visibility.Hidden
        stg = 0
        HelpStages()
    End Sub
    Private Sub GratingTreeView_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) _
        Handles GratingTreeView.SelectedItemChanged
        Dim item As TreeViewItem = e.NewValue
        If item Is Nothing Then Exit Sub

        ' The first three characters of the header pick the stage, so headers must be strings of
        ' at least three characters; an unknown prefix leaves stg unchanged.
        Select Case CStr(item.Header).Substring(0, 3)
            Case "Mon"
                stg = 1
            Case "Whi"
                stg = 2
            Case "By "
                stg = 3
            Case "Typ"
                stg = 4
            Case "Bea"
                stg = 5
            Case "Out"
                stg = 6
            Case "In "
                stg = 7
            Case "Pat"
                stg = 8
            Case "d1 "
                stg = 9
            Case "d2 "
                stg = 10
            Case "Equ"
                stg = 11
            Case "Ord"
                stg = 12
            Case "Cal"
                stg = 13
        End Select

        ' A topic may lie far from the page shown, and each stage hides only its neighbours.
        For Each page As UIElement In {GratingCanvas1, GratingCanvas2, GratingCanvas3, GratingCanvas4, GratingCanvas5, GratingCanvas6, GratingCanvas7, GratingCanvas8, GratingCanvas9, GratingCanvas10, GratingCanvas11, GratingCanvas12, GratingCanvas13}
            page.Visibility = Windows.Visibility.Hidden
        Next
        GratingCanvas0.Visibility = Windows.Visibility.Hidden
        HelpStages()
    End Sub
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        Calculate()
    End Sub

    Private Sub Calculate()
        Dim alpha, incidence, theta, linesPerMm As Decimal
        Dim n, scaleTop, NumOrders As Short
        Dim ddmax, ddmin, sg As Decimal
        Dim ln As Line

        ' Val takes the leading number and gives 0 for empty text. The sweep runs from the
        ' TextBox2 angle to the TextBox3 angle at the TextBox1 incidence angle.
        alpha = Val(TextBox2.Text)
        theta = Val(TextBox3.Text)
        ' The axis sits at y 300, with degree ticks below it and wavelength ticks and label rows
        ' above it.
        scaleTop = 300
        incidence = Val(TextBox1.Text)
        linesPerMm = Val(TextBox4.Text)
        NumOrders = Val(TextBox5.Text)

        Dim wavelength As Decimal
        Dim label As New TextBlock

        ' The scales of the last calculation (the only unnamed children) go before new ones are
        ' drawn, and no lines per mm gives no scale.
        For Each old In GratingCanvas13.Children.OfType(Of FrameworkElement)().Where(Function(x) x.Name = "").ToList()
            GratingCanvas13.Children.Remove(old)
        Next
        If linesPerMm = 0 Then Exit Sub
        For n = 1 To NumOrders

            ' This is the grating equation solved for wavelength in nm: (sin of the incidence angle
            ' + sin of the outgoing angle) / linesPerMm * 1e6 / n. For example, 30 and 30 degrees
            ' with 1000 lines per mm give 1000 nm in order 1 and 500 nm in order 2.
            ddmax = (1 / linesPerMm * (Math.Sin(incidence * Math.PI / 180) + Math.Sin(theta * Math.PI / 180)) * 1000000) / n
            ddmin = (1 / linesPerMm * (Math.Sin(incidence * Math.PI / 180) + Math.Sin(alpha * Math.PI / 180)) * 1000000) / n

            Dim tickWavelength As Decimal = Int(ddmax)
            ' sg is +1 for a rising sweep angle and -1 for a falling one; it sets the step
            ' direction and the sign of every x offset, so the scale grows rightward from x 20.
            If alpha < theta Then
                sg = 1
            Else : sg = -1
            End If
            Dim t As Short
            ' The first red tick is found by walking Int(ddmax) one nm toward ddmin until it is a
            ' multiple of 50, within 100 steps: 987.3 nm gives 950 when sg is 1.
            For t = 100 To 1 Step -1
                If tickWavelength Mod 50 = 0 Then Exit For
                tickWavelength -= 1 * sg
            Next t

            Dim dd As Decimal
            ' Decimal keeps the 0.01-degree steps exact, so dd = Int(dd) holds at each whole
            ' degree reached from alpha.
            For dd = alpha To theta Step 0.01 * sg
                wavelength = (1 / linesPerMm * (Math.Sin(incidence * Math.PI / 180) + Math.Sin(dd * Math.PI / 180)) * 1000000) / n
                If dd = Int(dd) Then
                    ln = New Line()
                    ' Multiplying by n undoes the 1/n of the grating equation, so an angle lands
                    ' at the same x in every order, one pixel per first-order nm from the
                    ' wavelength at alpha.
                    ln.X1 = sg * (wavelength - ddmin) * n + 20
                    ln.X2 = sg * (wavelength - ddmin) * n + 20
                    ln.Y1 = scaleTop + 5
                    ln.Y2 = scaleTop + 15
                    ln.Stroke = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Colors.Green)
                    ln.StrokeThickness = 4
                    ' Only the last order's degree ticks get a tooltip; drawn last at the same x,
                    ' they lie on top. It lists the wavelength each order sends to this angle: 500
                    ' nm at n = 2 shows 1000 nm for order 1 and 500 nm for order 2.
                    If n = TextBox5.Text Then
                        Dim order As Short = 0
                        Do
                            order += 1
                            ln.ToolTip += "n = " & order & "   " & (wavelength * n / order).ToString("###.#") & "nm" & ControlChars.NewLine
                        Loop While order <> n
                        ln.ToolTip += "  Angle = " & dd
                    End If
                    GratingCanvas13.Children.Add(ln)
                End If
                ' Red ticks are placed by tickWavelength, not by dd: while the swept wavelength
                ' has not passed the pending tick on the sg side, one tick per step is drawn and
                ' the next moves 50 nm toward ddmin. Incidence 30, sweep 0 to 30 and 1000 lines
                ' per mm give ddmin 500 in order 1, so the 1000 nm tick lands at x 520.
                If wavelength * sg <= tickWavelength * sg Then
                    ln = New Line()
                    ln.X1 = sg * (tickWavelength - ddmin) * n + 20
                    ln.X2 = sg * (tickWavelength - ddmin) * n + 20
                    ln.Y1 = scaleTop - 10
                    ln.Y2 = scaleTop
                    ln.Stroke = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Colors.Red)
                    GratingCanvas13.Children.Add(ln)

                    label = New TextBlock
                    label.Foreground = Brushes.Wheat
                    label.Text = tickWavelength.ToString("###.#")
                    Canvas.SetLeft(label, sg * (tickWavelength - ddmin) * n + 12)
                    ' Each order gets its own label row, 20 px higher per order: order 1 at y 275,
                    ' order 2 at 255.
                    Canvas.SetTop(label, scaleTop - 25 - (n - 1) * 20)
                    GratingCanvas13.Children.Add(label)

                    tickWavelength -= 50 * sg
                End If
            Next dd
        Next n

        ln = New Line()
        ln.X1 = 20
        ln.Y1 = scaleTop
        ' After the loop, sg, ddmin and ddmax are the last order's, and (ddmax - ddmin) *
        ' NumOrders again equals the first-order span, ending the axis at the x of angle theta
        ' (520 in the example above). With zero orders sg and ddmax stay 0 and the axis has no
        ' length.
        ln.X2 = sg * (-ddmin + ddmax) * NumOrders + 20
        ln.Y2 = scaleTop
        ln.Stroke = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Colors.Red)
        ln.StrokeThickness = 3
        GratingCanvas13.Children.Add(ln)

    End Sub

    Private Sub GratingHelp_MouseWheel(sender As Object, e As MouseWheelEventArgs) Handles Me.MouseWheel
        ' Only a delta of exactly one notch changes the stage, wheel down meaning next; HelpStages
        ' runs for any wheel event.
        If e.Delta = -120 And [Next].IsEnabled Then stg += 1
        If e.Delta = 120 And Prev.IsEnabled Then stg -= 1
        HelpStages()
    End Sub

    Private Sub GratingHelpCanvas1F1_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles GratingHelpCanvas1F1.MouseDown
        ' Drag start: MouseMove keeps this point of the popup under the cursor. The capture spans
        ' the popup's subtree, so X still gets its own mouse-up.
        MousePosition = e.GetPosition(GratingHelpCanvas1F1.Child)
        Mouse.Capture(GratingHelpCanvas1F1.Child, CaptureMode.SubTree)
        isDragging = True
    End Sub

    Private Sub GratingHelpCanvas1F1_MouseMove(sender As Object, e As MouseEventArgs) Handles GratingHelpCanvas1F1.MouseMove
        If Not isDragging Then Exit Sub
        ' Offsets are the cursor position in g1 minus the grab point in the popup: grabbed at (40,
        ' 10) with the cursor at (300, 200) gives 260 and 190.
        CurrentPosition = e.GetPosition(g1)

        DirectCast(sender, Popup).HorizontalOffset = CurrentPosition.X - MousePosition.X
        DirectCast(sender, Popup).VerticalOffset = CurrentPosition.Y - MousePosition.Y
    End Sub

    Private Sub GratingHelpCanvas1F1_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles GratingHelpCanvas1F1.MouseUp
        Dim w As UIElement = GratingHelpCanvas1F1.Child
        ' Releasing capture from the child that took it in MouseDown ends the subtree capture.
        w.ReleaseMouseCapture()
        isDragging = False
    End Sub

    Private Sub CloseGratingHelpCanvas1F1_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles CloseGratingHelpCanvas1F1.MouseUp
        GratingHelpCanvas1F1.IsOpen = False
    End Sub

    Private Sub GratingCanvas1Help_MouseUp(sender As Object, e As MouseButtonEventArgs) _
        Handles GratingCanvas1Help.MouseUp, GratingCanvas3Help.MouseUp, GratingCanvas4Help.MouseUp, GratingCanvas10Help.MouseUp
        Dim nam As String = DirectCast(sender, TextBlock).Name
        SelectHelpDoc(nam)
        GratingHelpCanvas1F1.IsOpen = True

    End Sub
    Private Sub SelectHelpDoc(nam As String)
        ' The first two grid children stay; index 2 holds the viewer from the previous call, so
        ' one help document shows at a time.
        If GratHelpGrid1.Children.Count > 2 Then GratHelpGrid1.Children.RemoveAt(2)
        Dim sv As New FlowDocumentScrollViewer
        Dim flowdoc As New FlowDocument
        sv.Margin = New Thickness(10)
        sv.VerticalAlignment = VerticalAlignment.Top
        sv.VerticalScrollBarVisibility = ScrollBarVisibility.Auto
        flowdoc.FontFamily = New System.Windows.Media.FontFamily("Times New Roman")
        flowdoc.PagePadding = New Thickness(0)
        flowdoc.MinPageWidth = 550
        flowdoc.MinPageHeight = 200
        sv.Document = flowdoc
        GratHelpGrid1.Children.Add(sv)

        Dim paragraphList As New List(Of Paragraph)
        ' The relative path is resolved from the current directory; with no XmlResolver no
        ' external resources are fetched.
        Dim xmlTextReader1 As New XmlTextReader("GratingHelp.xml")
        xmlTextReader1.XmlResolver = Nothing
        Dim xmlReader1 As XmlReader = xmlTextReader1
        Dim paragraphCount As String
        Dim n As Short
        Dim col As String

        While xmlReader1.Read()
            If xmlReader1.NodeType = XmlNodeType.Element Then
                ' At the first element the reader jumps to the element named nam, whose first
                ' attribute is the paragraph count; Exit While stops after this topic, so only the
                ' first match is used.
                xmlReader1.ReadToFollowing(nam)
                paragraphCount = xmlReader1.GetAttribute(0)
                For n = 1 To CShort(paragraphCount)
                    Dim p As New Paragraph
                    paragraphList.Add(p)
                    xmlReader1.ReadToFollowing("Paragraph")
                    ' Attributes are read by position, not name: 0 colour, 1 weight, 2 alignment,
                    ' 3 size, so each Paragraph element must keep that order.
                    col = xmlReader1.GetAttribute(0)
                    paragraphList(n - 1).Foreground = New SolidColorBrush(ColorConverter.ConvertFromString(col))
                    paragraphList(n - 1).TextAlignment = xmlReader1.GetAttribute(2)
                    paragraphList(n - 1).FontSize = xmlReader1.GetAttribute(3)
                    paragraphList(n - 1).FontWeight = New FontWeightConverter().ConvertFromString(xmlReader1.GetAttribute(1))
                    paragraphList(n - 1).Margin = New Thickness(0)
                    paragraphList(n - 1).TextIndent = 3
                    paragraphList(n - 1).LineStackingStrategy = LineStackingStrategy.MaxHeight
                    paragraphList(n - 1).LineHeight = 18
                    ' ReadInnerXml returns the content as raw text, inner markup included; line
                    ' breaks become spaces so the source wrapping doesn't show.
                    Dim s As String = xmlReader1.ReadInnerXml().ToString()
                    s = Replace(s, ControlChars.NewLine, " ")
                    paragraphList(n - 1).Inlines.Add(s)
                    ' The last paragraph's text is also copied to Ref: a topic with count 2 fills
                    ' two paragraphs and Ref shows the second.
                    If n = paragraphCount Then
                        Ref.Text = s
                        s = ""
                        paragraphList(n - 1).Inlines.Add(s)
                        flowdoc.Blocks.Add(paragraphList(n - 1))
                        Exit While
                    Else
                        flowdoc.Blocks.Add(paragraphList(n - 1))
                    End If
                Next n
                sv.Document = flowdoc
            End If
        End While
        xmlReader1.Close()
    End Sub


End Class
