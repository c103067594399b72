Imports System.Windows.Media.Animation
Imports System.Windows
Imports System.Windows.Controls


Partial Public Class SourceHelp
    Inherits System.Windows.Window

    ''' <summary>
    ''' Drag state for moving the window. isDragging starts False, and both points start at (0,0),
    ''' so a move handled before the first press must not use them as an offset.
    ''' </summary>
    Dim isDragging As Boolean

    ''' <summary>
    ''' Each WithEvents field lets Handles clauses bind to the object it holds. Assigning another
    ''' object moves those handlers to it, and setting the field to Nothing detaches them. These
    ''' fields are Friend, so code elsewhere in the assembly can reassign them and silently rewire
    ''' the handlers.
    ''' </summary>
    Friend WithEvents g1 As System.Windows.Controls.Grid
    Friend WithEvents MainCanvas As System.Windows.Controls.Canvas
    ''' <summary>
    ''' Pages run from SourceCanvas0 to SourceCanvas11, and the parts of each page are declared
    ''' after its canvas. A handler written for one page's shapes does not cover the matching shapes
    ''' of another page, because each page has its own suffixed copies.
    ''' </summary>
    Friend WithEvents SourceCanvas0 As System.Windows.Controls.Canvas
    Friend WithEvents SourceTreeView As System.Windows.Controls.TreeView
    Friend WithEvents SourceCanvas1 As System.Windows.Controls.Canvas
    Friend WithEvents SourceCanvas1Help As System.Windows.Controls.TextBlock
    Friend WithEvents PowerSupply1 As System.Windows.Shapes.Path
    Friend WithEvents SupplyText1 As System.Windows.Controls.TextBlock
    Friend WithEvents TungstenLamp1 As System.Windows.Shapes.Path
    Friend WithEvents Filament1 As System.Windows.Shapes.Path
    Friend WithEvents Base1 As System.Windows.Shapes.Path
    Friend WithEvents Socket1 As System.Windows.Shapes.Path
    Friend WithEvents Range1 As System.Windows.Controls.TextBlock
    ''' <summary>
    ''' Balloons are declared out of numeric order here (1, 3, 2). Code that walks them by number
    ''' must not rely on declaration order.
    ''' </summary>
    Friend WithEvents Balloon1 As Balloon1.Balloon
    Friend WithEvents Balloon3 As Balloon1.Balloon
    Friend WithEvents Balloon2 As Balloon1.Balloon
    Friend WithEvents SourceCanvas2 As System.Windows.Controls.Canvas
    Friend WithEvents Light2 As System.Windows.Shapes.Path
    Friend WithEvents Backg As System.Windows.Shapes.Path
    Friend WithEvents Beam2 As System.Windows.Shapes.Path
    Friend WithEvents PowerSupply2 As System.Windows.Shapes.Path
    Friend WithEvents SupplyText2 As System.Windows.Controls.TextBlock
    Friend WithEvents TungstenLamp2 As System.Windows.Shapes.Path
    Friend WithEvents Filament2 As System.Windows.Shapes.Path
    Friend WithEvents Base2 As System.Windows.Shapes.Path
    Friend WithEvents Socket2 As System.Windows.Shapes.Path
    Friend WithEvents Housing As System.Windows.Shapes.Path
    Friend WithEvents Mirror As System.Windows.Shapes.Path
    Friend WithEvents Balloon21 As Balloon1.Balloon
    Friend WithEvents Balloon23 As Balloon1.Balloon
    Friend WithEvents Balloon22 As Balloon1.Balloon
    Friend WithEvents SourceCanvas3 As System.Windows.Controls.Canvas
    Friend WithEvents SourceCanvas3Help As System.Windows.Controls.TextBlock
    Friend WithEvents Cathode3 As System.Windows.Shapes.Path
    Friend WithEvents LampBox As System.Windows.Shapes.Path
    Friend WithEvents Dimple As System.Windows.Shapes.Path
    Friend WithEvents Beam3 As System.Windows.Shapes.Path
    Friend WithEvents LampBase As System.Windows.Shapes.Path
    Friend WithEvents Supply3 As System.Windows.Shapes.Path
    Friend WithEvents SupplyText3 As System.Windows.Controls.TextBlock
    Friend WithEvents BoxBase As System.Windows.Shapes.Path
    Friend WithEvents CathodeWire As System.Windows.Shapes.Path
    Friend WithEvents AnodeWire As System.Windows.Shapes.Path
    Friend WithEvents Range3 As System.Windows.Controls.TextBlock
    Friend WithEvents Balloon31 As Balloon1.Balloon
    Friend WithEvents Balloon33 As Balloon1.Balloon
    Friend WithEvents Balloon32 As Balloon1.Balloon
    Friend WithEvents SourceCanvas4 As System.Windows.Controls.Canvas
    Friend WithEvents XeLamp As System.Windows.Shapes.Path
    Friend WithEvents Anode4 As System.Windows.Shapes.Path
    Friend WithEvents AnodeWire4 As System.Windows.Shapes.Path
    Friend WithEvents Cathode4 As System.Windows.Shapes.Path
    Friend WithEvents CathodeWire4 As System.Windows.Shapes.Path
    Friend WithEvents Probe4 As System.Windows.Shapes.Path
    Friend WithEvents ProbeWire4 As System.Windows.Shapes.Path
    Friend WithEvents Probe44 As System.Windows.Shapes.Path
    Friend WithEvents ProbeWire44 As System.Windows.Shapes.Path
    Friend WithEvents Sparker As System.Windows.Shapes.Path
    Friend WithEvents SparkerInner As System.Windows.Shapes.Path
    Friend WithEvents Range4 As System.Windows.Controls.TextBlock
    Friend WithEvents Ref4 As System.Windows.Controls.TextBlock
    Friend WithEvents Balloon41 As Balloon1.Balloon
    Friend WithEvents Balloon43 As Balloon1.Balloon
    Friend WithEvents Balloon42 As Balloon1.Balloon
    Friend WithEvents Balloon44 As Balloon1.Balloon
    Friend WithEvents Balloon45 As Balloon1.Balloon
    Friend WithEvents Balloon46 As Balloon1.Balloon
    Friend WithEvents Wire1 As System.Windows.Shapes.Path
    Friend WithEvents Wire2 As System.Windows.Shapes.Path
    Friend WithEvents Wire3 As System.Windows.Shapes.Path
    Friend WithEvents Wire4 As System.Windows.Shapes.Path
    Friend WithEvents Wire5 As System.Windows.Shapes.Path
    Friend WithEvents PowerSupply4 As System.Windows.Shapes.Path
    Friend WithEvents SupplyText4 As System.Windows.Controls.TextBlock
    Friend WithEvents Wire6 As System.Windows.Shapes.Path
    Friend WithEvents Junctions As System.Windows.Shapes.Path
    Friend WithEvents Capacitor As System.Windows.Shapes.Path
    Friend WithEvents Flash As System.Windows.Shapes.Path
    Friend WithEvents SourceCanvas4Help As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas5 As System.Windows.Controls.Canvas
    Friend WithEvents Title5 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas5Help As System.Windows.Controls.TextBlock
    Friend WithEvents Compartment5 As System.Windows.Shapes.Path
    Friend WithEvents Lasing As System.Windows.Shapes.Path
    Friend WithEvents Beam5 As System.Windows.Shapes.Path
    Friend WithEvents Lamp5 As System.Windows.Shapes.Path
    Friend WithEvents Supply As System.Windows.Shapes.Path
    Friend WithEvents Balloon51 As Balloon1.Balloon
    Friend WithEvents Balloon52 As Balloon1.Balloon
    Friend WithEvents Balloon53 As Balloon1.Balloon
    Friend WithEvents Balloon54 As Balloon1.Balloon
    Friend WithEvents Balloon55 As Balloon1.Balloon
    Friend WithEvents SourceCanvas6 As System.Windows.Controls.Canvas
    Friend WithEvents Title6 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas6Help As System.Windows.Controls.TextBlock
    Friend WithEvents GroundState6 As System.Windows.Shapes.Path
    Friend WithEvents ExcitedState6 As System.Windows.Shapes.Path
    ''' <summary>
    ''' This name is VirationalStat61, not VirationalState61, and the same holds for 71, 81 and 91.
    ''' Any Handles clause or lookup by name must use the exact spelling.
    ''' </summary>
    Friend WithEvents VirationalStat61 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState62 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState63 As System.Windows.Shapes.Path
    ''' <summary>
    ''' The first digit is the page and the rest is the index, so Electron610 is the tenth electron
    ''' of page 6 and comes after Electron69. Pages 6 to 9 each declare twenty electrons this way.
    ''' </summary>
    Friend WithEvents Electron61 As System.Windows.Shapes.Path
    Friend WithEvents Electron62 As System.Windows.Shapes.Path
    Friend WithEvents Electron63 As System.Windows.Shapes.Path
    Friend WithEvents Electron64 As System.Windows.Shapes.Path
    Friend WithEvents Electron65 As System.Windows.Shapes.Path
    Friend WithEvents Electron66 As System.Windows.Shapes.Path
    Friend WithEvents Electron67 As System.Windows.Shapes.Path
    Friend WithEvents Electron68 As System.Windows.Shapes.Path
    Friend WithEvents Electron69 As System.Windows.Shapes.Path
    Friend WithEvents Electron610 As System.Windows.Shapes.Path
    Friend WithEvents CellCompartment6 As System.Windows.Shapes.Path
    Friend WithEvents Cell6 As System.Windows.Shapes.Path
    Friend WithEvents Electron611 As System.Windows.Shapes.Path
    Friend WithEvents Electron612 As System.Windows.Shapes.Path
    Friend WithEvents Electron613 As System.Windows.Shapes.Path
    Friend WithEvents Electron614 As System.Windows.Shapes.Path
    Friend WithEvents Electron615 As System.Windows.Shapes.Path
    Friend WithEvents Electron616 As System.Windows.Shapes.Path
    Friend WithEvents Electron617 As System.Windows.Shapes.Path
    Friend WithEvents Electron618 As System.Windows.Shapes.Path
    Friend WithEvents Electron619 As System.Windows.Shapes.Path
    Friend WithEvents Electron620 As System.Windows.Shapes.Path
    ''' <summary>
    ''' Pages 6 to 9 share the same set of states, electrons, cell and lamp. They differ in the
    ''' number of photons: none on page 6, two on page 7, four on page 8 and one on page 9.
    ''' </summary>
    Friend WithEvents Lamp6 As System.Windows.Shapes.Path
    Friend WithEvents Balloon61 As Balloon1.Balloon
    Friend WithEvents Balloon62 As Balloon1.Balloon
    Friend WithEvents SourceCanvas7 As System.Windows.Controls.Canvas
    Friend WithEvents Title7 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas7Help As System.Windows.Controls.TextBlock
    Friend WithEvents GroundState7 As System.Windows.Shapes.Path
    Friend WithEvents ExcitedState7 As System.Windows.Shapes.Path
    Friend WithEvents VirationalStat71 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState72 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState73 As System.Windows.Shapes.Path
    Friend WithEvents Electron71 As System.Windows.Shapes.Path
    Friend WithEvents Electron72 As System.Windows.Shapes.Path
    Friend WithEvents Electron73 As System.Windows.Shapes.Path
    Friend WithEvents Electron74 As System.Windows.Shapes.Path
    Friend WithEvents Electron75 As System.Windows.Shapes.Path
    Friend WithEvents Electron76 As System.Windows.Shapes.Path
    Friend WithEvents Electron77 As System.Windows.Shapes.Path
    Friend WithEvents Electron78 As System.Windows.Shapes.Path
    Friend WithEvents Electron79 As System.Windows.Shapes.Path
    Friend WithEvents Electron710 As System.Windows.Shapes.Path
    Friend WithEvents CellCompartment7 As System.Windows.Shapes.Path
    Friend WithEvents Cell7 As System.Windows.Shapes.Path
    Friend WithEvents Electron711 As System.Windows.Shapes.Path
    Friend WithEvents Electron712 As System.Windows.Shapes.Path
    Friend WithEvents Electron713 As System.Windows.Shapes.Path
    Friend WithEvents Electron714 As System.Windows.Shapes.Path
    Friend WithEvents Electron715 As System.Windows.Shapes.Path
    Friend WithEvents Electron716 As System.Windows.Shapes.Path
    Friend WithEvents Electron717 As System.Windows.Shapes.Path
    Friend WithEvents Electron718 As System.Windows.Shapes.Path
    Friend WithEvents Electron719 As System.Windows.Shapes.Path
    Friend WithEvents Electron720 As System.Windows.Shapes.Path
    Friend WithEvents Lamp7 As System.Windows.Shapes.Path
    Friend WithEvents Photon71 As Photon
    Friend WithEvents Photon72 As Photon
    Friend WithEvents SourceCanvas8 As System.Windows.Controls.Canvas
    Friend WithEvents Title8 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas8Help As System.Windows.Controls.TextBlock
    Friend WithEvents GroundState8 As System.Windows.Shapes.Path
    Friend WithEvents ExcitedState8 As System.Windows.Shapes.Path
    Friend WithEvents VirationalStat81 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState82 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState83 As System.Windows.Shapes.Path
    Friend WithEvents Electron81 As System.Windows.Shapes.Path
    Friend WithEvents Electron82 As System.Windows.Shapes.Path
    Friend WithEvents Electron83 As System.Windows.Shapes.Path
    Friend WithEvents Electron84 As System.Windows.Shapes.Path
    Friend WithEvents Electron85 As System.Windows.Shapes.Path
    Friend WithEvents Electron86 As System.Windows.Shapes.Path
    Friend WithEvents Electron87 As System.Windows.Shapes.Path
    Friend WithEvents Electron88 As System.Windows.Shapes.Path
    Friend WithEvents Electron89 As System.Windows.Shapes.Path
    Friend WithEvents Electron810 As System.Windows.Shapes.Path
    Friend WithEvents CellCompartment8 As System.Windows.Shapes.Path
    Friend WithEvents Cell8 As System.Windows.Shapes.Path
    Friend WithEvents Electron811 As System.Windows.Shapes.Path
    Friend WithEvents Electron812 As System.Windows.Shapes.Path
    Friend WithEvents Electron813 As System.Windows.Shapes.Path
    Friend WithEvents Electron814 As System.Windows.Shapes.Path
    Friend WithEvents Electron815 As System.Windows.Shapes.Path
    Friend WithEvents Electron816 As System.Windows.Shapes.Path
    Friend WithEvents Electron817 As System.Windows.Shapes.Path
    Friend WithEvents Electron818 As System.Windows.Shapes.Path
    Friend WithEvents Electron819 As System.Windows.Shapes.Path
    Friend WithEvents Electron820 As System.Windows.Shapes.Path
    Friend WithEvents Lamp8 As System.Windows.Shapes.Path
    Friend WithEvents Photon81 As Photon
    Friend WithEvents Photon82 As Photon
    Friend WithEvents Photon83 As Photon
    Friend WithEvents Photon84 As Photon
    Friend WithEvents Balloon81 As Balloon1.Balloon
    Friend WithEvents SourceCanvas9 As System.Windows.Controls.Canvas
    Friend WithEvents Title9 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas9Help As System.Windows.Controls.TextBlock
    Friend WithEvents GroundState9 As System.Windows.Shapes.Path
    Friend WithEvents ExcitedState9 As System.Windows.Shapes.Path
    Friend WithEvents VirationalStat91 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState92 As System.Windows.Shapes.Path
    Friend WithEvents VirationalState93 As System.Windows.Shapes.Path
    Friend WithEvents Electron91 As System.Windows.Shapes.Path
    Friend WithEvents Electron92 As System.Windows.Shapes.Path
    Friend WithEvents Electron93 As System.Windows.Shapes.Path
    Friend WithEvents Electron94 As System.Windows.Shapes.Path
    Friend WithEvents Electron95 As System.Windows.Shapes.Path
    Friend WithEvents Electron96 As System.Windows.Shapes.Path
    Friend WithEvents Electron97 As System.Windows.Shapes.Path
    Friend WithEvents Electron98 As System.Windows.Shapes.Path
    Friend WithEvents Electron99 As System.Windows.Shapes.Path
    Friend WithEvents Electron910 As System.Windows.Shapes.Path
    Friend WithEvents CellCompartment9 As System.Windows.Shapes.Path
    Friend WithEvents Cell9 As System.Windows.Shapes.Path
    Friend WithEvents Electron911 As System.Windows.Shapes.Path
    Friend WithEvents Electron912 As System.Windows.Shapes.Path
    Friend WithEvents Electron913 As System.Windows.Shapes.Path
    Friend WithEvents Electron914 As System.Windows.Shapes.Path
    Friend WithEvents Electron915 As System.Windows.Shapes.Path
    Friend WithEvents Electron916 As System.Windows.Shapes.Path
    Friend WithEvents Electron917 As System.Windows.Shapes.Path
    Friend WithEvents Electron918 As System.Windows.Shapes.Path
    Friend WithEvents Electron919 As System.Windows.Shapes.Path
    Friend WithEvents Electron920 As System.Windows.Shapes.Path
    Friend WithEvents Lamp9 As System.Windows.Shapes.Path
    Friend WithEvents Photon91 As Photon
    Friend WithEvents SourceCanvas10 As System.Windows.Controls.Canvas
    Friend WithEvents Title10 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas10Help As System.Windows.Controls.TextBlock
    Friend WithEvents He As System.Windows.Shapes.Path
    Friend WithEvents Ne As System.Windows.Shapes.Path
    ''' <summary>
    ''' The name EnregyLevel1 is spelled as it stands here. References to it must match this
    ''' spelling.
    ''' </summary>
    Friend WithEvents EnregyLevel1 As System.Windows.Shapes.Path
    Friend WithEvents Arrow101 As System.Windows.Shapes.Path
    Friend WithEvents Arrow102 As System.Windows.Shapes.Path
    Friend WithEvents Arrow103 As System.Windows.Shapes.Path
    Friend WithEvents Arrow104 As System.Windows.Shapes.Path
    Friend WithEvents Arrow105 As System.Windows.Shapes.Path
    Friend WithEvents Arrow106 As System.Windows.Shapes.Path
    Friend WithEvents Arrow107 As System.Windows.Shapes.Path
    ''' <summary>
    ''' The balloons declared with SourceCanvas10 are numbered 107 to 118, and those with
    ''' SourceCanvas11 are numbered 100 to 106. Here the number does not give the page the way it
    ''' does for the earlier pages.
    ''' </summary>
    Friend WithEvents Balloon107 As Balloon1.Balloon
    Friend WithEvents Balloon108 As Balloon1.Balloon
    Friend WithEvents Balloon109 As Balloon1.Balloon
    Friend WithEvents Balloon110 As Balloon1.Balloon
    Friend WithEvents Balloon111 As Balloon1.Balloon
    Friend WithEvents Balloon112 As Balloon1.Balloon
    Friend WithEvents Balloon113 As Balloon1.Balloon
    Friend WithEvents Balloon114 As Balloon1.Balloon
    Friend WithEvents Balloon115 As Balloon1.Balloon
    Friend WithEvents Balloon116 As Balloon1.Balloon
    Friend WithEvents Balloon117 As Balloon1.Balloon
    Friend WithEvents Balloon118 As Balloon1.Balloon
    Friend WithEvents SourceCanvas11 As System.Windows.Controls.Canvas
    Friend WithEvents Title11 As System.Windows.Controls.TextBlock
    Friend WithEvents SourceCanvas11Help As System.Windows.Controls.TextBlock
    Friend WithEvents HeNe As System.Windows.Shapes.Path
    Friend WithEvents Electrodes As System.Windows.Shapes.Path
    Friend WithEvents Beam As System.Windows.Shapes.Path
    Friend WithEvents Balloon100 As Balloon1.Balloon
    Friend WithEvents Balloon101 As Balloon1.Balloon
    Friend WithEvents Balloon102 As Balloon1.Balloon
    Friend WithEvents Balloon103 As Balloon1.Balloon
    Friend WithEvents Balloon104 As Balloon1.Balloon
    Friend WithEvents Balloon105 As Balloon1.Balloon
    Friend WithEvents Balloon106 As Balloon1.Balloon
    ''' <summary>
    ''' A Popup is drawn in its own top-level window. It is not clipped by MainCanvas, and it does
    ''' not follow this window when the window is dragged unless its position is set again.
    ''' </summary>
    Friend WithEvents SourceHelpCanvas1F1 As System.Windows.Controls.Primitives.Popup
    Friend WithEvents SrcHelpGrid1 As System.Windows.Controls.Grid
    Friend WithEvents Ref As System.Windows.Controls.TextBlock
    ''' <summary>
    ''' TextBlock has no Click event, so closing the popup through this element has to hang off a
    ''' mouse button event.
    ''' </summary>
    Friend WithEvents CloseSourceHelpCanvas1F1 As System.Windows.Controls.TextBlock
    Friend WithEvents Next1 As System.Windows.Controls.Button
    Friend WithEvents Prev1 As System.Windows.Controls.Button
    Friend WithEvents Home As System.Windows.Controls.Button

End Class
