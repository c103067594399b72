Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports System.Windows.Shapes
Imports System.Windows.Threading
Imports AnimControl
Imports Balloon1

Partial Public Class GratingHelp
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    ''' <summary>
    ''' WPF calls this once per named element while it loads the window's layout. Until the call for
    ''' a given id has run, that element's field is still Nothing. The debugger attribute makes the
    ''' debugger step over this method, and the editor attribute hides it from code completion.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Each id names exactly one element, and each field is assigned from exactly one id. The
        ' numbers must match the ids the window's layout gives its named elements. If an element
        ' is added, removed or moved in the layout and this list is not updated to match, a field
        ' may receive the wrong element or fail its cast.
        If (connectionId = 1) Then
            ' CType throws InvalidCastException when the target is not a Grid. This fails loudly
            ' when the layout element's type and the field's type disagree. A Nothing target
            ' leaves the field as Nothing.
            Me.g1 = CType(target,System.Windows.Controls.Grid)
            ' The ids run from 1 to 183 with no gaps, and they are tested one after another. Id
            ' 183 is found only after 182 failed tests, and each branch returns as soon as its
            ' field is set.
            Return
        End If
        If (connectionId = 2) Then
            Me.MainCanvas = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 3) Then
            ' The close text and page canvases that follow are cast to their own control types.
            ' Changing an element's type in the layout means changing the matching field
            ' declaration and this cast together.
            Me.GratingHelpCanvas1F1 = CType(target,System.Windows.Controls.Primitives.Popup)
            ' The handlers open this popup through IsOpen when F1 is pressed or a help text is
            ' clicked, and close it from the close text. They move it by setting HorizontalOffset
            ' and VerticalOffset while its Child holds the mouse capture, so this field must be
            ' set before any of that input arrives.
            Return
        End If
        If (connectionId = 4) Then
            ' SelectHelpDoc treats this grid as holding two fixed children. It removes the viewer
            ' at index 2 before adding a new one, so adding or removing a fixed child of this grid
            ' in the layout shifts which child gets removed.
            Me.GratHelpGrid1 = CType(target,System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 5) Then
            ' SelectHelpDoc copies the text of the last paragraph it reads for a topic into this
            ' block, as well as adding that paragraph to the viewer.
            Me.Ref = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 6) Then
            ' Its MouseUp handler sets the popup's IsOpen to False, and no other handler in these
            ' files closes the popup.
            Me.CloseGratingHelpCanvas1F1 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 7) Then
            ' Picking a topic in the tree view hides this canvas along with the thirteen page
            ' canvases, but Home hides only the page canvases and leaves this one as it is.
            Me.GratingCanvas0 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 8) Then
            Me.Title0 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 9) Then
            ' Its SelectedItemChanged handler maps the chosen item's header to a stage from 1 to
            ' 13. It then hides every page canvas and GratingCanvas0 before calling HelpStages.
            Me.GratingTreeView = CType(target,System.Windows.Controls.TreeView)
            Return
        End If
        If (connectionId = 10) Then
            ' GratingCanvas1 to GratingCanvas13 are hidden as a group by both Home and the tree
            ' view handler, each of which lists them field by field. A new page canvas has to be
            ' added to both lists to be hidden with the rest.
            Me.GratingCanvas1 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 11) Then
            ' GratingCanvas1Help_MouseUp passes this block's Name to SelectHelpDoc, so the name
            ' given in the layout is also the element name looked up in GratingHelp.xml. Pressing
            ' F1 at stage 1 builds the same string, GratingCanvas1Help.
            Me.GratingCanvas1Help = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 12) Then
            ' Balloon1.Balloon is a custom control type. The cast succeeds only if the element in
            ' the layout is that exact type or derives from it.
            Me.balloon11 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 13) Then
            Me.balloon12 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 14) Then
            Me.GratingCanvas2 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 15) Then
            Me.Slit1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 16) Then
            Me.Slit2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 17) Then
            Me.EmergingBeam = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 18) Then
            ' Ids 18 to 41 fill four sets of six colour paths, always in the order Violet, Blue,
            ' Green, Yellow, Orange, Red. The sets use no suffix, then 1, 2 and 3. Code that walks
            ' a set by colour relies on this order staying the same.
            Me.Violet = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 19) Then
            Me.Blue = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 20) Then
            Me.Green = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 21) Then
            Me.Yellow = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 22) Then
            Me.Orange = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 23) Then
            Me.Red = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 24) Then
            Me.Violet1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 25) Then
            Me.Blue1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 26) Then
            Me.Green1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 27) Then
            Me.Yellow1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 28) Then
            Me.Orange1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 29) Then
            Me.Red1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 30) Then
            Me.Violet2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 31) Then
            Me.Blue2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 32) Then
            Me.Green2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 33) Then
            Me.Yellow2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 34) Then
            Me.Orange2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 35) Then
            Me.Red2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 36) Then
            Me.Violet3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 37) Then
            Me.Blue3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 38) Then
            Me.Green3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 39) Then
            Me.Yellow3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 40) Then
            Me.Orange3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 41) Then
            Me.Red3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 42) Then
            Me.SmallCircles = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 43) Then
            Me.GratingCanvas3 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 44) Then
            Me.Title3 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 45) Then
            Me.Slit3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 46) Then
            Me.mask3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 47) Then
            Me.ImergingBeam3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 48) Then
            Me.Screen3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 49) Then
            ' This block shares the help click handler, so its layout name must also exist as an
            ' element in GratingHelp.xml. F1 at stage 3 looks up this same name.
            Me.GratingCanvas3Help = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 50) Then
            Me.Calc = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 51) Then
            Me.Alpha3 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 52) Then
            Me.Prep3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 53) Then
            Me.Pathdiff3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 54) Then
            Me.Image3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 55) Then
            Me.balloon31 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 56) Then
            Me.balloon32 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 57) Then
            Me.balloon33 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 58) Then
            Me.balloon34 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 59) Then
            Me.Balloon35 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 60) Then
            Me.GratingCanvas4 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 61) Then
            ' This block uses the same click handler and lookup as the other help texts, and F1 at
            ' stage 4 builds this name.
            Me.GratingCanvas4Help = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 62) Then
            Me.Grating1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 63) Then
            Me.ReflectiveCoating = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 64) Then
            Me.Grating2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 65) Then
            Me.ReflectiveCoating2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 66) Then
            Me.GratingNormal = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 67) Then
            Me.Incident = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 68) Then
            Me.Reflected = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 69) Then
            Me.Diffracted = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 70) Then
            Me.Balloon41 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 71) Then
            Me.Balloon42 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 72) Then
            Me.Balloon43 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 73) Then
            Me.Balloon45 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 74) Then
            Me.Balloon46 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 75) Then
            Me.GratingCanvas5 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 76) Then
            Me.Incident1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 77) Then
            Me.Reflected1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 78) Then
            Me.Diffracted2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 79) Then
            Me.Diffracted3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 80) Then
            Me.Diffracted4 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 81) Then
            Me.Diffracted5 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 82) Then
            Me.Diffracted6 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 83) Then
            Me.diffracted7 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 84) Then
            Me.Diffracted21 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 85) Then
            Me.Diffracted31 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 86) Then
            Me.Diffracted41 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 87) Then
            Me.Diffracted51 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 88) Then
            Me.Diffracted61 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 89) Then
            Me.Diffracted71 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 90) Then
            Me.Balloon51 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 91) Then
            Me.Balloon52 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 92) Then
            Me.Balloon53 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 93) Then
            Me.Balloon54 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 94) Then
            Me.Balloon55 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 95) Then
            Me.GratingCanvas6 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 96) Then
            Me.Grating4 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 97) Then
            Me.Source = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 98) Then
            Me.Detector = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 99) Then
            Me.Balloon61 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 100) Then
            Me.Balloon62 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 101) Then
            Me.Balloon63 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 102) Then
            Me.Balloon64 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 103) Then
            Me.GratingCanvas7 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 104) Then
            Me.Grating10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 105) Then
            Me.Source1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 106) Then
            Me.Detector1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 107) Then
            Me.Balloon71 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 108) Then
            Me.Balloon72 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 109) Then
            Me.Balloon73 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 110) Then
            Me.Balloon74 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 111) Then
            Me.GratingCanvas8 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 112) Then
            Me.Grating11 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 113) Then
            Me.Source2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 114) Then
            Me.Detector2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 115) Then
            Me.Prep2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 116) Then
            Me.Prep1 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 117) Then
            Me.IncidentDifference = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 118) Then
            Me.DiffractedDifference = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 119) Then
            Me.Balloon81 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 120) Then
            Me.Balloon82 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 121) Then
            Me.GratingCanvas9 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 122) Then
            Me.Source3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 123) Then
            Me.Detector3 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 124) Then
            Me.Prep20 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 125) Then
            Me.Prep10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 126) Then
            Me.GratingNormal10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 127) Then
            Me.GratingNormal20 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 128) Then
            Me.Alpha0 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 129) Then
            Me.i0 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 130) Then
            Me.Dee0 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 131) Then
            Me.d0 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 132) Then
            Me.Alpha10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 133) Then
            Me.IncidentDifference0 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 134) Then
            Me.DiffractedDifference0 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 135) Then
            Me.Balloon91 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 136) Then
            Me.GratingCanvas10 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 137) Then
            Me.Source4 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 138) Then
            Me.Detector4 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 139) Then
            Me.Prep11 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 140) Then
            Me.GratingNormal11 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 141) Then
            Me.Beta2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 142) Then
            Me.r2 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 143) Then
            Me.Dee2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 144) Then
            Me.d2 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 145) Then
            Me.Beta10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 146) Then
            Me.IncidentDifference2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 147) Then
            Me.DiffractedDifference2 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 148) Then
            Me.Balloon101 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 149) Then
            Me.GratingCanvas11 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 150) Then
            Me.Grating13 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 151) Then
            Me.Source5 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 152) Then
            Me.Detector5 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 153) Then
            ' SineWave.Wave is a custom control type, cast here like the balloons. The target must
            ' be that type or derive from it.
            Me.wave60 = CType(target,SineWave.Wave)
            Return
        End If
        If (connectionId = 154) Then
            Me.tx111 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 155) Then
            Me.GratingCanvas12 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 156) Then
            ' This block's id places it just after GratingCanvas12, yet the click handler and F1
            ' at stage 10 both look up GratingCanvas10Help. So the name, not its position in the
            ' layout, decides which help text opens.
            Me.GratingCanvas10Help = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 157) Then
            Me.Incident10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 158) Then
            Me.reflected10 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 159) Then
            Me.diffracted101 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 160) Then
            Me.diffracted102 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 161) Then
            Me.diffracted103 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 162) Then
            Me.diffracted104 = CType(target,System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 163) Then
            Me.balloon121 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 164) Then
            Me.balloon122 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 165) Then
            Me.balloon123 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 166) Then
            Me.balloon124 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 167) Then
            Me.balloon125 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 168) Then
            Me.balloon126 = CType(target,Balloon1.Balloon)
            Return
        End If
        If (connectionId = 169) Then
            ' Calculate draws its tick lines, labels and baseline straight into this canvas. On
            ' each run it first removes every child FrameworkElement whose Name is empty, so only
            ' elements named in the layout survive a recalculation.
            Me.GratingCanvas13 = CType(target,System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 170) Then
            Me.TextBlock1 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 171) Then
            Me.TextBlock2 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 172) Then
            Me.TextBlock3 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 173) Then
            Me.TextBlock4 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 174) Then
            Me.TextBlock5 = CType(target,System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 175) Then
            ' Calculate reads this box with Val as the incidence angle in degrees. The shared
            ' input handlers let in only digits, points and one minus sign, and they blank any
            ' text that is not numeric, which Val then reads as 0.
            Me.TextBox1 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 176) Then
            ' Calculate reads this box as alpha, the angle where each scale starts and the one
            ' used for ddmin. It also sets the scan direction: for example, alpha 10 against theta
            ' 40 gives sg = 1, while alpha 40 against theta 10 gives sg = -1.
            Me.TextBox2 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 177) Then
            ' Calculate reads this box as lines per mm. A value of 0, which an empty box also
            ' gives, makes Calculate return right after clearing the old scales, before any
            ' division by it.
            Me.TextBox4 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 178) Then
            ' Val reads this box into the Short NumOrders, the number of orders drawn. Calculate
            ' also compares each order n with this box's Text to choose which green ticks get
            ' tooltips, so with 3 here only order 3's ticks carry them.
            Me.TextBox5 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 179) Then
            ' Its Click handler only calls Calculate, which reads all five boxes afresh on each
            ' click, so no value is kept from one run to the next.
            Me.Button1 = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 180) Then
            ' Calculate reads this box as theta, the angle where each scale ends, and ddmax uses
            ' it. For example, alpha 10 and theta 40 scan from 10 to 40 in 0.01 steps, giving 31
            ' green ticks per order, one at each whole degree from 10 through 40.
            Me.TextBox3 = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 181) Then
            ' Next is a Visual Basic keyword, so the field name needs brackets to be used as an
            ' identifier.
            Me.[Next] = CType(target,System.Windows.Controls.Button)
            Return
        End If
        ' Prev_Click lowers stg by 1 and calls HelpStages. Shift+Space and an upward wheel notch
        ' of 120 take the same step only while this button is enabled.
        If (connectionId = 182) Then
            ' Prev, Next and Home are the last three ids. Any element added after them in the
            ' layout gets a higher id, which needs its own branch here before the final line.
            Me.Prev = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 183) Then
            ' Home_Click hides GratingCanvas1 to GratingCanvas13, sets stg to 0 and then calls
            ' HelpStages.
            Me.Home = CType(target,System.Windows.Controls.Button)
            Return
        End If
        ' Every matched id returns early, so only an id outside 1 to 183 reaches this line. An
        ' unknown id leaves no field set and still marks the content as loaded.
        Me._contentLoaded = true
    End Sub
End Class
