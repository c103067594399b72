' Drives a stepwise WPF window. The constructor loads the XAML layout and then calls HelpStages
' once. Each click on the Next button raises the counter stg by one and calls HelpStages again. In
' the handlers here, stg is the only state that changes, and HelpStages is the one routine both
' entry points call. The class is Partial, and its named elements, declared below as Friend
' WithEvents fields, are connected when InitializeComponent runs, so that call has to come before
' anything that relies on them. The timers, balloons and pointer fields are created with the
' instance, but neither the constructor nor the Next handler starts or reads them.
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports System.Windows.Media.Animation
Imports System.Windows.Threading
Imports System.Windows.Controls
Imports System.Windows.Shapes


Partial Public Class GratingHelp
    Inherits System.Windows.Window

    ''' <summary>
    ''' A DispatcherTimer is created disabled and raises Tick on the window's dispatcher thread once
    ''' started, so a Tick handler can change the canvases and shapes directly without marshalling
    ''' to the UI thread.
    ''' </summary>
    Dim opacityTimer As New DispatcherTimer
    ''' <summary>
    ''' Holds fourteen entries, the numbers 0 to 13 turned into strings by implicit conversion as
    ''' the array is built, so index n holds the text of n; for example, stage(3) is "3".
    ''' </summary>
    Dim stage() As String = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13}
    ''' <summary>
    ''' Step counter that is 0 when the window is created, because numeric fields default to zero;
    ''' Next_Click adds 1 per click, so after three clicks it is 3, and whole numbers of this size
    ''' stay exact in a Double.
    ''' </summary>
    Dim stg As Double
    ''' <summary>
    ''' Like opacityTimer, this and CalcTimer are created stopped, and the constructor starts
    ''' neither of them.
    ''' </summary>
    Dim canTimer As New DispatcherTimer
    Dim CalcTimer As New DispatcherTimer
    ''' <summary>
    ''' These four balloon instances come from field initializers, which run before the constructor
    ''' body, so they already exist when HelpStages is first called; they are separate objects from
    ''' the balloon fields further down that are bound to XAML elements.
    ''' </summary>
    Dim bal100 As New Balloon1.Balloon
    Dim bal300 As New Balloon1.Balloon
    Dim bal400 As New Balloon1.Balloon
    Dim bal200 As New Balloon1.Balloon
    ''' <summary>
    ''' A Boolean field starts as False, and both Point fields start at (0,0) because New Point with
    ''' no arguments gives the zero point.
    ''' </summary>
    Dim isDragging As Boolean
    Dim MousePosition As New Point
    Dim CurrentPosition As New Point

    ''' <summary>
    ''' Each Friend WithEvents field stays Nothing until InitializeComponent connects it to the XAML
    ''' element of the same name; WithEvents is what lets a Handles clause, such as the one on
    ''' Next_Click, attach to that element's events.
    ''' </summary>
    Friend WithEvents g1 As System.Windows.Controls.Grid
    Friend WithEvents MainCanvas As System.Windows.Controls.Canvas
    Friend WithEvents GratingHelpCanvas1F1 As System.Windows.Controls.Primitives.Popup
    Friend WithEvents GratHelpGrid1 As System.Windows.Controls.Grid
    Friend WithEvents Ref As System.Windows.Controls.TextBlock
    Friend WithEvents CloseGratingHelpCanvas1F1 As System.Windows.Controls.TextBlock
    Friend WithEvents GratingCanvas0 As System.Windows.Controls.Canvas
    Friend WithEvents Title0 As System.Windows.Controls.TextBlock
    Friend WithEvents GratingTreeView As System.Windows.Controls.TreeView
    Friend WithEvents GratingCanvas1 As System.Windows.Controls.Canvas
    Friend WithEvents GratingCanvas1Help As System.Windows.Controls.TextBlock
    Friend WithEvents balloon11 As Balloon1.Balloon
    Friend WithEvents balloon12 As Balloon1.Balloon
    Friend WithEvents GratingCanvas2 As System.Windows.Controls.Canvas
    Friend WithEvents Slit1 As System.Windows.Shapes.Path
    Friend WithEvents Slit2 As System.Windows.Shapes.Path
    Friend WithEvents EmergingBeam As System.Windows.Shapes.Path
    Friend WithEvents Violet As System.Windows.Shapes.Path
    Friend WithEvents Blue As System.Windows.Shapes.Path
    Friend WithEvents Green As System.Windows.Shapes.Path
    Friend WithEvents Yellow As System.Windows.Shapes.Path
    Friend WithEvents Orange As System.Windows.Shapes.Path
    Friend WithEvents Red As System.Windows.Shapes.Path
    Friend WithEvents Violet1 As System.Windows.Shapes.Path
    Friend WithEvents Blue1 As System.Windows.Shapes.Path
    Friend WithEvents Green1 As System.Windows.Shapes.Path
    Friend WithEvents Yellow1 As System.Windows.Shapes.Path
    Friend WithEvents Orange1 As System.Windows.Shapes.Path
    Friend WithEvents Red1 As System.Windows.Shapes.Path
    Friend WithEvents Violet2 As System.Windows.Shapes.Path
    Friend WithEvents Blue2 As System.Windows.Shapes.Path
    Friend WithEvents Green2 As System.Windows.Shapes.Path
    Friend WithEvents Yellow2 As System.Windows.Shapes.Path
    Friend WithEvents Orange2 As System.Windows.Shapes.Path
    Friend WithEvents Red2 As System.Windows.Shapes.Path
    Friend WithEvents Violet3 As System.Windows.Shapes.Path
    Friend WithEvents Blue3 As System.Windows.Shapes.Path
    Friend WithEvents Green3 As System.Windows.Shapes.Path
    Friend WithEvents Yellow3 As System.Windows.Shapes.Path
    Friend WithEvents Orange3 As System.Windows.Shapes.Path
    Friend WithEvents Red3 As System.Windows.Shapes.Path
    Friend WithEvents SmallCircles As System.Windows.Shapes.Path
    Friend WithEvents GratingCanvas3 As System.Windows.Controls.Canvas
    Friend WithEvents Title3 As System.Windows.Controls.TextBlock
    Friend WithEvents Slit3 As System.Windows.Shapes.Path
    Friend WithEvents mask3 As System.Windows.Shapes.Path
    Friend WithEvents ImergingBeam3 As System.Windows.Shapes.Path
    Friend WithEvents Screen3 As System.Windows.Shapes.Path
    Friend WithEvents GratingCanvas3Help As System.Windows.Controls.TextBlock
    Friend WithEvents Calc As System.Windows.Shapes.Path
    Friend WithEvents Alpha3 As System.Windows.Controls.TextBlock
    Friend WithEvents Prep3 As System.Windows.Shapes.Path
    Friend WithEvents Pathdiff3 As System.Windows.Shapes.Path
    Friend WithEvents Image3 As System.Windows.Shapes.Path
    Friend WithEvents balloon31 As Balloon1.Balloon
    Friend WithEvents balloon32 As Balloon1.Balloon
    Friend WithEvents balloon33 As Balloon1.Balloon
    Friend WithEvents balloon34 As Balloon1.Balloon
    Friend WithEvents Balloon35 As Balloon1.Balloon
    Friend WithEvents GratingCanvas4 As System.Windows.Controls.Canvas
    Friend WithEvents GratingCanvas4Help As System.Windows.Controls.TextBlock
    Friend WithEvents Grating1 As System.Windows.Shapes.Path
    Friend WithEvents ReflectiveCoating As System.Windows.Shapes.Path
    Friend WithEvents Grating2 As System.Windows.Shapes.Path
    Friend WithEvents ReflectiveCoating2 As System.Windows.Shapes.Path
    Friend WithEvents GratingNormal As System.Windows.Shapes.Path
    Friend WithEvents Incident As System.Windows.Shapes.Path
    Friend WithEvents Reflected As System.Windows.Shapes.Path
    Friend WithEvents Diffracted As System.Windows.Shapes.Path
    Friend WithEvents Balloon41 As Balloon1.Balloon
    Friend WithEvents Balloon42 As Balloon1.Balloon
    Friend WithEvents Balloon43 As Balloon1.Balloon
    Friend WithEvents Balloon45 As Balloon1.Balloon
    Friend WithEvents Balloon46 As Balloon1.Balloon
    Friend WithEvents GratingCanvas5 As System.Windows.Controls.Canvas
    Friend WithEvents Incident1 As System.Windows.Shapes.Path
    Friend WithEvents Reflected1 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted2 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted3 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted4 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted5 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted6 As System.Windows.Shapes.Path
    Friend WithEvents diffracted7 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted21 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted31 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted41 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted51 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted61 As System.Windows.Shapes.Path
    Friend WithEvents Diffracted71 As System.Windows.Shapes.Path
    Friend WithEvents Balloon51 As Balloon1.Balloon
    Friend WithEvents Balloon52 As Balloon1.Balloon
    Friend WithEvents Balloon53 As Balloon1.Balloon
    Friend WithEvents Balloon54 As Balloon1.Balloon
    Friend WithEvents Balloon55 As Balloon1.Balloon
    Friend WithEvents GratingCanvas6 As System.Windows.Controls.Canvas
    Friend WithEvents Grating4 As System.Windows.Shapes.Path
    Friend WithEvents Source As System.Windows.Shapes.Path
    Friend WithEvents Detector As System.Windows.Shapes.Path
    Friend WithEvents Balloon61 As Balloon1.Balloon
    Friend WithEvents Balloon62 As Balloon1.Balloon
    Friend WithEvents Balloon63 As Balloon1.Balloon
    Friend WithEvents Balloon64 As Balloon1.Balloon
    Friend WithEvents GratingCanvas7 As System.Windows.Controls.Canvas
    Friend WithEvents Grating10 As System.Windows.Shapes.Path
    Friend WithEvents Source1 As System.Windows.Shapes.Path
    Friend WithEvents Detector1 As System.Windows.Shapes.Path
    Friend WithEvents Balloon71 As Balloon1.Balloon
    Friend WithEvents Balloon72 As Balloon1.Balloon
    Friend WithEvents Balloon73 As Balloon1.Balloon
    Friend WithEvents Balloon74 As Balloon1.Balloon
    Friend WithEvents GratingCanvas8 As System.Windows.Controls.Canvas
    Friend WithEvents Grating11 As System.Windows.Shapes.Path
    Friend WithEvents Source2 As System.Windows.Shapes.Path
    Friend WithEvents Detector2 As System.Windows.Shapes.Path
    Friend WithEvents Prep2 As System.Windows.Shapes.Path
    Friend WithEvents Prep1 As System.Windows.Shapes.Path
    Friend WithEvents IncidentDifference As System.Windows.Shapes.Path
    Friend WithEvents DiffractedDifference As System.Windows.Shapes.Path
    Friend WithEvents Balloon81 As Balloon1.Balloon
    Friend WithEvents Balloon82 As Balloon1.Balloon
    Friend WithEvents GratingCanvas9 As System.Windows.Controls.Canvas
    Friend WithEvents Source3 As System.Windows.Shapes.Path
    Friend WithEvents Detector3 As System.Windows.Shapes.Path
    Friend WithEvents Prep20 As System.Windows.Shapes.Path
    Friend WithEvents Prep10 As System.Windows.Shapes.Path
    Friend WithEvents GratingNormal10 As System.Windows.Shapes.Path
    Friend WithEvents GratingNormal20 As System.Windows.Shapes.Path
    Friend WithEvents Alpha0 As System.Windows.Shapes.Path
    Friend WithEvents i0 As System.Windows.Controls.TextBlock
    Friend WithEvents Dee0 As System.Windows.Shapes.Path
    Friend WithEvents d0 As System.Windows.Controls.TextBlock
    Friend WithEvents Alpha10 As System.Windows.Shapes.Path
    Friend WithEvents IncidentDifference0 As System.Windows.Shapes.Path
    Friend WithEvents DiffractedDifference0 As System.Windows.Shapes.Path
    Friend WithEvents Balloon91 As Balloon1.Balloon
    Friend WithEvents GratingCanvas10 As System.Windows.Controls.Canvas
    Friend WithEvents Source4 As System.Windows.Shapes.Path
    Friend WithEvents Detector4 As System.Windows.Shapes.Path
    Friend WithEvents Prep11 As System.Windows.Shapes.Path
    Friend WithEvents GratingNormal11 As System.Windows.Shapes.Path
    Friend WithEvents Beta2 As System.Windows.Shapes.Path
    Friend WithEvents r2 As System.Windows.Controls.TextBlock
    Friend WithEvents Dee2 As System.Windows.Shapes.Path
    Friend WithEvents d2 As System.Windows.Controls.TextBlock
    Friend WithEvents Beta10 As System.Windows.Shapes.Path
    Friend WithEvents IncidentDifference2 As System.Windows.Shapes.Path
    Friend WithEvents DiffractedDifference2 As System.Windows.Shapes.Path
    Friend WithEvents Balloon101 As Balloon1.Balloon
    Friend WithEvents GratingCanvas11 As System.Windows.Controls.Canvas
    Friend WithEvents Grating13 As System.Windows.Shapes.Path
    Friend WithEvents Source5 As System.Windows.Shapes.Path
    Friend WithEvents Detector5 As System.Windows.Shapes.Path
    Friend WithEvents wave60 As SineWave.Wave
    Friend WithEvents tx111 As System.Windows.Controls.TextBlock
    Friend WithEvents GratingCanvas12 As System.Windows.Controls.Canvas
    Friend WithEvents GratingCanvas10Help As System.Windows.Controls.TextBlock
    Friend WithEvents Incident10 As System.Windows.Shapes.Path
    Friend WithEvents reflected10 As System.Windows.Shapes.Path
    Friend WithEvents diffracted101 As System.Windows.Shapes.Path
    Friend WithEvents diffracted102 As System.Windows.Shapes.Path
    Friend WithEvents diffracted103 As System.Windows.Shapes.Path
    Friend WithEvents diffracted104 As System.Windows.Shapes.Path
    Friend WithEvents balloon121 As Balloon1.Balloon
    Friend WithEvents balloon122 As Balloon1.Balloon
    Friend WithEvents balloon123 As Balloon1.Balloon
    Friend WithEvents balloon124 As Balloon1.Balloon
    Friend WithEvents balloon125 As Balloon1.Balloon
    Friend WithEvents balloon126 As Balloon1.Balloon
    Friend WithEvents GratingCanvas13 As System.Windows.Controls.Canvas
    Friend WithEvents TextBlock1 As System.Windows.Controls.TextBlock
    Friend WithEvents TextBlock2 As System.Windows.Controls.TextBlock
    Friend WithEvents TextBlock3 As System.Windows.Controls.TextBlock
    Friend WithEvents TextBlock4 As System.Windows.Controls.TextBlock
    Friend WithEvents TextBlock5 As System.Windows.Controls.TextBlock
    Friend WithEvents TextBox1 As System.Windows.Controls.TextBox
    Friend WithEvents TextBox2 As System.Windows.Controls.TextBox
    Friend WithEvents TextBox4 As System.Windows.Controls.TextBox
    Friend WithEvents TextBox5 As System.Windows.Controls.TextBox
    Friend WithEvents Button1 As System.Windows.Controls.Button
    Friend WithEvents TextBox3 As System.Windows.Controls.TextBox
    ''' <summary>
    ''' Next is a Visual Basic keyword, so the field name is written in brackets here and in the
    ''' Handles clause of Next_Click.
    ''' </summary>
    Friend WithEvents [Next] As System.Windows.Controls.Button
    Friend WithEvents Prev As System.Windows.Controls.Button
    Friend WithEvents Home As System.Windows.Controls.Button

    ''' <summary>
    ''' Order matters here: InitializeComponent must run first so that every named element field is
    ''' set before HelpStages is called, and that first call happens with stg still at its starting
    ''' value of 0.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        HelpStages()
    End Sub

    ''' <summary>
    ''' Advances one step per click: stg rises by exactly one and then HelpStages is called, so the
    ''' first click after opening moves stg from 0 to 1 and the second from 1 to 2.
    ''' </summary>
    Private Sub Next_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles [Next].Click
        stg += 1
        HelpStages()
    End Sub

End Class
