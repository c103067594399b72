''' <summary>The spectra that Scan draws: reading JCAMP-DX files and scaling by concentration.</summary>
Public Class JcampTests
    ''' <summary>
    ''' Parse steps X by (LASTX - FIRSTX) / (NPOINTS - 1) = 14 / 7 = 2, unscaled, while a line's
    ''' first value times XFACTOR places that line: 400 gives 800.
    ''' </summary>
    Const Header As String = "##TITLE=t" & vbLf & "##XFACTOR=2" & vbLf & "##YFACTOR=0.001" & vbLf &
        "##FIRSTX=800" & vbLf & "##LASTX=814" & vbLf & "##NPOINTS=8" & vbLf & "##XYDATA=(X++(Y..Y))" & vbLf

    <Fact>
    Public Sub ReadsAffnTableWithFactors()
        ' The $$ comment is cut off, 4E+02 reads as 400, and 404 × 2 = 808 starts the second line,
        ' since no DIF ended the first.
        Dim p = Jcamp.Parse(Header & "400 100 -200,300 4E+02" & vbLf & "404 1.5 +6 $$ comment" & vbLf & "##END=")
        Assert.Equal({800.0, 802, 804, 806, 808, 810}, p.Select(Function(q) q(0)))
        Assert.Equal({0.1, -0.2, 0.3, 0.4, 0.0015, 0.006}, p.Select(Function(q) Math.Round(q(1), 6)))
    End Sub

    <Fact>
    Public Sub ReadsSqzDifDupAndDropsTheCheckValue()
        ' 400: 10 12 14 14 14, then the next line repeats 14 as its check value: 9, -3.
        Dim p = Jcamp.Parse(Header & "400A0KT%T" & vbLf & "404A4nj2" & vbLf & "##END=")
        ' In 404A4nj2, A4 is 14, n is a DIF of -5 and j2 one of -12; the first line ended in DIF,
        ' so 14 is skipped and X goes on at 810.
        Assert.Equal({10.0, 12, 14, 14, 14, 9, -3}, p.Select(Function(q) Math.Round(q(1) * 1000, 6)))
        Assert.Equal({800.0, 802, 804, 806, 808, 810, 812}, p.Select(Function(q) q(0)))
    End Sub

    <Fact>
    Public Sub ReadsPointTable()
        ' Commas, semicolons and spaces only separate values; with no XFACTOR, X keeps a factor of
        ' 1.
        Dim p = Jcamp.Parse("##YFACTOR=10" & vbLf & "##XYPOINTS=(XY..XY)" & vbLf & "500, 0.1; 502,0.2" & vbLf & "504 0.3" & vbLf & "##END=")
        Assert.Equal({500.0, 502, 504}, p.Select(Function(q) q(0)))
        Assert.Equal({1.0, 2, 3}, p.Select(Function(q) Math.Round(q(1), 6)))
    End Sub

    <Fact>
    Public Sub FileWithNoDataGivesNoPoints()
        Assert.Empty(Jcamp.Parse(""))
        Assert.Empty(Jcamp.ToScreen(Jcamp.Parse("##TITLE=x" & vbLf & "##END="), 1, 100, 100, 2))
    End Sub

    <Fact>
    Public Sub TwiceTheMolarityDrawsTwiceAsHigh()
        Dim points As New List(Of Double()) From {New Double() {400, 0}, New Double() {500, 0.5}}
        ' Conc = 0.1 / molarity: 0.1 M gives 1, 0.2 M gives 0.5.
        Dim single1 = Jcamp.ToScreen(points, 1, 200, 100, 2)
        Dim double1 = Jcamp.ToScreen(points, 0.5, 200, 100, 2)
        Assert.Equal({0.0, 200}, single1.Select(Function(q) q(0)))
        Assert.Equal(100 - single1(1)(1), (100 - double1(1)(1)) / 2)
        ' Conc 1 gives absorbance 0.5 and y = 100 - 0.5 / 2 × 100 = 75; Conc 0.5 gives 1 and y =
        ' 50.
        Assert.Equal(75.0, single1(1)(1))
    End Sub

    <Theory>
    <InlineData("KMnO4", 526)>
    <InlineData("K2Cr2O7", 380)>
    Public Sub ShippedSpectraCoverTheVisibleRange(component As String, peak As Double)
        Dim p = Jcamp.Parse(File.ReadAllText(Path.Combine("Components", component & ".jdx")))
        Assert.Equal(201, p.Count)
        Assert.Equal(780.0, p.Last()(0))
        Assert.Equal(peak, p.OrderBy(Function(q) q(1)).Last()(0))
    End Sub
End Class
