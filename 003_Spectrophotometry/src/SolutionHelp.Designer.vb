Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
 Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Public Class SolutionHelp
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector
    
    #ExternalSource("..\..\Solutions.xaml",33)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents g1 As System.Windows.Controls.Grid
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",34)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents MainCanvas As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",38)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas0 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",39)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title0 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",41)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SourceTreeView As System.Windows.Controls.TreeView
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",88)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas1 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",90)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txb1 As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",108)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txb2 As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",126)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txb3 As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",142)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas2 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",147)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Solution0 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",187)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Cell0 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",188)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon01 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",189)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon02 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",198)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title012 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",199)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title013 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",213)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas3 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",214)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title11 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",218)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Solution As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",219)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Cell As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",289)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave4 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",290)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask10 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",291)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P11 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",293)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P13 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",294)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P14 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",295)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P12 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",297)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave110 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",298)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask110 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",299)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P111 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",301)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P113 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",302)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P114 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",303)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P112 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",305)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave1110 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",306)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask1110 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",307)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P1111 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",309)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P1113 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",310)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P1114 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",311)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P1112 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",313)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave11110 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",314)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask11110 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",315)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P11111 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",317)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P11113 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",318)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P11114 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",319)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P11112 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",335)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents AnimControl1 As AnimControl.AnimControl
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",336)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon11 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",339)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon12 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",342)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon13 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",344)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon14 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",345)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon15 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",346)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon16 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",348)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas4 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",351)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title21 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",353)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Solution2 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",354)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Cell2 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",355)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave13 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",356)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask14 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",357)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P141 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",359)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P143 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",360)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P144 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",361)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P142 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",363)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave15 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",364)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask15 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",365)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P151 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",367)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P153 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",368)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P154 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",369)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P152 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",371)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave16 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",372)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask16 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",373)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P161 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",375)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P163 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",376)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P164 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",377)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P162 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",379)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Wave12 As SineWave.Wave
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",380)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Mask12 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",381)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P121 As System.Windows.Media.PathFigure
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",383)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P123 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",384)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P124 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",385)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents P122 As System.Windows.Media.LineSegment
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",392)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents AnimControl2 As AnimControl.AnimControl
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",393)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon21 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",396)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon22 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",399)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas5 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",402)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title31 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",407)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Cell3 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",408)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Beam31 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",416)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title32 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",424)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title33 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",432)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title034 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",437)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon1 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",438)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon2 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",439)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon3 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",440)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon4 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",442)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecule1 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",443)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecule2 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",444)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecule3 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",445)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Solution3 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",446)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents AnimControl4 As AnimControl.AnimControl
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",451)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas6 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",452)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title5 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",453)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon51 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",454)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon52 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",455)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon53 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",456)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon54 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",481)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas7 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",482)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title6 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",483)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecule61 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",485)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecule62 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",486)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecule63 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",487)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon61 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",488)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon62 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",489)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Photon63 As Photon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",490)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Source52 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",491)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow1 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",492)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow2 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",493)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow3 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",494)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow4 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",495)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow5 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",496)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow6 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",497)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow7 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",498)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow8 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",499)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Shadow9 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",502)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents balloon61 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",505)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents balloon62 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",508)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents balloon63 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",511)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents balloon64 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",513)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas8 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",540)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon71 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",542)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon72 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",544)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon73 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",546)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon74 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",548)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon75 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",550)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon76 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",555)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas9 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",558)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title80 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",561)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title81 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",564)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecules As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",565)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon81 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",569)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecules82 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",570)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecules83 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",572)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon82 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",575)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecules84 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",576)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon83 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",580)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecules85 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",581)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Molecules86 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",582)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon84 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",617)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas10 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",618)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Fig133 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",620)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Grid9 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",625)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon94 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",626)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon95 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",650)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas11 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",653)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents curve101 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",654)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents curve102 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",655)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents curve103 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",656)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Fig134 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",658)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Grid10 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",664)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas12 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",665)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Title10 As System.Windows.Controls.TextBlock
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",666)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Fig135 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",667)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Fig136 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",668)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Curve105 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",669)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents curve106 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",670)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents curve104 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",671)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents band10 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",672)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents AbsChange101 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",674)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents band102 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",675)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents AbsChange102 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",677)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon101 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",678)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon102 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",679)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon103 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",680)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Balloon104 As Balloon1.Balloon
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",685)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents SolutionCanvas13 As System.Windows.Controls.Canvas
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",686)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Fig137 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",688)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Grid11 As System.Windows.Shapes.Path
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",694)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Next1 As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",695)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Prev1 As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Solutions.xaml",696)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Home As System.Windows.Controls.Button
    
    #End ExternalSource
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As System.Uri = New System.Uri("/Spectrophotometry;component/solutionhelp.xaml", System.UriKind.Relative)
        
        #ExternalSource("..\..\Solutions.xaml",1)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
        
        #End ExternalSource
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Function _CreateDelegate(ByVal delegateType As System.Type, ByVal handler As String) As System.[Delegate]
        Return System.[Delegate].CreateDelegate(delegateType, Me, handler)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1502:AvoidExcessiveComplexity"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Sub System_Windows_Markup_IComponentConnector_Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.g1 = CType(target,System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 2) Then
            Me.MainCanvas = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 3) Then
            
            #ExternalSource("..\..\Solutions.xaml",103)
            AddHandler CType(target,System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            
            #End ExternalSource
            
            #ExternalSource("..\..\Solutions.xaml",104)
            AddHandler CType(target,System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            
            #End ExternalSource
            
            Return
        End If
        If (connectionId = 4) Then
            
            #ExternalSource("..\..\Solutions.xaml",115)
            AddHandler CType(target,System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            
            #End ExternalSource
            
            #ExternalSource("..\..\Solutions.xaml",116)
            AddHandler CType(target,System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            
            #End ExternalSource
            
            Return
        End If
        If (connectionId = 5) Then
            
            #ExternalSource("..\..\Solutions.xaml",127)
            AddHandler CType(target,System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            
            #End ExternalSource
            
            #ExternalSource("..\..\Solutions.xaml",128)
            AddHandler CType(target,System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            
            #End ExternalSource
            
            Return
        End If
        If (connectionId = 6) Then
            Me.SolutionCanvas0 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 7) Then
            Me.Title0 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 8) Then
            Me.SourceTreeView = CType(target,System.Windows.Controls.TreeView)
            Return
        End If
        If (connectionId = 9) Then
            Me.SolutionCanvas1 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 10) Then
            Me.txb1 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 11) Then
            Me.txb2 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 12) Then
            Me.txb3 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 13) Then
            Me.SolutionCanvas2 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 14) Then
            Me.Solution0 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 15) Then
            Me.Cell0 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 16) Then
            Me.Balloon01 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 17) Then
            Me.Balloon02 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 18) Then
            Me.Title012 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 19) Then
            Me.Title013 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 20) Then
            Me.SolutionCanvas3 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 21) Then
            Me.Title11 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 22) Then
            Me.Solution = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 23) Then
            Me.Cell = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 24) Then
            Me.Wave4 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 25) Then
            Me.Mask10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 26) Then
            Me.P11 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 27) Then
            Me.P13 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 28) Then
            Me.P14 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 29) Then
            Me.P12 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 30) Then
            Me.Wave110 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 31) Then
            Me.Mask110 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 32) Then
            Me.P111 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 33) Then
            Me.P113 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 34) Then
            Me.P114 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 35) Then
            Me.P112 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 36) Then
            Me.Wave1110 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 37) Then
            Me.Mask1110 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 38) Then
            Me.P1111 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 39) Then
            Me.P1113 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 40) Then
            Me.P1114 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 41) Then
            Me.P1112 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 42) Then
            Me.Wave11110 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 43) Then
            Me.Mask11110 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 44) Then
            Me.P11111 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 45) Then
            Me.P11113 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 46) Then
            Me.P11114 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 47) Then
            Me.P11112 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 48) Then
            Me.AnimControl1 = CType(target,AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 49) Then
            Me.Balloon11 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 50) Then
            Me.Balloon12 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 51) Then
            Me.Balloon13 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 52) Then
            Me.Balloon14 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 53) Then
            Me.Balloon15 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 54) Then
            Me.Balloon16 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 55) Then
            Me.SolutionCanvas4 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 56) Then
            Me.Title21 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 57) Then
            Me.Solution2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 58) Then
            Me.Cell2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 59) Then
            Me.Wave13 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 60) Then
            Me.Mask14 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 61) Then
            Me.P141 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 62) Then
            Me.P143 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 63) Then
            Me.P144 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 64) Then
            Me.P142 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 65) Then
            Me.Wave15 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 66) Then
            Me.Mask15 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 67) Then
            Me.P151 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 68) Then
            Me.P153 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 69) Then
            Me.P154 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 70) Then
            Me.P152 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 71) Then
            Me.Wave16 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 72) Then
            Me.Mask16 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 73) Then
            Me.P161 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 74) Then
            Me.P163 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 75) Then
            Me.P164 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 76) Then
            Me.P162 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 77) Then
            Me.Wave12 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 78) Then
            Me.Mask12 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 79) Then
            Me.P121 = CType(target,System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 80) Then
            Me.P123 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 81) Then
            Me.P124 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 82) Then
            Me.P122 = CType(target,System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 83) Then
            Me.AnimControl2 = CType(target,AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 84) Then
            Me.Balloon21 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 85) Then
            Me.Balloon22 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 86) Then
            Me.SolutionCanvas5 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 87) Then
            Me.Title31 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 88) Then
            Me.Cell3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 89) Then
            Me.Beam31 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 90) Then
            Me.Title32 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 91) Then
            Me.Title33 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 92) Then
            Me.Title034 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 93) Then
            Me.Photon1 = CType(target,Photon)
            Return
        End If
        If (connectionId = 94) Then
            Me.Photon2 = CType(target,Photon)
            Return
        End If
        If (connectionId = 95) Then
            Me.Photon3 = CType(target,Photon)
            Return
        End If
        If (connectionId = 96) Then
            Me.Photon4 = CType(target,Photon)
            Return
        End If
        If (connectionId = 97) Then
            Me.Molecule1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 98) Then
            Me.Molecule2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 99) Then
            Me.Molecule3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 100) Then
            Me.Solution3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 101) Then
            Me.AnimControl4 = CType(target,AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 102) Then
            Me.SolutionCanvas6 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 103) Then
            Me.Title5 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 104) Then
            Me.Balloon51 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 105) Then
            Me.Balloon52 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 106) Then
            Me.Balloon53 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 107) Then
            Me.Balloon54 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 108) Then
            Me.SolutionCanvas7 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 109) Then
            Me.Title6 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 110) Then
            Me.Molecule61 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 111) Then
            Me.Molecule62 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 112) Then
            Me.Molecule63 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 113) Then
            Me.Photon61 = CType(target,Photon)
            Return
        End If
        If (connectionId = 114) Then
            Me.Photon62 = CType(target,Photon)
            Return
        End If
        If (connectionId = 115) Then
            Me.Photon63 = CType(target,Photon)
            Return
        End If
        If (connectionId = 116) Then
            Me.Source52 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 117) Then
            Me.Shadow1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 118) Then
            Me.Shadow2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 119) Then
            Me.Shadow3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 120) Then
            Me.Shadow4 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 121) Then
            Me.Shadow5 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 122) Then
            Me.Shadow6 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 123) Then
            Me.Shadow7 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 124) Then
            Me.Shadow8 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 125) Then
            Me.Shadow9 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 126) Then
            Me.balloon61 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 127) Then
            Me.balloon62 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 128) Then
            Me.balloon63 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 129) Then
            Me.balloon64 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 130) Then
            Me.SolutionCanvas8 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 131) Then
            Me.Balloon71 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 132) Then
            Me.Balloon72 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 133) Then
            Me.Balloon73 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 134) Then
            Me.Balloon74 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 135) Then
            Me.Balloon75 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 136) Then
            Me.Balloon76 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 137) Then
            Me.SolutionCanvas9 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 138) Then
            Me.Title80 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 139) Then
            Me.Title81 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 140) Then
            Me.Molecules = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 141) Then
            Me.Balloon81 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 142) Then
            Me.Molecules82 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 143) Then
            Me.Molecules83 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 144) Then
            Me.Balloon82 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 145) Then
            Me.Molecules84 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 146) Then
            Me.Balloon83 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 147) Then
            Me.Molecules85 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 148) Then
            Me.Molecules86 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 149) Then
            Me.Balloon84 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 150) Then
            Me.SolutionCanvas10 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 151) Then
            Me.Fig133 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 152) Then
            Me.Grid9 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 153) Then
            Me.Balloon94 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 154) Then
            Me.Balloon95 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 155) Then
            Me.SolutionCanvas11 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 156) Then
            Me.curve101 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 157) Then
            Me.curve102 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 158) Then
            Me.curve103 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 159) Then
            Me.Fig134 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 160) Then
            Me.Grid10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 161) Then
            Me.SolutionCanvas12 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 162) Then
            Me.Title10 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 163) Then
            Me.Fig135 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 164) Then
            Me.Fig136 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 165) Then
            Me.Curve105 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 166) Then
            Me.curve106 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 167) Then
            Me.curve104 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 168) Then
            Me.band10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 169) Then
            Me.AbsChange101 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 170) Then
            Me.band102 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 171) Then
            Me.AbsChange102 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 172) Then
            Me.Balloon101 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 173) Then
            Me.Balloon102 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 174) Then
            Me.Balloon103 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 175) Then
            Me.Balloon104 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 176) Then
            Me.SolutionCanvas13 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 177) Then
            Me.Fig137 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 178) Then
            Me.Grid11 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 179) Then
            Me.Next1 = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 180) Then
            Me.Prev1 = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 181) Then
            Me.Home = CType(target,System.Windows.Controls.Button)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
