Imports System.Windows
Imports System.Windows.Media.Animation

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.CodeDom.Compiler.GeneratedCode("PresentationBuildTasks", "4.0.0.0")>
Partial Public Class DetectorHelp
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    Dim s As AnimControl.AnimControl
    ''' <summary>
    ''' Starts False. Nothing in this declaration resets it, so whatever sets it to True also has to
    ''' set it back.
    ''' </summary>
    Dim isDragging As Boolean

    '''<summary>
    '''g1 name field.
    '''</summary>
    Friend WithEvents g1 As System.Windows.Controls.Grid
    
    '''<summary>
    '''MainCanvas name field.
    '''</summary>
    Friend WithEvents MainCanvas As System.Windows.Controls.Canvas
    
    '''<summary>
    '''DetectorCanvas0 name field.
    '''</summary>
    Friend WithEvents DetectorCanvas0 As System.Windows.Controls.Canvas
    
    '''<summary>
    '''Title0 name field.
    '''</summary>
    Friend WithEvents Title0 As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''SourceTreeView name field.
    '''</summary>
    Friend WithEvents SourceTreeView As System.Windows.Controls.TreeView
    
    '''<summary>
    '''DetectorCanvas1 name field.
    '''</summary>
    Friend WithEvents DetectorCanvas1 As System.Windows.Controls.Canvas
    
    '''<summary>
    '''DetectorCanvas1Help name field.
    '''</summary>
    Friend WithEvents DetectorCanvas1Help As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''Tube name field.
    '''</summary>
    Friend WithEvents Tube As System.Windows.Shapes.Path
    
    '''<summary>
    '''Path1 name field.
    '''</summary>
    Friend WithEvents Path1 As System.Windows.Shapes.Path
    
    '''<summary>
    '''ElectronPath1 name field.
    '''</summary>
    Friend WithEvents ElectronPath1 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop1 name field.
    '''</summary>
    Friend WithEvents transparentStop1 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop1 name field.
    '''</summary>
    Friend WithEvents visibleStop1 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath2 name field.
    '''</summary>
    Friend WithEvents ElectronPath2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop2 name field.
    '''</summary>
    Friend WithEvents transparentStop2 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop2 name field.
    '''</summary>
    Friend WithEvents visibleStop2 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath3 name field.
    '''</summary>
    Friend WithEvents ElectronPath3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop3 name field.
    '''</summary>
    Friend WithEvents transparentStop3 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop3 name field.
    '''</summary>
    Friend WithEvents visibleStop3 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath4 name field.
    '''</summary>
    Friend WithEvents ElectronPath4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop4 name field.
    '''</summary>
    Friend WithEvents transparentStop4 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop4 name field.
    '''</summary>
    Friend WithEvents visibleStop4 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath5 name field.
    '''</summary>
    Friend WithEvents ElectronPath5 As System.Windows.Shapes.Path
    
    '''<summary>
    '''lg5 name field.
    '''</summary>
    Friend WithEvents lg5 As System.Windows.Media.LinearGradientBrush
    
    '''<summary>
    '''transparentStop5 name field.
    '''</summary>
    Friend WithEvents transparentStop5 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop5 name field.
    '''</summary>
    Friend WithEvents visibleStop5 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath6 name field.
    '''</summary>
    Friend WithEvents ElectronPath6 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop6 name field.
    '''</summary>
    Friend WithEvents transparentStop6 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop6 name field.
    '''</summary>
    Friend WithEvents visibleStop6 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath7 name field.
    '''</summary>
    Friend WithEvents ElectronPath7 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop7 name field.
    '''</summary>
    Friend WithEvents transparentStop7 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop7 name field.
    '''</summary>
    Friend WithEvents visibleStop7 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath8 name field.
    '''</summary>
    Friend WithEvents ElectronPath8 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop8 name field.
    '''</summary>
    Friend WithEvents transparentStop8 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop8 name field.
    '''</summary>
    Friend WithEvents visibleStop8 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath9 name field.
    '''</summary>
    Friend WithEvents ElectronPath9 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop9 name field.
    '''</summary>
    Friend WithEvents transparentStop9 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop9 name field.
    '''</summary>
    Friend WithEvents visibleStop9 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''EntranceGrid name field.
    '''</summary>
    Friend WithEvents EntranceGrid As System.Windows.Shapes.Path
    
    '''<summary>
    '''PhotoCathode name field.
    '''</summary>
    Friend WithEvents PhotoCathode As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode1 name field.
    '''</summary>
    Friend WithEvents Dynode1 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode3 name field.
    '''</summary>
    Friend WithEvents Dynode3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode5 name field.
    '''</summary>
    Friend WithEvents Dynode5 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode7 name field.
    '''</summary>
    Friend WithEvents Dynode7 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode2 name field.
    '''</summary>
    Friend WithEvents Dynode2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode4 name field.
    '''</summary>
    Friend WithEvents Dynode4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode6 name field.
    '''</summary>
    Friend WithEvents Dynode6 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Anode name field.
    '''</summary>
    Friend WithEvents Anode As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode name field.
    '''</summary>
    Friend WithEvents Cathode As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode1 name field.
    '''</summary>
    Friend WithEvents Cathode1 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Balloon10 name field.
    '''</summary>
    Friend WithEvents Balloon10 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon11 name field.
    '''</summary>
    Friend WithEvents Balloon11 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon12 name field.
    '''</summary>
    Friend WithEvents Balloon12 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon13 name field.
    '''</summary>
    Friend WithEvents Balloon13 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon14 name field.
    '''</summary>
    Friend WithEvents Balloon14 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon15 name field.
    '''</summary>
    Friend WithEvents Balloon15 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon16 name field.
    '''</summary>
    Friend WithEvents Balloon16 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon17 name field.
    '''</summary>
    Friend WithEvents Balloon17 As Balloon1.Balloon
    
    '''<summary>
    '''Photon name field.
    '''</summary>
    Friend WithEvents Photon As System.Windows.Shapes.Path
    
    '''<summary>
    '''trans name field.
    '''</summary>
    Friend WithEvents trans As System.Windows.Media.TranslateTransform
    
    '''<summary>
    '''DataGrid1 name field.
    '''</summary>
    Friend WithEvents DataGrid1 As System.Windows.Controls.DataGrid
    
    '''<summary>
    '''Source name field.
    '''</summary>
    Friend WithEvents Source As System.Windows.Shapes.Path
    
    '''<summary>
    '''Wire name field.
    '''</summary>
    Friend WithEvents Wire As System.Windows.Shapes.Path
    
    '''<summary>
    '''Output name field.
    '''</summary>
    Friend WithEvents Output As System.Windows.Shapes.Path
    
    '''<summary>
    '''SignalTransient name field.
    '''</summary>
    Friend WithEvents SignalTransient As System.Windows.Shapes.Path
    
    '''<summary>
    '''TransientTransparentStop name field.
    '''</summary>
    Friend WithEvents TransientTransparentStop As System.Windows.Media.GradientStop
    
    '''<summary>
    '''TransientVisibleStop name field.
    '''</summary>
    Friend WithEvents TransientVisibleStop As System.Windows.Media.GradientStop
    
    '''<summary>
    '''AnimControl1 name field.
    '''</summary>
    Friend WithEvents AnimControl1 As AnimControl.AnimControl
    
    '''<summary>
    '''DetectorCanvas2 name field.
    '''</summary>
    Friend WithEvents DetectorCanvas2 As System.Windows.Controls.Canvas
    
    '''<summary>
    '''DetectorCanvas2Help name field.
    '''</summary>
    Friend WithEvents DetectorCanvas2Help As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''Tube2 name field.
    '''</summary>
    Friend WithEvents Tube2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Path12 name field.
    '''</summary>
    Friend WithEvents Path12 As System.Windows.Shapes.Path
    
    '''<summary>
    '''ElectronPath12 name field.
    '''</summary>
    Friend WithEvents ElectronPath12 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop12 name field.
    '''</summary>
    Friend WithEvents transparentStop12 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop12 name field.
    '''</summary>
    Friend WithEvents visibleStop12 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath22 name field.
    '''</summary>
    Friend WithEvents ElectronPath22 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop22 name field.
    '''</summary>
    Friend WithEvents transparentStop22 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop22 name field.
    '''</summary>
    Friend WithEvents visibleStop22 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath32 name field.
    '''</summary>
    Friend WithEvents ElectronPath32 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop32 name field.
    '''</summary>
    Friend WithEvents transparentStop32 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop32 name field.
    '''</summary>
    Friend WithEvents visibleStop32 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath42 name field.
    '''</summary>
    Friend WithEvents ElectronPath42 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop42 name field.
    '''</summary>
    Friend WithEvents transparentStop42 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop42 name field.
    '''</summary>
    Friend WithEvents visibleStop42 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath52 name field.
    '''</summary>
    Friend WithEvents ElectronPath52 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop52 name field.
    '''</summary>
    Friend WithEvents transparentStop52 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop52 name field.
    '''</summary>
    Friend WithEvents visibleStop52 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath62 name field.
    '''</summary>
    Friend WithEvents ElectronPath62 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop62 name field.
    '''</summary>
    Friend WithEvents transparentStop62 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop62 name field.
    '''</summary>
    Friend WithEvents visibleStop62 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath72 name field.
    '''</summary>
    Friend WithEvents ElectronPath72 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop72 name field.
    '''</summary>
    Friend WithEvents transparentStop72 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop72 name field.
    '''</summary>
    Friend WithEvents visibleStop72 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath82 name field.
    '''</summary>
    Friend WithEvents ElectronPath82 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop82 name field.
    '''</summary>
    Friend WithEvents transparentStop82 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop82 name field.
    '''</summary>
    Friend WithEvents visibleStop82 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''ElectronPath92 name field.
    '''</summary>
    Friend WithEvents ElectronPath92 As System.Windows.Shapes.Path
    
    '''<summary>
    '''transparentStop92 name field.
    '''</summary>
    Friend WithEvents transparentStop92 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''visibleStop92 name field.
    '''</summary>
    Friend WithEvents visibleStop92 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''EntranceGrid2 name field.
    '''</summary>
    Friend WithEvents EntranceGrid2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PhotoCathode2 name field.
    '''</summary>
    Friend WithEvents PhotoCathode2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode12 name field.
    '''</summary>
    Friend WithEvents Dynode12 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode32 name field.
    '''</summary>
    Friend WithEvents Dynode32 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode52 name field.
    '''</summary>
    Friend WithEvents Dynode52 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode72 name field.
    '''</summary>
    Friend WithEvents Dynode72 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode22 name field.
    '''</summary>
    Friend WithEvents Dynode22 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode42 name field.
    '''</summary>
    Friend WithEvents Dynode42 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Dynode62 name field.
    '''</summary>
    Friend WithEvents Dynode62 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Anode2 name field.
    '''</summary>
    Friend WithEvents Anode2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode2 name field.
    '''</summary>
    Friend WithEvents Cathode2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode12 name field.
    '''</summary>
    Friend WithEvents Cathode12 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Balloon21 name field.
    '''</summary>
    Friend WithEvents Balloon21 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon22 name field.
    '''</summary>
    Friend WithEvents Balloon22 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon23 name field.
    '''</summary>
    Friend WithEvents Balloon23 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon24 name field.
    '''</summary>
    Friend WithEvents Balloon24 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon25 name field.
    '''</summary>
    Friend WithEvents Balloon25 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon27 name field.
    '''</summary>
    Friend WithEvents Balloon27 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon28 name field.
    '''</summary>
    Friend WithEvents Balloon28 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon29 name field.
    '''</summary>
    Friend WithEvents Balloon29 As Balloon1.Balloon
    
    '''<summary>
    '''Photon2 name field.
    '''</summary>
    Friend WithEvents Photon2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''trans2 name field.
    '''</summary>
    Friend WithEvents trans2 As System.Windows.Media.TranslateTransform
    
    '''<summary>
    '''YellowBeam22 name field.
    '''</summary>
    Friend WithEvents YellowBeam22 As System.Windows.Shapes.Path
    
    '''<summary>
    '''BeamtransparentStop2 name field.
    '''</summary>
    Friend WithEvents BeamtransparentStop2 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''BeamvisibleStop2 name field.
    '''</summary>
    Friend WithEvents BeamvisibleStop2 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''Source2 name field.
    '''</summary>
    Friend WithEvents Source2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Wire2 name field.
    '''</summary>
    Friend WithEvents Wire2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Output2 name field.
    '''</summary>
    Friend WithEvents Output2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''SignalSteady name field.
    '''</summary>
    Friend WithEvents SignalSteady As System.Windows.Shapes.Path
    
    '''<summary>
    '''SignalSteadyTransparentStop2 name field.
    '''</summary>
    Friend WithEvents SignalSteadyTransparentStop2 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''SignalSteadyVisibleStop2 name field.
    '''</summary>
    Friend WithEvents SignalSteadyVisibleStop2 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''AnimControl2 name field.
    '''</summary>
    Friend WithEvents AnimControl2 As AnimControl.AnimControl
    
    '''<summary>
    '''DetectorCanvas3 name field.
    '''</summary>
    Friend WithEvents DetectorCanvas3 As System.Windows.Controls.Canvas
    
    '''<summary>
    '''DetectorCanvas3Help name field.
    '''</summary>
    Friend WithEvents DetectorCanvas3Help As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''Tube3 name field.
    '''</summary>
    Friend WithEvents Tube3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''LightBeam name field.
    '''</summary>
    Friend WithEvents LightBeam As System.Windows.Shapes.Path
    
    '''<summary>
    '''LightTransparentStop3 name field.
    '''</summary>
    Friend WithEvents LightTransparentStop3 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''LightVisibleStop3 name field.
    '''</summary>
    Friend WithEvents LightVisibleStop3 As System.Windows.Media.GradientStop
    
    '''<summary>
    '''Electron1 name field.
    '''</summary>
    Friend WithEvents Electron1 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Electron2 name field.
    '''</summary>
    Friend WithEvents Electron2 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Electron3 name field.
    '''</summary>
    Friend WithEvents Electron3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Electron4 name field.
    '''</summary>
    Friend WithEvents Electron4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Electron5 name field.
    '''</summary>
    Friend WithEvents Electron5 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Electron6 name field.
    '''</summary>
    Friend WithEvents Electron6 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Anode3 name field.
    '''</summary>
    Friend WithEvents Anode3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode3 name field.
    '''</summary>
    Friend WithEvents Cathode3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Wire1 name field.
    '''</summary>
    Friend WithEvents Wire1 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Res6 name field.
    '''</summary>
    Friend WithEvents Res6 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Wire3 name field.
    '''</summary>
    Friend WithEvents Wire3 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Meter name field.
    '''</summary>
    Friend WithEvents Meter As System.Windows.Shapes.Path
    
    '''<summary>
    '''MeterNeedle name field.
    '''</summary>
    Friend WithEvents MeterNeedle As System.Windows.Shapes.Path
    
    '''<summary>
    '''RTMeterNeedle name field.
    '''</summary>
    Friend WithEvents RTMeterNeedle As System.Windows.Media.RotateTransform
    
    '''<summary>
    '''Balloon31 name field.
    '''</summary>
    Friend WithEvents Balloon31 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon32 name field.
    '''</summary>
    Friend WithEvents Balloon32 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon33 name field.
    '''</summary>
    Friend WithEvents Balloon33 As Balloon1.Balloon
    
    '''<summary>
    '''AnimControl3 name field.
    '''</summary>
    Friend WithEvents AnimControl3 As AnimControl.AnimControl
    
    '''<summary>
    '''DetectorCanvas4 name field.
    '''</summary>
    Friend WithEvents DetectorCanvas4 As System.Windows.Controls.Canvas
    
    '''<summary>
    '''DetectorCanvas4Help name field.
    '''</summary>
    Friend WithEvents DetectorCanvas4Help As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''NLayer name field.
    '''</summary>
    Friend WithEvents NLayer As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer name field.
    '''</summary>
    Friend WithEvents PLayer As System.Windows.Shapes.Path
    
    '''<summary>
    '''InsulationLayer name field.
    '''</summary>
    Friend WithEvents InsulationLayer As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer name field.
    '''</summary>
    Friend WithEvents DepletionLayer As System.Windows.Shapes.Path
    
    '''<summary>
    '''NPlusLayer name field.
    '''</summary>
    Friend WithEvents NPlusLayer As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode4 name field.
    '''</summary>
    Friend WithEvents Cathode4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PJunction name field.
    '''</summary>
    Friend WithEvents PJunction As System.Windows.Shapes.Path
    
    '''<summary>
    '''Electron name field.
    '''</summary>
    Friend WithEvents Electron As System.Windows.Shapes.Path
    
    '''<summary>
    '''Hole name field.
    '''</summary>
    Friend WithEvents Hole As System.Windows.Shapes.Path
    
    '''<summary>
    '''Wire4 name field.
    '''</summary>
    Friend WithEvents Wire4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PowerSupply4 name field.
    '''</summary>
    Friend WithEvents PowerSupply4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''supplyText4 name field.
    '''</summary>
    Friend WithEvents supplyText4 As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''Beam4 name field.
    '''</summary>
    Friend WithEvents Beam4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Meter4 name field.
    '''</summary>
    Friend WithEvents Meter4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''MeterNeedle4 name field.
    '''</summary>
    Friend WithEvents MeterNeedle4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''RTMeterNeedle4 name field.
    '''</summary>
    Friend WithEvents RTMeterNeedle4 As System.Windows.Media.RotateTransform
    
    '''<summary>
    '''Photon41 name field.
    '''</summary>
    Friend WithEvents Photon41 As Photon
    
    '''<summary>
    '''Photon42 name field.
    '''</summary>
    Friend WithEvents Photon42 As Photon
    
    '''<summary>
    '''Source4 name field.
    '''</summary>
    Friend WithEvents Source4 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Balloon41 name field.
    '''</summary>
    Friend WithEvents Balloon41 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon42 name field.
    '''</summary>
    Friend WithEvents Balloon42 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon43 name field.
    '''</summary>
    Friend WithEvents Balloon43 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon44 name field.
    '''</summary>
    Friend WithEvents Balloon44 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon45 name field.
    '''</summary>
    Friend WithEvents Balloon45 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon46 name field.
    '''</summary>
    Friend WithEvents Balloon46 As Balloon1.Balloon
    
    '''<summary>
    '''AnimControl4 name field.
    '''</summary>
    Friend WithEvents AnimControl4 As AnimControl.AnimControl
    
    '''<summary>
    '''DetectorCanvas5 name field.
    '''</summary>
    Friend WithEvents DetectorCanvas5 As System.Windows.Controls.Canvas
    
    '''<summary>
    '''DetectorCanvas5Help name field.
    '''</summary>
    Friend WithEvents DetectorCanvas5Help As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''NLayer5 name field.
    '''</summary>
    Friend WithEvents NLayer5 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer50 name field.
    '''</summary>
    Friend WithEvents DepletionLayer50 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer51 name field.
    '''</summary>
    Friend WithEvents DepletionLayer51 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer52 name field.
    '''</summary>
    Friend WithEvents DepletionLayer52 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer53 name field.
    '''</summary>
    Friend WithEvents DepletionLayer53 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer54 name field.
    '''</summary>
    Friend WithEvents DepletionLayer54 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer55 name field.
    '''</summary>
    Friend WithEvents DepletionLayer55 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer56 name field.
    '''</summary>
    Friend WithEvents DepletionLayer56 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer57 name field.
    '''</summary>
    Friend WithEvents DepletionLayer57 As System.Windows.Shapes.Path
    
    '''<summary>
    '''DepletionLayer58 name field.
    '''</summary>
    Friend WithEvents DepletionLayer58 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer50 name field.
    '''</summary>
    Friend WithEvents PLayer50 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer51 name field.
    '''</summary>
    Friend WithEvents PLayer51 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer52 name field.
    '''</summary>
    Friend WithEvents PLayer52 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer53 name field.
    '''</summary>
    Friend WithEvents PLayer53 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer54 name field.
    '''</summary>
    Friend WithEvents PLayer54 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer56 name field.
    '''</summary>
    Friend WithEvents PLayer56 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer57 name field.
    '''</summary>
    Friend WithEvents PLayer57 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer58 name field.
    '''</summary>
    Friend WithEvents PLayer58 As System.Windows.Shapes.Path
    
    '''<summary>
    '''PLayer59 name field.
    '''</summary>
    Friend WithEvents PLayer59 As System.Windows.Shapes.Path
    
    '''<summary>
    '''InsulationLayer5 name field.
    '''</summary>
    Friend WithEvents InsulationLayer5 As System.Windows.Shapes.Path
    
    '''<summary>
    '''NPlusLayer51 name field.
    '''</summary>
    Friend WithEvents NPlusLayer51 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Cathode51 name field.
    '''</summary>
    Friend WithEvents Cathode51 As System.Windows.Shapes.Path
    
    '''<summary>
    '''NLayer555 name field.
    '''</summary>
    Friend WithEvents NLayer555 As System.Windows.Shapes.Path
    
    '''<summary>
    '''Anode555 name field.
    '''</summary>
    Friend WithEvents Anode555 As System.Windows.Shapes.Path
    
    '''<summary>
    '''AnodeConnections name field.
    '''</summary>
    Friend WithEvents AnodeConnections As System.Windows.Shapes.Path
    
    '''<summary>
    '''CathodeConnection name field.
    '''</summary>
    Friend WithEvents CathodeConnection As System.Windows.Shapes.Path
    
    '''<summary>
    '''Balloon51 name field.
    '''</summary>
    Friend WithEvents Balloon51 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon52 name field.
    '''</summary>
    Friend WithEvents Balloon52 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon53 name field.
    '''</summary>
    Friend WithEvents Balloon53 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon54 name field.
    '''</summary>
    Friend WithEvents Balloon54 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon55 name field.
    '''</summary>
    Friend WithEvents Balloon55 As Balloon1.Balloon
    
    '''<summary>
    '''Balloon56 name field.
    '''</summary>
    Friend WithEvents Balloon56 As Balloon1.Balloon
    
    '''<summary>
    '''Next1 name field.
    '''</summary>
    Friend WithEvents Next1 As System.Windows.Controls.Button
    
    '''<summary>
    '''Prev name field.
    '''</summary>
    Friend WithEvents Prev As System.Windows.Controls.Button
    
    '''<summary>
    '''Home name field.
    '''</summary>
    Friend WithEvents Home As System.Windows.Controls.Button
    
    '''<summary>
    '''DetectorHelpCanvas1F1 name field.
    '''</summary>
    Friend WithEvents DetectorHelpCanvas1F1 As System.Windows.Controls.Primitives.Popup
    
    '''<summary>
    '''DetHelpGrid1 name field.
    '''</summary>
    Friend WithEvents DetHelpGrid1 As System.Windows.Controls.Grid
    
    '''<summary>
    '''Ref name field.
    '''</summary>
    Friend WithEvents Ref As System.Windows.Controls.TextBlock
    
    '''<summary>
    '''CloseDetectorHelpCanvas1F1 name field.
    '''</summary>
    Friend WithEvents CloseDetectorHelpCanvas1F1 As System.Windows.Controls.TextBlock
    
    ''' <summary>
    ''' Starts False like every Boolean field. Unlike the fields above it, it does not match any
    ''' element name in the window's markup.
    ''' </summary>
    Private _contentLoaded As Boolean
End Class
