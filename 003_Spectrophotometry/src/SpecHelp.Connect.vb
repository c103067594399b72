Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports System.Windows.Controls.Primitives

Partial Public Class SpecHelp
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    '''<summary>
    '''Name field for g1 control.
    '''</summary>
    Private WithEvents g1 As System.Windows.Controls.Grid

    '''<summary>
    '''Name field for MainCanvas control.
    '''</summary>
    Private WithEvents MainCanvas As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for SpHelpCanvas1F1 control.
    '''</summary>
    Private WithEvents SpHelpCanvas1F1 As System.Windows.Controls.Primitives.Popup

    '''<summary>
    '''Name field for SpHelpGrid1 control.
    '''</summary>
    Private WithEvents SpHelpGrid1 As System.Windows.Controls.Grid

    '''<summary>
    '''Name field for Ref control.
    '''</summary>
    Private WithEvents Ref As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for CloseSpHelpCanvas1F1 control.
    '''</summary>
    Private WithEvents CloseSpHelpCanvas1F1 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SpHelpCanvas0 control.
    '''</summary>
    Private WithEvents SpHelpCanvas0 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title0 control.
    '''</summary>
    Private WithEvents Title0 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SourceTreeView control.
    '''</summary>
    Private WithEvents SourceTreeView As System.Windows.Controls.TreeView

    '''<summary>
    '''Name field for SpHelpCanvas1 control.
    '''</summary>
    Private WithEvents SpHelpCanvas1 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title1 control.
    '''</summary>
    Private WithEvents Title1 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for GratingPath control.
    '''</summary>
    Private WithEvents GratingPath As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Emerging control.
    '''</summary>
    Private WithEvents Emerging As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Ref1 control.
    '''</summary>
    Private WithEvents Ref1 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for Ref2 control.
    '''</summary>
    Private WithEvents Ref2 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for Diffracted1 control.
    '''</summary>
    Private WithEvents Diffracted1 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for first1 control.
    '''</summary>
    Private WithEvents first1 As System.Windows.Media.PathFigure

    '''<summary>
    '''Name field for second1 control.
    '''</summary>
    Private WithEvents second1 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for third1 control.
    '''</summary>
    Private WithEvents third1 As System.Windows.Media.ArcSegment

    '''<summary>
    '''Name field for fourth1 control.
    '''</summary>
    Private WithEvents fourth1 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for Diffracted2 control.
    '''</summary>
    Private WithEvents Diffracted2 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for first2 control.
    '''</summary>
    Private WithEvents first2 As System.Windows.Media.PathFigure

    '''<summary>
    '''Name field for second2 control.
    '''</summary>
    Private WithEvents second2 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for third2 control.
    '''</summary>
    Private WithEvents third2 As System.Windows.Media.ArcSegment

    '''<summary>
    '''Name field for fourth2 control.
    '''</summary>
    Private WithEvents fourth2 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for Diffracted3 control.
    '''</summary>
    Private WithEvents Diffracted3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for first3 control.
    '''</summary>
    Private WithEvents first3 As System.Windows.Media.PathFigure

    '''<summary>
    '''Name field for second3 control.
    '''</summary>
    Private WithEvents second3 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for third3 control.
    '''</summary>
    Private WithEvents third3 As System.Windows.Media.ArcSegment

    '''<summary>
    '''Name field for fourth3 control.
    '''</summary>
    Private WithEvents fourth3 As System.Windows.Media.LineSegment

    '''<summary>
    '''Name field for DiffractedRef1 control.
    '''</summary>
    Private WithEvents DiffractedRef1 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef2 control.
    '''</summary>
    Private WithEvents DiffractedRef2 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef3 control.
    '''</summary>
    Private WithEvents DiffractedRef3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for FocalPlane control.
    '''</summary>
    Private WithEvents FocalPlane As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for EntranceSlit control.
    '''</summary>
    Private WithEvents EntranceSlit As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for ExitSlit control.
    '''</summary>
    Private WithEvents ExitSlit As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorLeft control.
    '''</summary>
    Private WithEvents MirrorLeft As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorRight control.
    '''</summary>
    Private WithEvents MirrorRight As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Balloon11 control.
    '''</summary>
    Private WithEvents Balloon11 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon12 control.
    '''</summary>
    Private WithEvents Balloon12 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon13 control.
    '''</summary>
    Private WithEvents Balloon13 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon14 control.
    '''</summary>
    Private WithEvents Balloon14 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon16 control.
    '''</summary>
    Private WithEvents Balloon16 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon18 control.
    '''</summary>
    Private WithEvents Balloon18 As Balloon1.Balloon

    '''<summary>
    '''Name field for SpHelpCanvas1Point1 control.
    '''</summary>
    Private WithEvents SpHelpCanvas1Point1 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title1Point1 control.
    '''</summary>
    Private WithEvents Title1Point1 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SpecSlider control.
    '''</summary>
    Private WithEvents SpecSlider As System.Windows.Controls.Slider

    '''<summary>
    '''Name field for SpHelpCanvas2 control.
    '''</summary>
    Private WithEvents SpHelpCanvas2 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title2 control.
    '''</summary>
    Private WithEvents Title2 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Absorption control.
    '''</summary>
    Private WithEvents Absorption As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Beam control.
    '''</summary>
    Private WithEvents Beam As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Monochromator control.
    '''</summary>
    Private WithEvents Monochromator As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Slit control.
    '''</summary>
    Private WithEvents Slit As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for SampleCell control.
    '''</summary>
    Private WithEvents SampleCell As System.Windows.Shapes.Rectangle

    '''<summary>
    '''Name field for ReferenceCell control.
    '''</summary>
    Private WithEvents ReferenceCell As System.Windows.Shapes.Rectangle

    '''<summary>
    '''Name field for Source control.
    '''</summary>
    Private WithEvents Source As System.Windows.Shapes.Ellipse

    '''<summary>
    '''Name field for Lense control.
    '''</summary>
    Private WithEvents Lense As System.Windows.Shapes.Ellipse

    '''<summary>
    '''Name field for Detector control.
    '''</summary>
    Private WithEvents Detector As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Curve21 control.
    '''</summary>
    Private WithEvents Curve21 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for VisStop21 control.
    '''</summary>
    Private WithEvents VisStop21 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for TransStop21 control.
    '''</summary>
    Private WithEvents TransStop21 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for Curve22 control.
    '''</summary>
    Private WithEvents Curve22 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for VisStop22 control.
    '''</summary>
    Private WithEvents VisStop22 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for TransStop22 control.
    '''</summary>
    Private WithEvents TransStop22 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for Balloon15 control.
    '''</summary>
    Private WithEvents Balloon15 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon17 control.
    '''</summary>
    Private WithEvents Balloon17 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon20 control.
    '''</summary>
    Private WithEvents Balloon20 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon21 control.
    '''</summary>
    Private WithEvents Balloon21 As Balloon1.Balloon

    '''<summary>
    '''Name field for P02 control.
    '''</summary>
    Private WithEvents P02 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for P2 control.
    '''</summary>
    Private WithEvents P2 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for T2 control.
    '''</summary>
    Private WithEvents T2 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SpHelpCanvas3 control.
    '''</summary>
    Private WithEvents SpHelpCanvas3 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title3 control.
    '''</summary>
    Private WithEvents Title3 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Absorption3 control.
    '''</summary>
    Private WithEvents Absorption3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Beam3 control.
    '''</summary>
    Private WithEvents Beam3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Monochromator3 control.
    '''</summary>
    Private WithEvents Monochromator3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Slit3 control.
    '''</summary>
    Private WithEvents Slit3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for SampleCell3 control.
    '''</summary>
    Private WithEvents SampleCell3 As System.Windows.Shapes.Rectangle

    '''<summary>
    '''Name field for ReferenceCell3 control.
    '''</summary>
    Private WithEvents ReferenceCell3 As System.Windows.Shapes.Rectangle

    '''<summary>
    '''Name field for Source3 control.
    '''</summary>
    Private WithEvents Source3 As System.Windows.Shapes.Ellipse

    '''<summary>
    '''Name field for Lense3 control.
    '''</summary>
    Private WithEvents Lense3 As System.Windows.Shapes.Ellipse

    '''<summary>
    '''Name field for Detector3 control.
    '''</summary>
    Private WithEvents Detector3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Curve31 control.
    '''</summary>
    Private WithEvents Curve31 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for VisStop31 control.
    '''</summary>
    Private WithEvents VisStop31 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for TransStop31 control.
    '''</summary>
    Private WithEvents TransStop31 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for Curve32 control.
    '''</summary>
    Private WithEvents Curve32 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for VisStop32 control.
    '''</summary>
    Private WithEvents VisStop32 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for TransStop32 control.
    '''</summary>
    Private WithEvents TransStop32 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for Balloon31 control.
    '''</summary>
    Private WithEvents Balloon31 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon32 control.
    '''</summary>
    Private WithEvents Balloon32 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon33 control.
    '''</summary>
    Private WithEvents Balloon33 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon34 control.
    '''</summary>
    Private WithEvents Balloon34 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon35 control.
    '''</summary>
    Private WithEvents Balloon35 As Balloon1.Balloon

    '''<summary>
    '''Name field for P03 control.
    '''</summary>
    Private WithEvents P03 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for P3 control.
    '''</summary>
    Private WithEvents P3 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for T3 control.
    '''</summary>
    Private WithEvents T3 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Detector32 control.
    '''</summary>
    Private WithEvents Detector32 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for BeamSplitter3 control.
    '''</summary>
    Private WithEvents BeamSplitter3 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for ReferenceBeam control.
    '''</summary>
    Private WithEvents ReferenceBeam As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for SpHelpCanvas4 control.
    '''</summary>
    Private WithEvents SpHelpCanvas4 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title4 control.
    '''</summary>
    Private WithEvents Title4 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for DiodeArray control.
    '''</summary>
    Private WithEvents DiodeArray As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Monochromator4 control.
    '''</summary>
    Private WithEvents Monochromator4 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for SampleCell4 control.
    '''</summary>
    Private WithEvents SampleCell4 As System.Windows.Shapes.Rectangle

    '''<summary>
    '''Name field for ReferenceCell4 control.
    '''</summary>
    Private WithEvents ReferenceCell4 As System.Windows.Shapes.Rectangle

    '''<summary>
    '''Name field for Source4 control.
    '''</summary>
    Private WithEvents Source4 As System.Windows.Shapes.Ellipse

    '''<summary>
    '''Name field for Ellipse2 control.
    '''</summary>
    Private WithEvents Ellipse2 As System.Windows.Shapes.Ellipse

    '''<summary>
    '''Name field for Curve41 control.
    '''</summary>
    Private WithEvents Curve41 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for VisStop41 control.
    '''</summary>
    Private WithEvents VisStop41 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for TransStop41 control.
    '''</summary>
    Private WithEvents TransStop41 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for Curve42 control.
    '''</summary>
    Private WithEvents Curve42 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for VisStop42 control.
    '''</summary>
    Private WithEvents VisStop42 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for TransStop42 control.
    '''</summary>
    Private WithEvents TransStop42 As System.Windows.Media.GradientStop

    '''<summary>
    '''Name field for Balloon41 control.
    '''</summary>
    Private WithEvents Balloon41 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon42 control.
    '''</summary>
    Private WithEvents Balloon42 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon43 control.
    '''</summary>
    Private WithEvents Balloon43 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon44 control.
    '''</summary>
    Private WithEvents Balloon44 As Balloon1.Balloon

    '''<summary>
    '''Name field for Emerging4 control.
    '''</summary>
    Private WithEvents Emerging4 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Reflected4 control.
    '''</summary>
    Private WithEvents Reflected4 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted44 control.
    '''</summary>
    Private WithEvents Diffracted44 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted41 control.
    '''</summary>
    Private WithEvents Diffracted41 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted42 control.
    '''</summary>
    Private WithEvents Diffracted42 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted43 control.
    '''</summary>
    Private WithEvents Diffracted43 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef41 control.
    '''</summary>
    Private WithEvents DiffractedRef41 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef42 control.
    '''</summary>
    Private WithEvents DiffractedRef42 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef43 control.
    '''</summary>
    Private WithEvents DiffractedRef43 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef44 control.
    '''</summary>
    Private WithEvents DiffractedRef44 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorLeft4 control.
    '''</summary>
    Private WithEvents MirrorLeft4 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorRight4 control.
    '''</summary>
    Private WithEvents MirrorRight4 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Grating4 control.
    '''</summary>
    Private WithEvents Grating4 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for SpHelpCanvas5 control.
    '''</summary>
    Private WithEvents SpHelpCanvas5 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title5 control.
    '''</summary>
    Private WithEvents Title5 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SubTitle51 control.
    '''</summary>
    Private WithEvents SubTitle51 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SubTitle52 control.
    '''</summary>
    Private WithEvents SubTitle52 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SubTitle53 control.
    '''</summary>
    Private WithEvents SubTitle53 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SubTitle54 control.
    '''</summary>
    Private WithEvents SubTitle54 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SubTitle55 control.
    '''</summary>
    Private WithEvents SubTitle55 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SpHelpCanvas6 control.
    '''</summary>
    Private WithEvents SpHelpCanvas6 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title6 control.
    '''</summary>
    Private WithEvents Title6 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for GratingPath6 control.
    '''</summary>
    Private WithEvents GratingPath6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Emerging6 control.
    '''</summary>
    Private WithEvents Emerging6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Reflected6 control.
    '''</summary>
    Private WithEvents Reflected6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted61 control.
    '''</summary>
    Private WithEvents Diffracted61 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted62 control.
    '''</summary>
    Private WithEvents Diffracted62 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted63 control.
    '''</summary>
    Private WithEvents Diffracted63 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef61 control.
    '''</summary>
    Private WithEvents DiffractedRef61 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef62 control.
    '''</summary>
    Private WithEvents DiffractedRef62 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef63 control.
    '''</summary>
    Private WithEvents DiffractedRef63 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for FocalPlane6 control.
    '''</summary>
    Private WithEvents FocalPlane6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for EntranceSlit6 control.
    '''</summary>
    Private WithEvents EntranceSlit6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for ExitSlit6 control.
    '''</summary>
    Private WithEvents ExitSlit6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorLeft6 control.
    '''</summary>
    Private WithEvents MirrorLeft6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorRight6 control.
    '''</summary>
    Private WithEvents MirrorRight6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Detector6 control.
    '''</summary>
    Private WithEvents Detector6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Dust61 control.
    '''</summary>
    Private WithEvents Dust61 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DustBeam61 control.
    '''</summary>
    Private WithEvents DustBeam61 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Dust62 control.
    '''</summary>
    Private WithEvents Dust62 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DustBeam62 control.
    '''</summary>
    Private WithEvents DustBeam62 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for SurfaceRoughnes6 control.
    '''</summary>
    Private WithEvents SurfaceRoughnes6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for RoughnessBeam61 control.
    '''</summary>
    Private WithEvents RoughnessBeam61 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Balloon61 control.
    '''</summary>
    Private WithEvents Balloon61 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon62 control.
    '''</summary>
    Private WithEvents Balloon62 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon63 control.
    '''</summary>
    Private WithEvents Balloon63 As Balloon1.Balloon

    '''<summary>
    '''Name field for Balloon64 control.
    '''</summary>
    Private WithEvents Balloon64 As Balloon1.Balloon

    '''<summary>
    '''Name field for SubTitle61 control.
    '''</summary>
    Private WithEvents SubTitle61 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SpHelpCanvas7 control.
    '''</summary>
    Private WithEvents SpHelpCanvas7 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title7 control.
    '''</summary>
    Private WithEvents Title7 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Emerging7 control.
    '''</summary>
    Private WithEvents Emerging7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Reflected7 control.
    '''</summary>
    Private WithEvents Reflected7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted71 control.
    '''</summary>
    Private WithEvents Diffracted71 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Diffracted73 control.
    '''</summary>
    Private WithEvents Diffracted73 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef71 control.
    '''</summary>
    Private WithEvents DiffractedRef71 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for DiffractedRef73 control.
    '''</summary>
    Private WithEvents DiffractedRef73 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for FocalPlane7 control.
    '''</summary>
    Private WithEvents FocalPlane7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for EntranceSlit7 control.
    '''</summary>
    Private WithEvents EntranceSlit7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for ExitSlit7 control.
    '''</summary>
    Private WithEvents ExitSlit7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Grating7 control.
    '''</summary>
    Private WithEvents Grating7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for r62 control.
    '''</summary>
    Private WithEvents r62 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for r63 control.
    '''</summary>
    Private WithEvents r63 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for txr63 control.
    '''</summary>
    Private WithEvents txr63 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for r64 control.
    '''</summary>
    Private WithEvents r64 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for r65 control.
    '''</summary>
    Private WithEvents r65 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for txr65 control.
    '''</summary>
    Private WithEvents txr65 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for i61 control.
    '''</summary>
    Private WithEvents i61 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for i62 control.
    '''</summary>
    Private WithEvents i62 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for txi62 control.
    '''</summary>
    Private WithEvents txi62 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Normal6 control.
    '''</summary>
    Private WithEvents Normal6 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorLeft7 control.
    '''</summary>
    Private WithEvents MirrorLeft7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for MirrorRight7 control.
    '''</summary>
    Private WithEvents MirrorRight7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for Slit7 control.
    '''</summary>
    Private WithEvents Slit7 As System.Windows.Shapes.Path

    '''<summary>
    '''Name field for txb7 control.
    '''</summary>
    Private WithEvents txb7 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for SpHelpCanvas8 control.
    '''</summary>
    Private WithEvents SpHelpCanvas8 As System.Windows.Controls.Canvas

    '''<summary>
    '''Name field for Title8 control.
    '''</summary>
    Private WithEvents Title8 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Title82 control.
    '''</summary>
    Private WithEvents Title82 As System.Windows.Controls.TextBlock

    '''<summary>
    '''Name field for Next1 control.
    '''</summary>
    Private WithEvents Next1 As System.Windows.Controls.Button

    '''<summary>
    '''Name field for Prev1 control.
    '''</summary>
    Private WithEvents Prev1 As System.Windows.Controls.Button

    '''<summary>
    '''Name field for Home control.
    '''</summary>
    Private WithEvents Home As System.Windows.Controls.Button

    ''' <summary>
    ''' The XAML loader calls Connect once for each named or event-bearing object in the markup,
    ''' passing the id that object was given. Ids are numbered in markup order, so the ids here must
    ''' stay in step with the markup. Inserting, removing or moving an object there shifts every
    ''' later id, and this method would then cast the wrong object into each field. If the types
    ''' differ, CType throws InvalidCastException. Each id is handled by exactly one branch, which
    ''' returns at once. The attributes hide the method from editor completion and mark it as
    ''' non-user code for the debugger.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never), _
     System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Ids 1 to 5 are storyboards, not elements. Nothing is stored for them; only the two
        ' handlers are attached.
        If (connectionId = 1) Then
            ' Completed fires when the storyboard's timeline finishes. A storyboard that repeats
            ' forever never raises it, so st_completed would not run for such a storyboard.
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            ' CurrentTimeInvalidated is raised on every clock tick while the storyboard runs, and
            ' also when it begins, pauses or stops. st_CurrentTimeInvalidated therefore runs many
            ' times per second and must stay cheap.
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        ' This is the same pair of handlers as id 1. All five storyboards share st_completed and
        ' st_CurrentTimeInvalidated, so a handler can tell them apart only through its sender
        ' argument.
        If (connectionId = 2) Then
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        ' A storyboard added to the markup gets no handlers unless it receives a branch like ids 1
        ' to 5. Its id would also push every later id up by one.
        If (connectionId = 3) Then
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 4) Then
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 5) Then
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        ' From id 6 on, each id stores one object in its field. The fields are WithEvents, so
        ' assigning one attaches any Handles clauses declared for it in the class. Until Connect
        ' reaches that id, the field is Nothing and those handlers are not attached.
        If (connectionId = 6) Then
            Me.g1 = CType(target, System.Windows.Controls.Grid)
            Return
        End If
        ' MainCanvas follows g1 in markup order, so every page canvas and control after it has a
        ' larger id.
        If (connectionId = 7) Then
            Me.MainCanvas = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        ' Despite the canvas-style name, this field is a Popup. The markup element must be a Popup
        ' or the cast throws. A Popup shows its child in its own window rather than inside
        ' MainCanvas.
        If (connectionId = 8) Then
            Me.SpHelpCanvas1F1 = CType(target, System.Windows.Controls.Primitives.Popup)
            Return
        End If
        If (connectionId = 9) Then
            Me.SpHelpGrid1 = CType(target, System.Windows.Controls.Grid)
            Return
        End If
        ' Ref is a TextBlock, unlike Ref1 and Ref2 below, which are LineSegments. The names are
        ' similar but the types are not.
        If (connectionId = 10) Then
            Me.Ref = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 11) Then
            Me.CloseSpHelpCanvas1F1 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 12 to 14 belong to the objects between SpHelpCanvas0 and SpHelpCanvas1 in the
        ' markup.
        If (connectionId = 12) Then
            Me.SpHelpCanvas0 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 13) Then
            Me.Title0 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' SourceTreeView is the only TreeView here. No selection handler is attached in this
        ' method.
        If (connectionId = 14) Then
            Me.SourceTreeView = CType(target, System.Windows.Controls.TreeView)
            Return
        End If
        ' Ids 15 to 49 cover the objects from SpHelpCanvas1 up to SpHelpCanvas1Point1 in markup
        ' order.
        If (connectionId = 15) Then
            Me.SpHelpCanvas1 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 16) Then
            Me.Title1 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 17) Then
            Me.GratingPath = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 18) Then
            Me.Emerging = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Ref1 and Ref2 are geometry segments, not elements. They cannot be found by walking the
        ' visual tree, so these fields are the direct way to read or change their points.
        If (connectionId = 19) Then
            Me.Ref1 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 20) Then
            Me.Ref2 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 21) Then
            Me.Diffracted1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' first1, second1, third1 and fourth1 are a PathFigure and its LineSegment, ArcSegment and
        ' LineSegment. They come right after Diffracted1 in markup order. Changing a segment here
        ' changes the geometry it belongs to, not a copy.
        If (connectionId = 22) Then
            Me.first1 = CType(target, System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 23) Then
            Me.second1 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 24) Then
            Me.third1 = CType(target, System.Windows.Media.ArcSegment)
            Return
        End If
        If (connectionId = 25) Then
            Me.fourth1 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 26) Then
            Me.Diffracted2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Ids 27 to 30 repeat the figure-and-segments pattern of ids 22 to 25 for the objects
        ' after Diffracted2.
        If (connectionId = 27) Then
            Me.first2 = CType(target, System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 28) Then
            Me.second2 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 29) Then
            Me.third2 = CType(target, System.Windows.Media.ArcSegment)
            Return
        End If
        If (connectionId = 30) Then
            Me.fourth2 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 31) Then
            Me.Diffracted3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Ids 32 to 35 repeat the same pattern for the objects after Diffracted3.
        If (connectionId = 32) Then
            Me.first3 = CType(target, System.Windows.Media.PathFigure)
            Return
        End If
        If (connectionId = 33) Then
            Me.second3 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 34) Then
            Me.third3 = CType(target, System.Windows.Media.ArcSegment)
            Return
        End If
        If (connectionId = 35) Then
            Me.fourth3 = CType(target, System.Windows.Media.LineSegment)
            Return
        End If
        If (connectionId = 36) Then
            Me.DiffractedRef1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 37) Then
            Me.DiffractedRef2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 38) Then
            Me.DiffractedRef3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 39) Then
            Me.FocalPlane = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 40) Then
            Me.EntranceSlit = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 41) Then
            Me.ExitSlit = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 42) Then
            Me.MirrorLeft = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 43) Then
            Me.MirrorRight = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' The Balloon11 to Balloon18 fields are not numbered in markup order. Balloon15 and
        ' Balloon17 get ids 70 and 71 further down, so go by the ids, not the names, when matching
        ' fields to markup.
        If (connectionId = 44) Then
            Me.Balloon11 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 45) Then
            Me.Balloon12 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 46) Then
            Me.Balloon13 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 47) Then
            Me.Balloon14 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 48) Then
            Me.Balloon16 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 49) Then
            Me.Balloon18 = CType(target, Balloon1.Balloon)
            Return
        End If
        ' Ids 50 to 52 cover SpHelpCanvas1Point1, its title and SpecSlider.
        If (connectionId = 50) Then
            Me.SpHelpCanvas1Point1 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 51) Then
            Me.Title1Point1 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' No ValueChanged handler is attached to SpecSlider in this method. Any reaction to the
        ' slider must be wired through the WithEvents field or elsewhere in the class.
        If (connectionId = 52) Then
            Me.SpecSlider = CType(target, System.Windows.Controls.Slider)
            Return
        End If
        ' Ids 53 to 76 cover the objects from SpHelpCanvas2 up to SpHelpCanvas3 in markup order.
        If (connectionId = 53) Then
            Me.SpHelpCanvas2 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 54) Then
            Me.Title2 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 55) Then
            Me.Absorption = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 56) Then
            Me.Beam = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 57) Then
            Me.Monochromator = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 58) Then
            Me.Slit = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 59) Then
            Me.SampleCell = CType(target, System.Windows.Shapes.Rectangle)
            Return
        End If
        If (connectionId = 60) Then
            Me.ReferenceCell = CType(target, System.Windows.Shapes.Rectangle)
            Return
        End If
        If (connectionId = 61) Then
            Me.Source = CType(target, System.Windows.Shapes.Ellipse)
            Return
        End If
        If (connectionId = 62) Then
            Me.Lense = CType(target, System.Windows.Shapes.Ellipse)
            Return
        End If
        If (connectionId = 63) Then
            Me.Detector = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 64) Then
            Me.Curve21 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' VisStop21 and TransStop21 are GradientStops inside a brush, not elements. As with the
        ' geometry segments, these fields are the way to change a stop's colour or offset from
        ' code.
        If (connectionId = 65) Then
            Me.VisStop21 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 66) Then
            Me.TransStop21 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 67) Then
            Me.Curve22 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' This is the same pair of stops for the brush after Curve22. Each curve in ids 64 to 69,
        ' 88 to 93 and 113 to 118 has its own VisStop and TransStop fields.
        If (connectionId = 68) Then
            Me.VisStop22 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 69) Then
            Me.TransStop22 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        ' Balloon15, Balloon17, Balloon20 and Balloon21 come after the SpHelpCanvas2 objects in
        ' markup order, even though Balloon15 and Balloon17 share a name range with the earlier
        ' balloons.
        If (connectionId = 70) Then
            Me.Balloon15 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 71) Then
            Me.Balloon17 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 72) Then
            Me.Balloon20 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 73) Then
            Me.Balloon21 = CType(target, Balloon1.Balloon)
            Return
        End If
        ' P02, P2 and T2 are TextBlocks with ids 74 to 76, right before SpHelpCanvas3. P03, P3 and
        ' T3 at ids 99 to 101 repeat the trio for the next group.
        If (connectionId = 74) Then
            Me.P02 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 75) Then
            Me.P2 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 76) Then
            Me.T2 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 77 to 104 cover the objects from SpHelpCanvas3 up to SpHelpCanvas4 in markup order.
        If (connectionId = 77) Then
            Me.SpHelpCanvas3 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 78) Then
            Me.Title3 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 79 to 93 repeat the layout of ids 55 to 69 field for field, with a 3 suffix. Keep
        ' both runs in step if one layout changes.
        If (connectionId = 79) Then
            Me.Absorption3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 80) Then
            Me.Beam3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 81) Then
            Me.Monochromator3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 82) Then
            Me.Slit3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 83) Then
            Me.SampleCell3 = CType(target, System.Windows.Shapes.Rectangle)
            Return
        End If
        If (connectionId = 84) Then
            Me.ReferenceCell3 = CType(target, System.Windows.Shapes.Rectangle)
            Return
        End If
        If (connectionId = 85) Then
            Me.Source3 = CType(target, System.Windows.Shapes.Ellipse)
            Return
        End If
        If (connectionId = 86) Then
            Me.Lense3 = CType(target, System.Windows.Shapes.Ellipse)
            Return
        End If
        If (connectionId = 87) Then
            Me.Detector3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 88) Then
            Me.Curve31 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 89) Then
            Me.VisStop31 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 90) Then
            Me.TransStop31 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 91) Then
            Me.Curve32 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 92) Then
            Me.VisStop32 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 93) Then
            Me.TransStop32 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 94) Then
            Me.Balloon31 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 95) Then
            Me.Balloon32 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 96) Then
            Me.Balloon33 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 97) Then
            Me.Balloon34 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 98) Then
            Me.Balloon35 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 99) Then
            Me.P03 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 100) Then
            Me.P3 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 101) Then
            Me.T3 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Detector32, BeamSplitter3 and ReferenceBeam have no counterpart in ids 53 to 76. They
        ' come after the balloons and text of this group in markup order.
        If (connectionId = 102) Then
            Me.Detector32 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 103) Then
            Me.BeamSplitter3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 104) Then
            Me.ReferenceBeam = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Ids 105 to 135 cover the objects from SpHelpCanvas4 up to SpHelpCanvas5 in markup order.
        If (connectionId = 105) Then
            Me.SpHelpCanvas4 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 106) Then
            Me.Title4 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 107) Then
            Me.DiodeArray = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 108) Then
            Me.Monochromator4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 109) Then
            Me.SampleCell4 = CType(target, System.Windows.Shapes.Rectangle)
            Return
        End If
        If (connectionId = 110) Then
            Me.ReferenceCell4 = CType(target, System.Windows.Shapes.Rectangle)
            Return
        End If
        If (connectionId = 111) Then
            Me.Source4 = CType(target, System.Windows.Shapes.Ellipse)
            Return
        End If
        ' Ellipse2 sits where Lense and Lense3 sit in the earlier runs, between the source and the
        ' first curve. Only the type and position are shared; the name is not.
        If (connectionId = 112) Then
            Me.Ellipse2 = CType(target, System.Windows.Shapes.Ellipse)
            Return
        End If
        If (connectionId = 113) Then
            Me.Curve41 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 114) Then
            Me.VisStop41 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 115) Then
            Me.TransStop41 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 116) Then
            Me.Curve42 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 117) Then
            Me.VisStop42 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 118) Then
            Me.TransStop42 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 119) Then
            Me.Balloon41 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 120) Then
            Me.Balloon42 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 121) Then
            Me.Balloon43 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 122) Then
            Me.Balloon44 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 123) Then
            Me.Emerging4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 124) Then
            Me.Reflected4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Diffracted44 gets id 125, before Diffracted41 at 126. Ids follow markup order, not the
        ' number in the name.
        If (connectionId = 125) Then
            Me.Diffracted44 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 126) Then
            Me.Diffracted41 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 127) Then
            Me.Diffracted42 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 128) Then
            Me.Diffracted43 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' DiffractedRef41 to DiffractedRef44 are in name order at ids 129 to 132, unlike
        ' Diffracted41 to Diffracted44 just above.
        If (connectionId = 129) Then
            Me.DiffractedRef41 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 130) Then
            Me.DiffractedRef42 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 131) Then
            Me.DiffractedRef43 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 132) Then
            Me.DiffractedRef44 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 133) Then
            Me.MirrorLeft4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 134) Then
            Me.MirrorRight4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 135) Then
            Me.Grating4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Ids 136 to 142 cover SpHelpCanvas5, its title and five subtitles. No shapes are named in
        ' this group.
        If (connectionId = 136) Then
            Me.SpHelpCanvas5 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 137) Then
            Me.Title5 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 138) Then
            Me.SubTitle51 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 139) Then
            Me.SubTitle52 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 140) Then
            Me.SubTitle53 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 141) Then
            Me.SubTitle54 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 142) Then
            Me.SubTitle55 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 143 to 170 cover the objects from SpHelpCanvas6 up to SpHelpCanvas7 in markup order.
        If (connectionId = 143) Then
            Me.SpHelpCanvas6 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 144) Then
            Me.Title6 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 145 to 158 follow the GratingPath to MirrorRight run of ids 17 to 43. This run has a
        ' Reflected6 path and no named segments, so the ids do not line up field for field.
        If (connectionId = 145) Then
            Me.GratingPath6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 146) Then
            Me.Emerging6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 147) Then
            Me.Reflected6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 148) Then
            Me.Diffracted61 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 149) Then
            Me.Diffracted62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 150) Then
            Me.Diffracted63 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 151) Then
            Me.DiffractedRef61 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 152) Then
            Me.DiffractedRef62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 153) Then
            Me.DiffractedRef63 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 154) Then
            Me.FocalPlane6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 155) Then
            Me.EntranceSlit6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 156) Then
            Me.ExitSlit6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 157) Then
            Me.MirrorLeft6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 158) Then
            Me.MirrorRight6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 159) Then
            Me.Detector6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' Dust61, DustBeam61, Dust62, DustBeam62, SurfaceRoughnes6 and RoughnessBeam61 come in
        ' pairs of a shape and its beam. Use the field names as spelled, because they must match
        ' the markup names.
        If (connectionId = 160) Then
            Me.Dust61 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 161) Then
            Me.DustBeam61 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 162) Then
            Me.Dust62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 163) Then
            Me.DustBeam62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 164) Then
            Me.SurfaceRoughnes6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 165) Then
            Me.RoughnessBeam61 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 166) Then
            Me.Balloon61 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 167) Then
            Me.Balloon62 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 168) Then
            Me.Balloon63 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 169) Then
            Me.Balloon64 = CType(target, Balloon1.Balloon)
            Return
        End If
        ' SubTitle61 comes after Balloon61 to Balloon64. It is the last object before
        ' SpHelpCanvas7.
        If (connectionId = 170) Then
            Me.SubTitle61 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 171 to 196 cover the objects from SpHelpCanvas7 up to SpHelpCanvas8 in markup order.
        If (connectionId = 171) Then
            Me.SpHelpCanvas7 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 172) Then
            Me.Title7 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 173) Then
            Me.Emerging7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 174) Then
            Me.Reflected7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' There is no Diffracted72 or DiffractedRef72. Ids 175 to 178 go straight from the 71 pair
        ' to the 73 pair.
        If (connectionId = 175) Then
            Me.Diffracted71 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 176) Then
            Me.Diffracted73 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 177) Then
            Me.DiffractedRef71 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 178) Then
            Me.DiffractedRef73 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 179) Then
            Me.FocalPlane7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 180) Then
            Me.EntranceSlit7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 181) Then
            Me.ExitSlit7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 182) Then
            Me.Grating7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' r62 to Normal6, ids 183 to 192, carry a 6 in their names. Their ids fall between
        ' Grating7 and MirrorLeft7, so in the markup they sit among the SpHelpCanvas7 objects.
        If (connectionId = 183) Then
            Me.r62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 184) Then
            Me.r63 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' txr63, txr65 and txi62 are TextBlocks that follow r63, r65 and i62 in markup order.
        If (connectionId = 185) Then
            Me.txr63 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 186) Then
            Me.r64 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 187) Then
            Me.r65 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 188) Then
            Me.txr65 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 189) Then
            Me.i61 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 190) Then
            Me.i62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 191) Then
            Me.txi62 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 192) Then
            Me.Normal6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 193) Then
            Me.MirrorLeft7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 194) Then
            Me.MirrorRight7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 195) Then
            Me.Slit7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        ' txb7 is the last object before SpHelpCanvas8.
        If (connectionId = 196) Then
            Me.txb7 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Ids 197 to 199 cover SpHelpCanvas8 and its two titles.
        If (connectionId = 197) Then
            Me.SpHelpCanvas8 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 198) Then
            Me.Title8 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 199) Then
            Me.Title82 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' Next1, Prev1 and Home have the highest ids, so they come after every page canvas in the
        ' markup. No Click handler is attached to them in this method. Their handlers attach when
        ' these WithEvents fields are assigned, or through other code in the class.
        If (connectionId = 200) Then
            Me.Next1 = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 201) Then
            Me.Prev1 = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 202) Then
            Me.Home = CType(target, System.Windows.Controls.Button)
            Return
        End If
        ' This line is reached only when connectionId matches none of 1 to 202, because every
        ' matched id returns first.
        Me._contentLoaded = True
    End Sub
End Class
