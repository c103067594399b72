Imports System.Text.RegularExpressions

''' <summary>
''' The help windows that keep their own Connect methods: their markup must give the ids that
''' Connect expects, and their help files every section the window asks for.
''' </summary>
Public Class MarkupTests
    Shared ReadOnly Root As String = FindRoot()
    Shared ReadOnly Src As String = Path.Combine(Root, "003_Spectrophotometry", "src")

    Private Shared Function FindRoot() As String
        Dim dir = AppContext.BaseDirectory
        While Not File.Exists(Path.Combine(dir, "Spectrophotometry.sln"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return dir
    End Function

    ''' <summary>Each id of a Connect method with the field it sets and the handlers it adds.</summary>
    Private Shared Function Connections(file As String) As List(Of String)
        Dim text = IO.File.ReadAllText(file)
        text = text.Substring(text.IndexOf("Connect(ByVal connectionId"))
        text = text.Substring(0, text.IndexOf("End Sub"))
        Dim result As New List(Of String)
        For Each m As Match In Regex.Matches(text, "connectionId = (\d+)\)|Me\.\[?(\w+)\]? = CType\(target,\s*([\w.]+)\)|AddHandler CType\(target,\s*([\w.]+)\)\.(\w+), New [\w.]+\(AddressOf Me\.(\w+)\)")
            If m.Groups(1).Success Then
                result.Add(m.Groups(1).Value & ":")
            ElseIf m.Groups(2).Success Then
                ' Types are compared by their own names: the two sides qualify them differently.
                result(result.Count - 1) &= " " & m.Groups(2).Value & " As " & m.Groups(3).Value.Split("."c).Last()
            Else
                result(result.Count - 1) &= " " & m.Groups(4).Value.Split("."c).Last() & "." & m.Groups(5).Value & "=" & m.Groups(6).Value
            End If
        Next
        Return result
    End Function

    <Theory>
    <InlineData("SlitHelp", "SlitHelp.Designer.vb")>
    <InlineData("SolutionHelp", "SolutionHelp.Designer.vb")>
    <InlineData("SpecHelp", "SpecHelp.Connect.vb")>
    <InlineData("DetectorHelp", "DetectorHelp.Connect.vb")>
    <InlineData("GratingHelp", "GratingHelp.Connect.vb")>
    Public Sub MarkupGivesTheIdsOfTheKeptConnector(window As String, connector As String)
        Dim generated = Directory.GetFiles(Path.Combine(Src, "obj"), window & ".g.vb", SearchOption.AllDirectories).
            OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
        Assert.Equal(Connections(Path.Combine(Src, connector)), Connections(generated))
    End Sub

    ''' <summary>
    ''' F1 asks for prefix + stage + "Help" on the stages given; a click asks for the name of each
    ''' help TextBlock that the code handles. Each section holds as many well-formed paragraphs as
    ''' its first attribute says.
    ''' </summary>
    <Theory>
    <InlineData("SlitHelp", "SlitCanvas", 0, 4, "SlitHelp.xaml.vb")>
    <InlineData("SpHelp", "SpCanvas", 1, 8, "SpecHelp.Handlers.vb")>
    <InlineData("DetectorHelp", "DetectorCanvas", 1, 5, "DetectorHelp.xaml.vb")>
    <InlineData("GratingHelp", "GratingCanvas", 0, 13, "GratingHelp.Handlers.vb")>
    <InlineData("SourceHelp", "SourceCanvas", 1, 0, "SourceHelp.xaml.vb")>
    Public Sub HelpFileHasEverySectionTheWindowAsksFor(window As String, prefix As String, first As Integer, last As Integer, code As String)
        Dim names As New HashSet(Of String)
        For n = first To last
            names.Add(prefix & n & "Help")
        Next
        For Each m As Match In Regex.Matches(IO.File.ReadAllText(Path.Combine(Src, code)), "(\w+Help)\.MouseUp")
            names.Add(m.Groups(1).Value)
        Next
        Dim doc = XDocument.Load(Path.Combine(Src, window & ".xml"))
        For Each name In names
            Dim section = doc.Root.Element(name)
            Assert.True(section IsNot Nothing, name & " is missing")
            Dim paragraphs = section.Elements("Paragraph").ToList()
            Assert.Equal(CInt(section.Attributes().First().Value), paragraphs.Count)
            For Each p In paragraphs
                Dim a = p.Attributes().Select(Function(x) x.Value).ToList()
                Assert.Contains(a(1), {"Normal", "Bold", "SemiBold"})
                Assert.InRange(CInt(a(2)), 0, 3)
                Assert.True(CDbl(a(3)) > 0 And a(0) <> "" And p.Value <> "", name)
            Next
        Next
    End Sub

    ''' <summary>
    ''' SelectHelpDoc adds a viewer for a 550-wide page, margin 10, to row 0 of the note's grid: the
    ''' grid must be wide enough, and the bar with Ref and X must lie in a row of its own.
    ''' </summary>
    <Theory>
    <InlineData("SourceHelp")>
    <InlineData("GratingHelp")>
    <InlineData("DetectorHelp")>
    <InlineData("SlitHelp")>
    <InlineData("SpecHelp")>
    Public Sub HelpNoteHasRoomForThePageAndKeepsItsBarClear(window As String)
        Dim popup = XDocument.Load(Path.Combine(Src, window & ".xaml")).Descendants().
            Single(Function(x) x.Name.LocalName = "Popup" AndAlso x.Attributes().Any(Function(a) a.Value.EndsWith("HelpCanvas1F1")))
        Dim grid = popup.Elements().Single()
        Assert.True(CDbl(grid.Attribute("Width").Value) >= 570)
        Dim bar = popup.Descendants().Single(Function(x) x.Attributes().Any(Function(a) a.Name.LocalName = "Name" And a.Value = "Ref")).
            AncestorsAndSelf().First(Function(x) x.Parent Is grid)
        Assert.NotEqual("0", If(bar.Attribute("Grid.Row")?.Value, "0"))
        Assert.True(grid.Elements().Where(Function(x) x.Name.LocalName = "Grid.RowDefinitions").Elements().Count() > 1)
    End Sub

    ''' <summary>Text on the dark stage pages needs a light brush of its own: the default is black.</summary>
    <Fact>
    Public Sub TextOnDarkPagesIsLight()
        For Each file In Directory.GetFiles(Src, "*Help.xaml")
            For Each page In XDocument.Load(file).Descendants().Where(Function(x) x.Name.LocalName = "Canvas" AndAlso CStr(x.Attribute("Background")) = "#FF1C2333")
                For Each block In page.Descendants().Where(Function(x) x.Name.LocalName = "TextBlock")
                    Dim c = System.Drawing.Color.FromName(If(CStr(block.Attribute("Foreground")), "Black"))
                    Assert.True(0.2126 * c.R + 0.7152 * c.G + 0.0722 * c.B > 128, Path.GetFileName(file) & ": " & CStr(block.Attribute("Text")))
                Next
            Next
        Next
    End Sub

    ''' <summary>Two texts placed at the same point of a page cover each other.</summary>
    <Fact>
    Public Sub NoTwoTextsOfAPageShareAPlace()
        For Each file In Directory.GetFiles(Src, "*Help.xaml")
            For Each page In XDocument.Load(file).Descendants().Where(Function(x) x.Name.LocalName = "Canvas")
                Dim places = page.Elements().Where(Function(x) x.Name.LocalName = "TextBlock" AndAlso x.Attribute("Canvas.Top") IsNot Nothing).
                    Select(Function(x) CStr(x.Attribute("Canvas.Left")) & "," & CStr(x.Attribute("Canvas.Top"))).ToList()
                Assert.True(places.Distinct().Count() = places.Count, Path.GetFileName(file) & ": " & String.Join(" ", places))
            Next
        Next
    End Sub

    ''' <summary>A tool tip spelled from a drawn part's field name tells the reader nothing.</summary>
    <Fact>
    Public Sub NoToolTipRepeatsAFieldName()
        For Each file In Directory.GetFiles(Src, "*Help.xaml")
            For Each m As Match In Regex.Matches(IO.File.ReadAllText(file), "<(?!Button)[\w:]+ [^>]*Name=""(\w+)""[^>]*ToolTip=""([^""]+)""")
                Assert.NotEqual(m.Groups(1).Value.TrimEnd("0123456789".ToCharArray()).ToLower(), m.Groups(2).Value.Replace(" ", "").ToLower())
            Next
        Next
    End Sub

    ''' <summary>Each Solutions page has one title, the text its tree item shows.</summary>
    <Fact>
    Public Sub SolutionPagesHaveTheTitleOfTheirTreeItem()
        Dim doc = XDocument.Load(Path.Combine(Src, "SolutionHelp.xaml"))
        Dim titles = doc.Descendants().Where(Function(x) x.Name.LocalName = "String").ToDictionary(Function(x) x.Attributes().First().Value, Function(x) x.Value)
        For k = 1 To 13
            Dim page = doc.Descendants().Single(Function(x) x.Name.LocalName = "Canvas" AndAlso x.Attributes().Any(Function(a) a.Value = "SolutionCanvas" & k))
            Dim title = CStr(page.Elements().Single(Function(x) CStr(x.Attribute("FontWeight")) = "Bold").Attribute("Text"))
            Assert.Contains(title, {titles("SolutionTreeViewTitle" & k), "{StaticResource SolutionTreeViewTitle" & k & "}"})
        Next
    End Sub

    ''' <summary>A storyboard whose target is not named in its window throws when it begins.</summary>
    <Fact>
    Public Sub StoryboardsTargetNamedParts()
        For Each file In Directory.GetFiles(Src, "*.xaml")
            Dim text = IO.File.ReadAllText(file)
            Dim names = Regex.Matches(text, "\bName=""(\w+)""").Select(Function(m) m.Groups(1).Value).ToHashSet()
            For Each m As Match In Regex.Matches(text, "Storyboard\.TargetName=""(\w+)""")
                Assert.True(names.Contains(m.Groups(1).Value), Path.GetFileName(file) & ": " & m.Groups(1).Value)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The tree of the overview jumps to a stage by the start of an item's header: every header must
    ''' start with a text the handler compares, and every such text must have its item.
    ''' </summary>
    <Theory>
    <InlineData("BeamSplitterHelp", "BeamSplitterHelp.xaml.vb")>
    <InlineData("SpecHelp", "SpecHelp.Handlers.vb")>
    <InlineData("DetectorHelp", "DetectorHelp.xaml.vb")>
    <InlineData("GratingHelp", "GratingHelp.Handlers.vb")>
    <InlineData("SourceHelp", "SourceHelp.xaml.vb")>
    <InlineData("SlitHelp", "SlitHelp.xaml.vb")>
    Public Sub TreeHeadersMatchTheStagesTheCodeJumpsTo(window As String, code As String)
        Dim text = IO.File.ReadAllText(Path.Combine(Src, code))
        Dim handler = Regex.Match(text, "Sub \w+_SelectedItemChanged\(.*?End Sub", RegexOptions.Singleline).Value
        Dim compared = Regex.Matches(handler, "(?:Case|=) ""([^""]+)""").Select(Function(m) m.Groups(1).Value).ToList()
        Dim headers = XDocument.Load(Path.Combine(Src, window & ".xaml")).Descendants().
            Where(Function(x) x.Name.LocalName = "TreeViewItem").Select(Function(x) x.Attribute("Header").Value).ToList()
        Assert.NotEmpty(compared)
        For Each c In compared
            Assert.Contains(headers, Function(h) h.StartsWith(c))
        Next
        For Each h In headers
            Assert.Contains(compared, Function(c) h.StartsWith(c))
        Next
    End Sub

    ''' <summary>
    ''' Next, Prev, Home and each tree item, from every stage where they can be used, run the
    ''' Visibility lines of their handler and of HelpStages on the pages the markup starts with:
    ''' afterwards the page of the new stage is the only one visible. A notch of the wheel runs one
    ''' handler, so it moves one stage.
    ''' </summary>
    <Theory>
    <InlineData("BeamSplitterHelp")>
    <InlineData("DetectorHelp")>
    <InlineData("SlitHelp")>
    <InlineData("SourceHelp")>
    <InlineData("GratingHelp")>
    <InlineData("SpecHelp")>
    <InlineData("SolutionHelp")>
    Public Sub EveryStepShowsOnlyThePageOfItsStage(window As String)
        Dim text = String.Concat(Directory.GetFiles(Src, window & "*.vb").Select(Function(f) IO.File.ReadAllText(f)))
        Assert.True(Regex.Matches(text, "Handles (?:Me|MyBase)\.MouseWheel").Count <= 1)
        Dim stages = Regex.Match(text, "stage\(\)\s*As String = \{([^}]*)\}").Groups(1).Value.Split(","c).Select(Function(s) CDbl(s.Trim())).ToList()
        Dim body = Regex.Match(text, "Sub HelpStages\(\)(.*?)End Sub", RegexOptions.Singleline).Groups(1).Value
        Dim marks = Regex.Matches(body, "^\s*(?:Case|(?:Else)?If stgstring =) ""?([\d.]+)""?(?: Then)?\s*$", RegexOptions.Multiline)
        Dim cases As New Dictionary(Of Double, String)
        For i = 0 To marks.Count - 1
            Dim [end] = If(i + 1 < marks.Count, marks(i + 1).Index, body.Length)
            cases(CDbl(marks(i).Groups(1).Value)) = body.Substring(marks(i).Index, [end] - marks(i).Index)
        Next
        Dim home = Regex.Match(text, "Sub Home_Click\(.*?End Sub", RegexOptions.Singleline).Value
        Dim tree = Regex.Match(text, "Sub \w+_SelectedItemChanged\(.*?End Sub", RegexOptions.Singleline).Value
        Dim named = XDocument.Load(Path.Combine(Src, window & ".xaml")).Descendants().
            Select(Function(x) (x, name:=x.Attributes().FirstOrDefault(Function(a) a.Name.LocalName = "Name")?.Value)).
            Where(Function(x) x.name IsNot Nothing AndAlso Regex.IsMatch(x.name, "^\w*Canvas\d+(Point1)?$")).ToList()
        Dim pages = named.Select(Function(x) x.name).ToList()
        Dim start = String.Join(",", named.Where(Function(x) x.x.Attribute("Visibility") Is Nothing).Select(Function(x) x.name))
        ' A state is stg, whether Next and Prev are enabled, and the visible pages.
        Dim toDo As New Queue(Of (stg As Double, nextOn As Boolean, prevOn As Boolean, shown As String))
        Dim seen As New HashSet(Of String)
        Dim [step] = Sub(state As (stg As Double, nextOn As Boolean, prevOn As Boolean, shown As String), before As String, stg As Double)
                         Dim shown As New SortedSet(Of String)(state.shown.Split(","c).Where(Function(p) p <> ""))
                         Dim lines = ""
                         If Not cases.TryGetValue(stages(CInt(stg)), lines) Then Return
                         For Each line In PageLines(before & lines, pages)
                             If line.shown Then shown.Add(line.page) Else shown.Remove(line.page)
                         Next
                         Dim page = PageLines(lines, pages).LastOrDefault(Function(l) l.shown).page
                         If page IsNot Nothing Then Assert.Equal(page, String.Join(",", shown))
                         Dim jump = Regex.Match(lines, "\bstg = (\d+)")
                         state = (If(jump.Success, CDbl(jump.Groups(1).Value), stg),
                             Regex.Match(lines, "(?:Next1|\[Next\])\.IsEnabled = (\w+)").Groups(1).Value = "True",
                             Regex.Match(lines, "Prev1?\.IsEnabled = (\w+)").Groups(1).Value = "True", String.Join(",", shown))
                         If seen.Add(state.ToString()) Then toDo.Enqueue(state)
                     End Sub
        [step]((0, False, False, start), "", 0)
        While toDo.Count > 0
            Dim state = toDo.Dequeue()
            If state.nextOn Then [step](state, "", state.stg + 1)
            If state.prevOn Then [step](state, "", state.stg - 1)
            [step](state, home, 0)
            For Each target As Match In Regex.Matches(tree, "\bstg = (\d+)")
                [step](state, tree, CDbl(target.Groups(1).Value))
            Next
        End While
    End Sub

    ''' <summary>
    ''' The pages a piece of code shows or hides, in order; a For Each over a list of pages, or over
    ''' the pages whose names start with a text, counts for each.
    ''' </summary>
    Private Shared Function PageLines(code As String, pages As List(Of String)) As List(Of (page As String, shown As Boolean))
        Dim result As New List(Of (page As String, shown As Boolean))
        For Each m As Match In Regex.Matches(code, "For Each (\w+) As \w+ In \{([^}]*)\}\s*\1\.Visibility = (\S+)|Name\.Substring\(0, \d+\) = ""(\w+)"" Then\s*\w+\.Visibility = (\S+)|(\w+)\.Visibility = (\S+)")
            Dim value = m.Groups(3).Value & m.Groups(5).Value & m.Groups(7).Value
            Dim names = If(m.Groups(2).Success, m.Groups(2).Value.Split(","c).Select(Function(n) n.Trim()),
                If(m.Groups(4).Success, pages.Where(Function(n) n.StartsWith(m.Groups(4).Value)), {m.Groups(6).Value}))
            result.AddRange(names.Where(Function(n) pages.Contains(n)).Select(Function(n) (n, value.EndsWith("Visible") OrElse value = "0")))
        Next
        Return result
    End Function
End Class
