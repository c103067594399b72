' Binds the elements built from the DetectorHelp window's markup to its fields and event handlers.
' WPF's markup loader calls Connect once for each numbered element while it builds the window,
' passing the element's id and the live object. Each branch casts that object to the type it
' expects, then either stores it in a field or attaches handlers, and returns. Ids 1 to 227 run in
' this order: the window grid and canvas, four storyboards, six detector canvases with their
' shapes, stops, transforms, balloons and animation controls, then the navigation buttons and a
' help popup. Code that reads a field depends on loading having already delivered that field's id.
' The Animation import lets Storyboard be named unqualified in the casts.
Imports System.Windows.Media.Animation

Partial Public Class DetectorHelp
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default, and EditorBrowsable
    ''' Never hides it from code completion. The loader reaches it through the IComponentConnector
    ''' interface, so window code has no need to call it directly.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode(),
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Each branch tests one id and returns at once, so a single call assigns exactly one field
        ' or wires exactly one element's handlers. The tests run in sequence, so id 227 is
        ' compared against all 226 earlier values before it matches. If a branch is removed, this
        ' method no longer assigns its field.
        If (connectionId = 1) Then
            ' CType throws InvalidCastException when the element delivered under an id is not of
            ' the named type. That exception propagates out of window loading, so each cast type
            ' here must match the type of the element carrying that id in the markup.
            Me.g1 = CType(target, System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 2) Then
            ' MainCanvas is the only Canvas field here without a number. Every other canvas is a
            ' numbered DetectorCanvas.
            Me.MainCanvas = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        ' Ids 3 to 6 are four storyboards that get identical wiring, and no field is assigned for
        ' them, so this method keeps no reference to them. The two handlers cannot learn from the
        ' wiring which storyboard fired; only the sender passed with each event differs.
        If (connectionId = 3) Then
            ' Completed is raised when the storyboard's clock finishes, while
            ' CurrentTimeInvalidated is raised repeatedly as the clock's time advances. As a
            ' result, st_CurrentTimeInvalidated runs many times during one playback, whereas
            ' st_completed runs at its end.
            AddHandler CType(target, Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            ' Each AddHandler adds one subscription. If Connect were called twice for the same id,
            ' the handlers would run twice per event.
            AddHandler CType(target, Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 4) Then
            ' Id 4 uses the same wiring as id 3. A further storyboard handled this way needs its
            ' own branch with both AddHandler lines.
            AddHandler CType(target, Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 5) Then
            ' Id 5 gets the same pair of handlers. Both events route to the shared methods
            ' regardless of which storyboard raises them.
            AddHandler CType(target, Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 6) Then
            ' Id 6 is the last storyboard, and it also shares both handlers. From here on, every
            ' branch only stores an element in a field.
            AddHandler CType(target, Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 7) Then
            ' From here on, each DetectorCanvas field is followed by the ids of the elements drawn
            ' for that detector. The canvas groups span ids 7–9, 10–71, 72–134, 135–158, 159–186
            ' and 187–220, so a new element has to get an id inside its canvas's range.
            Me.DetectorCanvas0 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 8) Then
            Me.Title0 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 9) Then
            ' SourceTreeView is the only TreeView captured, and it together with Title0 makes up
            ' the whole of the DetectorCanvas0 group.
            Me.SourceTreeView = CType(target, System.Windows.Controls.TreeView)
            Return
        End If
        If (connectionId = 10) Then
            Me.DetectorCanvas1 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 11) Then
            ' Each of canvases 1 to 5 is immediately followed by its Help TextBlock, at ids 11,
            ' 73, 136, 160 and 188.
            Me.DetectorCanvas1Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 12) Then
            ' Tube and Path1 start the first detector's shapes. Their counterparts in the second
            ' group, Tube2 and Path12, sit 62 ids later, at 74 and 75.
            Me.Tube = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 13) Then
            Me.Path1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 14) Then
            ' Each ElectronPath is followed by its transparent stop and its visible stop. Paths 1
            ' to 4 therefore sit at 14 + 3 × (n − 1); for example, ElectronPath3 is at 20 with its
            ' stops at 21 and 22.
            Me.ElectronPath1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 15) Then
            Me.transparentStop1 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 16) Then
            Me.visibleStop1 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 17) Then
            Me.ElectronPath2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 18) Then
            Me.transparentStop2 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 19) Then
            Me.visibleStop2 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 20) Then
            ' ElectronPath6 is at 30 rather than 29, because lg5 at id 27 pushes every later path
            ' and stop in this group one id further along.
            Me.ElectronPath3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 21) Then
            Me.transparentStop3 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 22) Then
            Me.visibleStop3 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 23) Then
            Me.ElectronPath4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 24) Then
            Me.transparentStop4 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 25) Then
            Me.visibleStop4 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 26) Then
            Me.ElectronPath5 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 27) Then
            ' lg5 is the only LinearGradientBrush cast in this method. For every other electron
            ' path, only its two stops are kept, not the brush holding them.
            Me.lg5 = CType(target, System.Windows.Media.LinearGradientBrush)
            Return
        End If
        If (connectionId = 28) Then
            Me.transparentStop5 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 29) Then
            Me.visibleStop5 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 30) Then
            Me.ElectronPath6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 31) Then
            Me.transparentStop6 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 32) Then
            Me.visibleStop6 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 33) Then
            ' ElectronPath7 is at 33 and ElectronPath8 at 36. Both follow the three-id stride,
            ' shifted by one because of lg5.
            Me.ElectronPath7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 34) Then
            Me.transparentStop7 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 35) Then
            Me.visibleStop7 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 36) Then
            Me.ElectronPath8 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 37) Then
            Me.transparentStop8 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 38) Then
            Me.visibleStop8 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 39) Then
            ' ElectronPath9 at 39, with stops at 40 and 41, closes the run of nine electron paths
            ' and their eighteen stops.
            Me.ElectronPath9 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 40) Then
            Me.transparentStop9 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 41) Then
            Me.visibleStop9 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 42) Then
            ' Ids 42 to 53 hold the first tube's electrodes. The dynodes do not arrive in numeric
            ' order: ids 44 to 47 hold Dynode1, Dynode3, Dynode5 and Dynode7, and ids 48 to 50
            ' hold Dynode2, Dynode4 and Dynode6. A dynode's id therefore cannot be computed from
            ' its number.
            Me.EntranceGrid = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 43) Then
            Me.PhotoCathode = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 44) Then
            Me.Dynode1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 45) Then
            Me.Dynode3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 46) Then
            Me.Dynode5 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 47) Then
            Me.Dynode7 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 48) Then
            Me.Dynode2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 49) Then
            Me.Dynode4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 50) Then
            Me.Dynode6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 51) Then
            Me.Anode = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 52) Then
            ' Cathode at 52 and Cathode1 at 53 are separate fields. In the second group they
            ' become Cathode2 at 113 and Cathode12 at 114.
            Me.Cathode = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 53) Then
            Me.Cathode1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 54) Then
            ' Balloon10 to Balloon17 are eight consecutive Balloon1.Balloon controls whose id is
            ' 44 plus the balloon number; for example, Balloon13 is at 57 and Balloon17 at 61.
            Me.Balloon10 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 55) Then
            Me.Balloon11 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 56) Then
            Me.Balloon12 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 57) Then
            Me.Balloon13 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 58) Then
            Me.Balloon14 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 59) Then
            Me.Balloon15 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 60) Then
            Me.Balloon16 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 61) Then
            Me.Balloon17 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 62) Then
            Me.Photon = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 63) Then
            ' trans stores the TranslateTransform object itself, so code can change its X and Y
            ' offsets without searching the element tree for it.
            Me.trans = CType(target, System.Windows.Media.TranslateTransform)
            Return
        End If
        If (connectionId = 64) Then
            ' DataGrid1 is the only DataGrid captured, and it has no counterpart in the second
            ' group, where YellowBeam22 and its stops appear instead.
            Me.DataGrid1 = CType(target, System.Windows.Controls.DataGrid)
            Return
        End If
        If (connectionId = 65) Then
            Me.Source = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 66) Then
            Me.Wire = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 67) Then
            Me.Output = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 68) Then
            ' SignalTransient follows the same three-id pattern as the electron paths: the Path,
            ' then its transparent stop, then its visible stop, at 68 to 70.
            Me.SignalTransient = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 69) Then
            Me.TransientTransparentStop = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 70) Then
            Me.TransientVisibleStop = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 71) Then
            ' AnimControl1 to AnimControl4 close groups 1 to 4, at ids 71, 134, 158 and 186. Group
            ' 5 ends with Balloon56 at 220, and no AnimControl is connected for it.
            Me.AnimControl1 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 72) Then
            ' Ids 72 to 134 repeat the first group's layout with a 2 appended to most names. The
            ' offset from the first group is 62 up to ElectronPath52 (26 becomes 88) and 61 after
            ' it (transparentStop5 at 28 becomes transparentStop52 at 89), because this group
            ' captures no gradient brush.
            Me.DetectorCanvas2 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 73) Then
            Me.DetectorCanvas2Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 74) Then
            Me.Tube2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 75) Then
            Me.Path12 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 76) Then
            ' ElectronPath12 at 76 with stops at 77 and 78 starts nine path-and-stop triples.
            ' Without a brush, they keep a steady stride of 3 through ElectronPath92 at 100.
            Me.ElectronPath12 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 77) Then
            Me.transparentStop12 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 78) Then
            Me.visibleStop12 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 79) Then
            Me.ElectronPath22 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 80) Then
            Me.transparentStop22 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 81) Then
            Me.visibleStop22 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 82) Then
            Me.ElectronPath32 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 83) Then
            Me.transparentStop32 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 84) Then
            Me.visibleStop32 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 85) Then
            Me.ElectronPath42 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 86) Then
            Me.transparentStop42 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 87) Then
            Me.visibleStop42 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 88) Then
            Me.ElectronPath52 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 89) Then
            Me.transparentStop52 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 90) Then
            Me.visibleStop52 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 91) Then
            Me.ElectronPath62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 92) Then
            Me.transparentStop62 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 93) Then
            Me.visibleStop62 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 94) Then
            Me.ElectronPath72 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 95) Then
            Me.transparentStop72 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 96) Then
            Me.visibleStop72 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 97) Then
            Me.ElectronPath82 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 98) Then
            Me.transparentStop82 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 99) Then
            Me.visibleStop82 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 100) Then
            Me.ElectronPath92 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 101) Then
            Me.transparentStop92 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 102) Then
            Me.visibleStop92 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 103) Then
            ' EntranceGrid2 to Cathode12, at 103 to 114, keep the first group's odd-then-even
            ' dynode order: Dynode12, 32, 52 and 72 come before Dynode22, 42 and 62.
            Me.EntranceGrid2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 104) Then
            Me.PhotoCathode2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 105) Then
            Me.Dynode12 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 106) Then
            Me.Dynode32 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 107) Then
            Me.Dynode52 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 108) Then
            Me.Dynode72 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 109) Then
            Me.Dynode22 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 110) Then
            Me.Dynode42 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 111) Then
            Me.Dynode62 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 112) Then
            Me.Anode2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 113) Then
            Me.Cathode2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 114) Then
            Me.Cathode12 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 115) Then
            ' Ids 115 to 122 fill eight balloons: Balloon21 to Balloon25, then Balloon27 to
            ' Balloon29. No Balloon26 is connected, so the id is 94 plus the balloon number up to
            ' Balloon25 and 93 plus the number from Balloon27 onward.
            Me.Balloon21 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 116) Then
            Me.Balloon22 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 117) Then
            Me.Balloon23 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 118) Then
            Me.Balloon24 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 119) Then
            Me.Balloon25 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 120) Then
            Me.Balloon27 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 121) Then
            Me.Balloon28 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 122) Then
            Me.Balloon29 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 123) Then
            ' Photon2 and trans2, at 123 and 124, are 61 ids after Photon and trans. trans2 is
            ' again stored directly, so its offsets can be set without a tree search.
            Me.Photon2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 124) Then
            Me.trans2 = CType(target, System.Windows.Media.TranslateTransform)
            Return
        End If
        If (connectionId = 125) Then
            ' YellowBeam22 and its two beam stops, at 125 to 127, have no counterpart in the first
            ' group. This is where the two groups' layouts diverge after the photon.
            Me.YellowBeam22 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 126) Then
            Me.BeamtransparentStop2 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 127) Then
            Me.BeamvisibleStop2 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 128) Then
            Me.Source2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 129) Then
            Me.Wire2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 130) Then
            Me.Output2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 131) Then
            ' SignalSteady takes the place of SignalTransient in this group. Its stops at 132 and
            ' 133 carry a 2 suffix, while the path's own name does not.
            Me.SignalSteady = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 132) Then
            Me.SignalSteadyTransparentStop2 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 133) Then
            Me.SignalSteadyVisibleStop2 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 134) Then
            Me.AnimControl2 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 135) Then
            ' Ids 135 to 158 form the third detector. It has no dynodes, and its six Electron
            ' paths at 141 to 146 come without gradient stops; only LightBeam carries a stop pair,
            ' at 139 and 140.
            Me.DetectorCanvas3 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 136) Then
            Me.DetectorCanvas3Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 137) Then
            Me.Tube3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 138) Then
            Me.LightBeam = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 139) Then
            Me.LightTransparentStop3 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 140) Then
            Me.LightVisibleStop3 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 141) Then
            Me.Electron1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 142) Then
            Me.Electron2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 143) Then
            Me.Electron3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 144) Then
            Me.Electron4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 145) Then
            Me.Electron5 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 146) Then
            Me.Electron6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 147) Then
            Me.Anode3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 148) Then
            Me.Cathode3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 149) Then
            Me.Wire1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 150) Then
            ' Wire1, Res6 and Wire3 sit between Cathode3 and the meter. Their digits do not follow
            ' the group number, so a field's group cannot be read from its suffix here.
            Me.Res6 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 151) Then
            Me.Wire3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 152) Then
            Me.Meter = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 153) Then
            Me.MeterNeedle = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 154) Then
            ' RTMeterNeedle stores the RotateTransform object itself, so the needle's angle can be
            ' changed on this object directly. The fourth group repeats the same arrangement with
            ' Meter4, MeterNeedle4 and RTMeterNeedle4 at 174 to 176.
            Me.RTMeterNeedle = CType(target, System.Windows.Media.RotateTransform)
            Return
        End If
        If (connectionId = 155) Then
            ' The third detector connects only three balloons, Balloon31 to Balloon33, whose id is
            ' 124 plus the balloon number.
            Me.Balloon31 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 156) Then
            Me.Balloon32 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 157) Then
            Me.Balloon33 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 158) Then
            Me.AnimControl3 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 159) Then
            Me.DetectorCanvas4 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 160) Then
            Me.DetectorCanvas4Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 161) Then
            ' Ids 159 to 186 form the fourth detector, built from unsuffixed layer shapes, a
            ' single Electron and Hole, and a power supply with its label supplyText4. The fifth
            ' group reuses these layer names with a 5 added, as NLayer5 and InsulationLayer5.
            Me.NLayer = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 162) Then
            Me.PLayer = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 163) Then
            Me.InsulationLayer = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 164) Then
            Me.DepletionLayer = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 165) Then
            Me.NPlusLayer = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 166) Then
            Me.Cathode4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 167) Then
            Me.PJunction = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 168) Then
            Me.Electron = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 169) Then
            Me.Hole = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 170) Then
            Me.Wire4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 171) Then
            Me.PowerSupply4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 172) Then
            Me.supplyText4 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 173) Then
            Me.Beam4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 174) Then
            Me.Meter4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 175) Then
            Me.MeterNeedle4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 176) Then
            Me.RTMeterNeedle4 = CType(target, System.Windows.Media.RotateTransform)
            Return
        End If
        If (connectionId = 177) Then
            ' Photon41 and Photon42 are cast to the Photon type, not to Path, which is the type
            ' the Photon and Photon2 fields of the first two groups use. An element of any other
            ' type at 177 or 178 makes the cast throw.
            Me.Photon41 = CType(target, Photon)
            Return
        End If
        If (connectionId = 178) Then
            Me.Photon42 = CType(target, Photon)
            Return
        End If
        If (connectionId = 179) Then
            Me.Source4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 180) Then
            ' Balloon41 to Balloon46 are six consecutive balloons whose id is 139 plus the balloon
            ' number; for example, Balloon44 is at 183.
            Me.Balloon41 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 181) Then
            Me.Balloon42 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 182) Then
            Me.Balloon43 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 183) Then
            Me.Balloon44 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 184) Then
            Me.Balloon45 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 185) Then
            Me.Balloon46 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 186) Then
            Me.AnimControl4 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 187) Then
            Me.DetectorCanvas5 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 188) Then
            Me.DetectorCanvas5Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 189) Then
            ' Ids 187 to 220 form the fifth detector, made mostly of numbered layer slices. A new
            ' slice must take an id inside this range without renumbering its neighbours.
            Me.NLayer5 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 190) Then
            ' DepletionLayer50 to DepletionLayer58 take ids 190 to 198 with no gap, so each id is
            ' 140 plus the two-digit suffix.
            Me.DepletionLayer50 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 191) Then
            Me.DepletionLayer51 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 192) Then
            Me.DepletionLayer52 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 193) Then
            Me.DepletionLayer53 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 194) Then
            Me.DepletionLayer54 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 195) Then
            Me.DepletionLayer55 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 196) Then
            Me.DepletionLayer56 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 197) Then
            Me.DepletionLayer57 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 198) Then
            Me.DepletionLayer58 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 199) Then
            ' PLayer50 to PLayer59 take ids 199 to 207, but no PLayer55 is connected. PLayer54 is
            ' therefore at 203 and PLayer56 at 204, one id earlier than the pattern of the first
            ' four would give.
            Me.PLayer50 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 200) Then
            Me.PLayer51 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 201) Then
            Me.PLayer52 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 202) Then
            Me.PLayer53 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 203) Then
            Me.PLayer54 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 204) Then
            Me.PLayer56 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 205) Then
            Me.PLayer57 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 206) Then
            Me.PLayer58 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 207) Then
            Me.PLayer59 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 208) Then
            ' InsulationLayer5 and NPlusLayer51 follow the P-layer slices. NLayer555 and Anode555,
            ' at 211 and 212, are separate fields from NLayer5 at 189, not repeats of it.
            Me.InsulationLayer5 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 209) Then
            Me.NPlusLayer51 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 210) Then
            Me.Cathode51 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 211) Then
            Me.NLayer555 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 212) Then
            Me.Anode555 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 213) Then
            Me.AnodeConnections = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 214) Then
            Me.CathodeConnection = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 215) Then
            ' Balloon51 to Balloon56 are six consecutive balloons whose id is 164 plus the balloon
            ' number. Balloon56 at 220 is the last element of the fifth group.
            Me.Balloon51 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 216) Then
            Me.Balloon52 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 217) Then
            Me.Balloon53 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 218) Then
            Me.Balloon54 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 219) Then
            Me.Balloon55 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 220) Then
            Me.Balloon56 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 221) Then
            ' Ids 221 to 223 are the Next1, Prev and Home buttons. This method attaches no Click
            ' handler to them; the storyboards at 3 to 6 are the only elements whose events it
            ' wires.
            Me.Next1 = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 222) Then
            Me.Prev = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 223) Then
            Me.Home = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 224) Then
            ' Ids 224 to 227 belong to the help popup: the Popup itself, its inner Grid, and two
            ' TextBlocks named Ref and CloseDetectorHelpCanvas1F1. As with the buttons, no event
            ' is attached to the close text here.
            Me.DetectorHelpCanvas1F1 = CType(target, System.Windows.Controls.Primitives.Popup)
            Return
        End If
        If (connectionId = 225) Then
            Me.DetHelpGrid1 = CType(target, System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 226) Then
            Me.Ref = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 227) Then
            Me.CloseDetectorHelpCanvas1F1 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        ' This line is reached only when connectionId matches none of the ids 1 to 227, for
        ' example 0, a negative value or 228. In that case target is ignored and only
        ' _contentLoaded is set. A newly named element needs a branch above this line with its id;
        ' otherwise it lands here and its field is never assigned.
        Me._contentLoaded = True
    End Sub

End Class
