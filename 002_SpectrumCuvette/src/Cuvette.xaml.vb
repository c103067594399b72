' A WPF user control for a draggable cuvette. It keeps its state in dependency properties:
' solution colour, component, molarity, scale, lock and culture. The constructor fills one popup
' list with the file names found in the Components folder and another with every named colour of
' Colors. Dragging runs across MouseDown, MouseMove and MouseUp, which share the drag fields and
' mouse capture. A right click opens the CuvetteProp popup, where the component, colour and
' molarity are chosen and a new spectrum file can be imported into Components.
Imports System
Imports System.Collections.Generic
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.IO
Imports System.Windows.Media
Imports System.Windows.Documents
Imports System.Globalization
Imports System.Reflection
Imports System.Threading

Partial Public Class CuvetteControl
    Inherits UserControl
    Dim CurrentPosition As Point = New Point()
    Dim MousePosition As Point = New Point()
    Public Shared SolutionColorProperty As DependencyProperty = DependencyProperty.Register(
    "SolutionColor", GetType(String), GetType(CuvetteControl))
    Public Shared Component1Property As DependencyProperty = DependencyProperty.Register(
"Component1", GetType(String), GetType(CuvetteControl))
    Public Shared MolarityProperty As DependencyProperty = DependencyProperty.Register(
"Molarity", GetType(String), GetType(CuvetteControl))
    Public Shared TableTopProperty As DependencyProperty = DependencyProperty.Register(
    "TableTop", GetType(Double), GetType(CuvetteControl))
    Public Shared ScaleProperty As DependencyProperty = DependencyProperty.Register(
   "Scale", GetType(Double), GetType(CuvetteControl))
    Public Shared LockedProperty As DependencyProperty = DependencyProperty.Register(
  "Locked", GetType(Boolean), GetType(CuvetteControl))
    Public Shared LockedtoProperty As DependencyProperty = DependencyProperty.Register(
  "Lockedto", GetType(String), GetType(CuvetteControl))
    Public Shared MainCultureProperty As DependencyProperty = DependencyProperty.Register(
  "MainCulture", GetType(String), GetType(CuvetteControl))
    Public Shared EjectProperty As DependencyProperty = DependencyProperty.Register(
  "Eject", GetType(Boolean), GetType(CuvetteControl))

    ''' <summary>
    ''' Only assignments made through this property repaint Sol. A value put on
    ''' SolutionColorProperty by SetValue or a binding skips this setter.
    ''' </summary>
    Public Property SolutionColor As String
        Get
            Return Me.GetValue(SolutionColorProperty)
        End Get
        Set(ByVal value As String)
            SetValue(SolutionColorProperty, value)
            ' The string must be a name or code that ColorConverter can parse, such as the Colors
            ' names offered in colorCombobox.
            Me.Sol.Fill = New SolidColorBrush(ColorConverter.ConvertFromString(value))
        End Set
    End Property
    Public Property Component1 As String
        Get
            Return Me.GetValue(Component1Property)
        End Get
        Set(ByVal value As String)
            SetValue(Component1Property, value)

        End Set
    End Property
    Public Property Molarity As String
        Get
            Return Me.GetValue(MolarityProperty)
        End Get
        Set(ByVal value As String)
            SetValue(MolarityProperty, value)

        End Set
    End Property
    Public Property TableTop As Double
        Get
            Return Me.GetValue(TableTopProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(TableTopProperty, value)
        End Set
    End Property
    Public Property Scale As Double
        Get
            Return Me.GetValue(ScaleProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(ScaleProperty, value)
            ' The control keeps an 18:63 shape, so Scale 2 gives 36 by 126. Cuvette_Loaded is then
            ' rerun so vb3 follows the new size.
            Me.Height = 18 * Scale
            Me.Width = 63 * Scale
            Cuvette_Loaded(Cuvette, Nothing)
        End Set
    End Property
    Public Property Locked As Boolean
        Get
            Return Me.GetValue(LockedProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(LockedProperty, value)

        End Set
    End Property
    Public Property Lockedto As String
        Get
            Return Me.GetValue(LockedtoProperty)
        End Get
        Set(ByVal value As String)
            SetValue(LockedtoProperty, value)
        End Set
    End Property
    Public Property MainCulture As String
        Get
            Return Me.GetValue(MainCultureProperty)
        End Get
        Set(ByVal value As String)
            SetValue(MainCultureProperty, value)
        End Set
    End Property
    Public Property Eject As Boolean
        Get
            Return Me.GetValue(EjectProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EjectProperty, value)
        End Set
    End Property
    Private Sub OKButton_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles OKButton.Click
        CuvetteProp.IsOpen = False
        ' Closing the popup with the Reference component chosen always resets the colour to
        ' SlateBlue, overriding the colour combobox.
        If Component1 = "Reference" Then
            SolutionColor = "SlateBlue"
        End If
    End Sub
    Private Sub colorCombobox_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles colorCombobox.SelectionChanged
        Dim combo As ComboBox = CType(sender, ComboBox)

        ' The items are ComboBoxItems and no value path is set, so SelectedValue is the item
        ' itself and its Content is the colour name.
        Dim colorItem As ComboBoxItem = CType(combo.SelectedValue, ComboBoxItem)
        If Not colorItem Is Nothing Then
            SolutionColor = (CType(colorItem.Content, String))
        End If
    End Sub
    Dim num As Integer
    Dim dragLeft As Double
    Dim dragTop As Double
    ''' <summary>
    ''' Holds the Components paths in the same order as compCombobox's items, so
    ''' compCombobox_SelectionChanged can map a selected index back to a file.
    ''' </summary>
    Dim files As String()
    Dim isDragging As Boolean
    Public Sub New()
        InitializeComponent()
        ' The path is relative, so it resolves against the current directory when the control is
        ' built.
        files = Directory.GetFiles("Components")
        For Each file In files
            Dim s As String = Path.GetFileNameWithoutExtension(file)
            Dim tb As TextBlock = New TextBlock()
            ' Each digit becomes a small subscript run and every other character a normal run, so
            ' "K2Cr2O7" shows K, subscript 2, Cr, subscript 2, O, subscript 7.
            For j As Short = 0 To s.Length - 1
                Dim x As String = s.Substring(j, 1)
                If IsNumeric(x) Then
                    Dim r As Run = New Run()
                    r.Text = x
                    r.BaselineAlignment = BaselineAlignment.Subscript
                    r.FontSize = 8
                    tb.Inlines.Add(r)
                Else
                    Dim r As Run = New Run()
                    r.Text = x
                    r.FontSize = 12
                    r.BaselineAlignment = BaselineAlignment.Baseline
                    tb.Inlines.Add(r)
                End If
            Next
            compCombobox.Items.Add(tb)
        Next
        colorCombobox.Items.Clear()
        ' Reflection over the public properties of Colors gives one item per named colour, painted
        ' in that colour and labelled with its name.
        For Each colorProperty As PropertyInfo In GetType(Colors).GetProperties()
            Dim colorItem As ComboBoxItem = New ComboBoxItem()
            With colorItem
                .Background = New SolidColorBrush(ColorConverter.ConvertFromString(colorProperty.Name))
            End With
            colorItem.Content = colorProperty.Name
            colorCombobox.Items.Add(colorItem)
            num += 1
        Next
        ' Setting the index fires colorCombobox_SelectionChanged, which assigns SolutionColor and
        ' so gives Sol its first fill.
        colorCombobox.SelectedIndex = 139
    End Sub
    ''' <summary>
    ''' Runs on Loaded and again from the Scale setter. It makes the control its own binding source
    ''' and shows the stored Molarity in the textbox.
    ''' </summary>
    Private Sub Cuvette_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        DataContext = Me
        vb3.Width = Me.Width
        vb3.Height = Me.Height
        molarityTextbox.Text = Molarity

    End Sub
    Private Sub Cuvette_MouseDown(sender As System.Object, e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseDown

        ' No drag starts while the property popup is open.
        If CuvetteProp.IsOpen = True Then Exit Sub

        isDragging = True
        dragLeft = Canvas.GetLeft(Me)
        dragTop = Canvas.GetTop(Me)

        ' The grab point is taken relative to the control itself, and Left and Top at the press
        ' are kept as the drag origin.
        Me.MousePosition = e.GetPosition(sender)

        ' Capture keeps MouseMove and MouseUp arriving here when a fast drag leaves the control's
        ' bounds.
        Me.CaptureMouse()

    End Sub
    Private Sub Cuvette_MouseMove(sender As System.Object, e As System.Windows.Input.MouseEventArgs) Handles Me.MouseMove
        ' A cuvette with a non-empty Lockedto stays put. Nothing compares equal to "" in VB, so an
        ' unset Lockedto still allows dragging.
        If Not Lockedto = "" Then Exit Sub
        If isDragging = True Then
            ' grid1 moves with the control, so each move adds only the cursor's drift from the
            ' grab point. If grid1 sits at the control's origin, a grab at X=10 and a cursor now
            ' at X=14 moves Left by 4.
            Me.CurrentPosition = e.GetPosition(grid1)

            dragLeft = dragLeft + CurrentPosition.X - MousePosition.X
            dragTop = dragTop + CurrentPosition.Y - MousePosition.Y

            ' Only Left is clamped, to the range 0 to 1900; Top has no bound.
            If dragLeft > 1900 Then dragLeft = 1900
            If dragLeft < 0 Then dragLeft = 0

            Canvas.SetLeft(sender, dragLeft)
            Canvas.SetTop(sender, dragTop)
        End If
    End Sub
    Private Sub Cuvette_MouseRightButtonUp(sender As System.Object, e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseRightButtonUp
        ' This also ends any drag that the right-button press started in Cuvette_MouseDown.
        CuvetteProp.IsOpen = True
        isDragging = False
    End Sub
    Private Sub Cuvette_MouseUp(sender As System.Object, e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseUp
        ReleaseMouseCapture()
        ' Only a real drag lifts the cuvette to z-index 3 in its parent panel, above siblings with
        ' lower values.
        If isDragging = True Then Panel.SetZIndex(Me, 3)
        isDragging = False
    End Sub
    Dim fileName As String
    ''' <summary>
    ''' Copies the chosen file into Components under its own name, rebuilds the component list and
    ''' selects the imported entry.
    ''' </summary>
    Private Sub BrowseButton_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles BrowseButton.Click
        Dim openFileDialog1 As New Microsoft.Win32.OpenFileDialog()
        openFileDialog1.InitialDirectory = Directory.GetCurrentDirectory() + ("\Components\")
        openFileDialog1.Filter = "jcamp files (*.jdx)|*.jdx|All files (*.*)|*.*"
        If openFileDialog1.ShowDialog() = True Then
            fileName = openFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim realFileName As String = Path.GetFileNameWithoutExtension(fileName)
        ' Components\spectrum.jdx, while it is there, is renamed to the chosen file name, unless a
        ' file of that name is there already; either is then overwritten with the chosen file's text.
        If File.Exists("Components\spectrum.jdx") And Not File.Exists("Components\" + Path.GetFileName(fileName)) Then FileSystem.Rename("Components\spectrum.jdx", Directory.GetCurrentDirectory() + "\Components\" + Path.GetFileName(fileName))
        ' The whole text is copied, so choosing a file that already lies in Components rewrites it
        ' with its own content.
        Dim text As String = File.ReadAllText(fileName)
        File.WriteAllText(Directory.GetCurrentDirectory() + "\Components\" + Path.GetFileName(fileName), text)
        ' Clearing fires compCombobox_SelectionChanged with index -1, which that handler ignores.
        compCombobox.Items.Clear()
        ' files is reread before the items are rebuilt, so item indices match the array again.
        files = Directory.GetFiles("Components")
        Dim index As Integer
        For Each file In files

            Dim s As String = Path.GetFileNameWithoutExtension(file)
            Dim tb As TextBlock = New TextBlock()
            For j As Short = 0 To s.Length - 1
                Dim x As String = s.Substring(j, 1)
                If IsNumeric(x) Then
                    Dim r As Run = New Run()
                    r.Text = x
                    r.BaselineAlignment = BaselineAlignment.Subscript
                    r.FontSize = 8
                    tb.Inlines.Add(r)
                Else
                    Dim r As Run = New Run()
                    r.Text = x
                    r.FontSize = 12
                    r.BaselineAlignment = BaselineAlignment.Baseline
                    tb.Inlines.Add(r)
                End If


            Next
            compCombobox.Items.Add(tb)
            ' The imported file is selected once its item is in the list.
            If realFileName = Path.GetFileNameWithoutExtension(file) Then
                compCombobox.SelectedIndex = index

            End If

            index += 1
        Next


    End Sub
    Private Sub compCombobox_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles compCombobox.SelectionChanged
        ' Index -1, seen while the list is cleared, is skipped so files is never indexed with it.
        If Not compCombobox.SelectedIndex = -1 Then
            Component1 = Path.GetFileNameWithoutExtension(files(compCombobox.SelectedIndex))
            ' A file named Spectrum is not kept as a component. Setting SelectedIndex to 0
            ' re-enters this handler, which then assigns the first file's name to Component1.
            If Component1 = "Spectrum" Then
                Component1 = "K2Cr2O7"
                compCombobox.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub molarityTextbox_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles molarityTextbox.PreviewKeyDown
        ' Blocking both minus keys stops a negative molarity from being typed.
        If e.Key = Key.Subtract Or e.Key = Key.OemMinus Then
            e.Handled = True
        End If
    End Sub
    Private Sub molarityTextbox_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles molarityTextbox.TextChanged
        ' Parsing follows MainCulture, so its decimal separator applies; under a comma culture
        ' "0,25" counts as numeric.
        Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo(MainCulture)
        ' Only the first change is examined, which covers a single keystroke or paste.
        Dim change As TextChange = e.Changes.ElementAt(0)
        Dim addedLength As Integer = change.AddedLength
        Dim addedOffset As Integer = change.Offset

        If Not IsNumeric(molarityTextbox.Text) Then
            ' Only the inserted text is cut out. Typing "a" at offset 3 of "0.5" removes one
            ' character at 3 and puts the caret back there. Setting Text reruns this handler on
            ' the restored text.
            molarityTextbox.Text = molarityTextbox.Text.Remove(addedOffset, addedLength)
            Me.molarityTextbox.SelectionStart = addedOffset
        End If
        Dim d As Double
        ' Empty text is not numeric, so clearing the box leaves Molarity unchanged.
        Dim hasNumber As Boolean = IsNumeric(Me.molarityTextbox.Text)
        If hasNumber Then d = CDbl(Me.molarityTextbox.Text)


        ' The thread culture is switched back before formatting, so Molarity is stored in the UI
        ' culture. Under an en-US UI culture, "0,25" typed in a comma culture is stored as "0.25".
        Thread.CurrentThread.CurrentCulture = CultureInfo.CurrentUICulture
        If hasNumber Then Molarity = String.Format(CultureInfo.CurrentCulture, "{0:G}", d)
    End Sub

End Class
