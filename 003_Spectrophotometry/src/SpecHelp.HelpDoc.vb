' Shows a named help topic from SpHelp.xml in the window's grid. Each call replaces the previous
' viewer with a new FlowDocumentScrollViewer. It then reads the topic element's paragraph count
' and turns each following Paragraph element into a styled WPF paragraph. The last paragraph's
' text is also copied into Ref.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Media
Partial Public Class SpecHelp
    Inherits System.Windows.Window

    Private Sub SelectHelpDoc(ByVal nam As String)
        ' Index 2 holds the viewer added by an earlier call while the first two children stay, so
        ' only one help document is shown at a time.
        If SpHelpGrid1.Children.Count > 2 Then
            SpHelpGrid1.Children.RemoveAt(2)
        End If
        Dim myscrol As New FlowDocumentScrollViewer
        Dim myfd As New FlowDocument
        myscrol.Margin = New Thickness(10)
        myscrol.VerticalAlignment = VerticalAlignment.Top
        myscrol.VerticalScrollBarVisibility = ScrollBarVisibility.Auto
        myfd.FontFamily = New System.Windows.Media.FontFamily("Times New Roman")
        myfd.PagePadding = New Thickness(0)
        myfd.MinPageWidth = 550
        myfd.MinPageHeight = 200
        myscrol.Document = myfd
        SpHelpGrid1.Children.Add(myscrol)
        Dim parlist As New List(Of Paragraph)
        'make reader and set to section =nam
        Dim myreader As System.Xml.XmlReader
        ' The relative path is resolved against the process's current directory.
        myreader = New System.Xml.XmlTextReader("SpHelp.xml")
        Dim counter As Short
        Dim pcount As String
        While myreader.Read
            If myreader.NodeType = System.Xml.XmlNodeType.Element Then
                ' Jumps to the next element named nam; its first attribute gives how many
                ' Paragraph elements belong to the topic.
                myreader.ReadToFollowing(nam)
                pcount = myreader.GetAttribute(0)
                ' pcount is converted implicitly to Short; a count of "0" skips the loop.
                For counter = 1 To pcount
                    Dim para As New Paragraph
                    parlist.Add(para)
                    Dim temp As String
                    myreader.ReadToFollowing("Paragraph")
                    ' Paragraph attributes are read by position (0 colour name, 1 weight, 2
                    ' alignment, 3 size), so their order in the XML matters.
                    temp = myreader.GetAttribute(0)
                    parlist(counter - 1).Foreground = New SolidColorBrush(ColorConverter.ConvertFromString(temp))
                    parlist(counter - 1).TextAlignment = myreader.GetAttribute(2)
                    parlist(counter - 1).FontSize = myreader.GetAttribute(3)
                    parlist(counter - 1).FontWeight = New System.Windows.FontWeightConverter().ConvertFromString(myreader.GetAttribute(1))
                    parlist(counter - 1).Margin = New Thickness(0)
                    parlist(counter - 1).TextIndent = 3
                    parlist(counter - 1).LineStackingStrategy = LineStackingStrategy.MaxHeight
                    parlist(counter - 1).LineHeight = 18
                    temp = myreader.ReadInnerXml.ToString
                    ' Line breaks in the XML become spaces so the text wraps to the viewer width.
                    temp = Replace(temp, vbCrLf, " ")
                    parlist(counter - 1).Inlines.Add(temp)
                    ' The topic's last paragraph is also shown as the reference caption. Exit
                    ' While stops reading, since this topic is complete and the viewer already holds
                    ' myfd.
                    If counter = pcount Then
                        Ref.Text = temp
                        temp = ""
                        parlist(counter - 1).Inlines.Add(temp)
                        myfd.Blocks.Add(parlist(counter - 1))
                        Exit While
                    Else
                        myfd.Blocks.Add(parlist(counter - 1))
                    End If
                Next
                myscrol.Document = myfd
                ' A topic with no paragraphs ends the read too.
                Exit While
            End If
        End While
        myreader.Close()
    End Sub
End Class
