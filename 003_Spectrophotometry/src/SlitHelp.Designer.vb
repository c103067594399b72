'''<summary>
'''SlitHelp
'''</summary>
Partial Public Class SlitHelp
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    '''<summary>
    '''g1 Name Field
    '''</summary>
    Friend WithEvents g1 As System.Windows.Controls.Grid

    '''<summary>
    '''MainCanvas Name Field
    '''</summary>
    Friend WithEvents MainCanvas As System.Windows.Controls.Canvas

    '''<summary>
    '''SlitHelpCanvas1F1 Name Field
    '''</summary>
    Friend WithEvents SlitHelpCanvas1F1 As System.Windows.Controls.Primitives.Popup

    '''<summary>
    '''SlitHelpGrid1 Name Field
    '''</summary>
    Friend WithEvents SlitHelpGrid1 As System.Windows.Controls.Grid

    '''<summary>
    '''Ref Name Field
    '''</summary>
    Friend WithEvents Ref As System.Windows.Controls.TextBlock

    '''<summary>
    '''CloseSlitHelpCanvas1F1 Name Field
    '''</summary>
    Friend WithEvents CloseSlitHelpCanvas1F1 As System.Windows.Controls.TextBlock

    '''<summary>
    '''SlitCanvas0 Name Field
    '''</summary>
    Friend WithEvents SlitCanvas0 As System.Windows.Controls.Canvas

    '''<summary>
    '''SourceTreeView Name Field
    '''</summary>
    Friend WithEvents SourceTreeView As System.Windows.Controls.TreeView

    '''<summary>
    '''SlitCanvas1 Name Field
    '''</summary>
    Friend WithEvents SlitCanvas1 As System.Windows.Controls.Canvas

    '''<summary>
    '''Band12 Name Field
    '''</summary>
    Friend WithEvents Band12 As Band.UserControl1

    '''<summary>
    '''Band11 Name Field
    '''</summary>
    Friend WithEvents Band11 As Band.UserControl1

    '''<summary>
    '''Band13 Name Field
    '''</summary>
    Friend WithEvents Band13 As Band.UserControl1

    '''<summary>
    '''Mask1 Name Field
    '''</summary>
    Friend WithEvents Mask1 As System.Windows.Shapes.Path

    '''<summary>
    '''LeftSlit1 Name Field
    '''</summary>
    Friend WithEvents LeftSlit1 As System.Windows.Shapes.Path

    '''<summary>
    '''RightSlit1 Name Field
    '''</summary>
    Friend WithEvents RightSlit1 As System.Windows.Shapes.Path

    '''<summary>
    '''SlitCanvas1Help Name Field
    '''</summary>
    Friend WithEvents SlitCanvas1Help As System.Windows.Controls.TextBlock

    '''<summary>
    '''balloon14 Name Field
    '''</summary>
    Friend WithEvents balloon14 As Balloon1.Balloon

    '''<summary>
    '''balloon15 Name Field
    '''</summary>
    Friend WithEvents balloon15 As Balloon1.Balloon

    '''<summary>
    '''balloon16 Name Field
    '''</summary>
    Friend WithEvents balloon16 As Balloon1.Balloon

    '''<summary>
    '''SlitText Name Field
    '''</summary>
    Friend WithEvents SlitText As System.Windows.Controls.TextBlock

    '''<summary>
    '''Curve1 Name Field
    '''</summary>
    Friend WithEvents Curve1 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop1 Name Field
    '''</summary>
    Friend WithEvents transparentStop1 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop1 Name Field
    '''</summary>
    Friend WithEvents visibleStop1 As System.Windows.Media.GradientStop

    '''<summary>
    '''Bandwidth1 Name Field
    '''</summary>
    Friend WithEvents Bandwidth1 As System.Windows.Shapes.Path

    '''<summary>
    '''EffectiveBandwidth1 Name Field
    '''</summary>
    Friend WithEvents EffectiveBandwidth1 As System.Windows.Shapes.Path

    '''<summary>
    '''LambdaText12 Name Field
    '''</summary>
    Friend WithEvents LambdaText12 As System.Windows.Controls.TextBlock

    '''<summary>
    '''AnimControl1 Name Field
    '''</summary>
    Friend WithEvents AnimControl1 As AnimControl.AnimControl

    '''<summary>
    '''balloon10 Name Field
    '''</summary>
    Friend WithEvents balloon10 As Balloon1.Balloon

    '''<summary>
    '''balloon11 Name Field
    '''</summary>
    Friend WithEvents balloon11 As Balloon1.Balloon

    '''<summary>
    '''SlitCanvas2 Name Field
    '''</summary>
    Friend WithEvents SlitCanvas2 As System.Windows.Controls.Canvas

    '''<summary>
    '''Band22 Name Field
    '''</summary>
    Friend WithEvents Band22 As Band.UserControl1

    '''<summary>
    '''Band21 Name Field
    '''</summary>
    Friend WithEvents Band21 As Band.UserControl1

    '''<summary>
    '''Band23 Name Field
    '''</summary>
    Friend WithEvents Band23 As Band.UserControl1

    '''<summary>
    '''SlitCanvas2Help Name Field
    '''</summary>
    Friend WithEvents SlitCanvas2Help As System.Windows.Controls.TextBlock

    '''<summary>
    '''LeftSlit2 Name Field
    '''</summary>
    Friend WithEvents LeftSlit2 As System.Windows.Shapes.Path

    '''<summary>
    '''RightSlit2 Name Field
    '''</summary>
    Friend WithEvents RightSlit2 As System.Windows.Shapes.Path

    '''<summary>
    '''Curve21 Name Field
    '''</summary>
    Friend WithEvents Curve21 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop21 Name Field
    '''</summary>
    Friend WithEvents transparentStop21 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop21 Name Field
    '''</summary>
    Friend WithEvents visibleStop21 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve22 Name Field
    '''</summary>
    Friend WithEvents Curve22 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop22 Name Field
    '''</summary>
    Friend WithEvents transparentStop22 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop22 Name Field
    '''</summary>
    Friend WithEvents visibleStop22 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve23 Name Field
    '''</summary>
    Friend WithEvents Curve23 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop23 Name Field
    '''</summary>
    Friend WithEvents transparentStop23 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop23 Name Field
    '''</summary>
    Friend WithEvents visibleStop23 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve24 Name Field
    '''</summary>
    Friend WithEvents Curve24 As System.Windows.Shapes.Path

    '''<summary>
    '''SlitText2 Name Field
    '''</summary>
    Friend WithEvents SlitText2 As System.Windows.Controls.TextBlock

    '''<summary>
    '''LambdaText21 Name Field
    '''</summary>
    Friend WithEvents LambdaText21 As System.Windows.Controls.TextBlock

    '''<summary>
    '''balloon21 Name Field
    '''</summary>
    Friend WithEvents balloon21 As Balloon1.Balloon

    '''<summary>
    '''AnimControl2 Name Field
    '''</summary>
    Friend WithEvents AnimControl2 As AnimControl.AnimControl

    '''<summary>
    '''SlitCanvas3 Name Field
    '''</summary>
    Friend WithEvents SlitCanvas3 As System.Windows.Controls.Canvas

    '''<summary>
    '''Band32 Name Field
    '''</summary>
    Friend WithEvents Band32 As Band.UserControl1

    '''<summary>
    '''Band31 Name Field
    '''</summary>
    Friend WithEvents Band31 As Band.UserControl1

    '''<summary>
    '''Band33 Name Field
    '''</summary>
    Friend WithEvents Band33 As Band.UserControl1

    '''<summary>
    '''SlitCanvas3Help Name Field
    '''</summary>
    Friend WithEvents SlitCanvas3Help As System.Windows.Controls.TextBlock

    '''<summary>
    '''LeftSlit3 Name Field
    '''</summary>
    Friend WithEvents LeftSlit3 As System.Windows.Shapes.Path
   
    '''<summary>
    '''RightSlit3 Name Field
    '''</summary>
    Friend WithEvents RightSlit3 As System.Windows.Shapes.Path

    '''<summary>
    '''Curve31 Name Field
    '''</summary>
    Friend WithEvents Curve31 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop31 Name Field
    '''</summary>
    Friend WithEvents transparentStop31 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop31 Name Field
    '''</summary>
    Friend WithEvents visibleStop31 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve32 Name Field
    '''</summary>
    Friend WithEvents Curve32 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop32 Name Field
    '''</summary>
    Friend WithEvents transparentStop32 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop32 Name Field
    '''</summary>
    Friend WithEvents visibleStop32 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve33 Name Field
    '''</summary>
    Friend WithEvents Curve33 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop33 Name Field
    '''</summary>
    Friend WithEvents transparentStop33 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop33 Name Field
    '''</summary>
    Friend WithEvents visibleStop33 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve34 Name Field
    '''</summary>
    Friend WithEvents Curve34 As System.Windows.Shapes.Path

    '''<summary>
    '''SlitText3 Name Field
    '''</summary>
    Friend WithEvents SlitText3 As System.Windows.Controls.TextBlock

    '''<summary>
    '''LambdaText3 Name Field
    '''</summary>
    Friend WithEvents LambdaText3 As System.Windows.Controls.TextBlock

    '''<summary>
    '''balloon31 Name Field
    '''</summary>
    Friend WithEvents balloon31 As Balloon1.Balloon

    '''<summary>
    '''AnimControl3 Name Field
    '''</summary>
    Friend WithEvents AnimControl3 As AnimControl.AnimControl

    '''<summary>
    '''SlitCanvas4 Name Field
    '''</summary>
    Friend WithEvents SlitCanvas4 As System.Windows.Controls.Canvas

    '''<summary>
    '''Band42 Name Field
    '''</summary>
    Friend WithEvents Band42 As Band.UserControl1

    '''<summary>
    '''Band41 Name Field
    '''</summary>
    Friend WithEvents Band41 As Band.UserControl1

    '''<summary>
    '''Band43 Name Field
    '''</summary>
    Friend WithEvents Band43 As Band.UserControl1
    '''<summary>
    '''SlitCanvas4Help Name Field
    '''</summary>
    Friend WithEvents SlitCanvas4Help As System.Windows.Controls.TextBlock


    '''<summary>
    '''LeftSlit4 Name Field
    '''</summary>
    Friend WithEvents LeftSlit4 As System.Windows.Shapes.Path

    '''<summary>
    '''RightSlit4 Name Field
    '''</summary>
    Friend WithEvents RightSlit4 As System.Windows.Shapes.Path

    '''<summary>
    '''Curve41 Name Field
    '''</summary>
    Friend WithEvents Curve41 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop41 Name Field
    '''</summary>
    Friend WithEvents transparentStop41 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop41 Name Field
    '''</summary>
    Friend WithEvents visibleStop41 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve42 Name Field
    '''</summary>
    Friend WithEvents Curve42 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop42 Name Field
    '''</summary>
    Friend WithEvents transparentStop42 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop42 Name Field
    '''</summary>
    Friend WithEvents visibleStop42 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve43 Name Field
    '''</summary>
    Friend WithEvents Curve43 As System.Windows.Shapes.Path

    '''<summary>
    '''transparentStop43 Name Field
    '''</summary>
    Friend WithEvents transparentStop43 As System.Windows.Media.GradientStop

    '''<summary>
    '''visibleStop43 Name Field
    '''</summary>
    Friend WithEvents visibleStop43 As System.Windows.Media.GradientStop

    '''<summary>
    '''Curve44 Name Field
    '''</summary>
    Friend WithEvents Curve44 As System.Windows.Shapes.Path

    '''<summary>
    '''SlitText4 Name Field
    '''</summary>
    Friend WithEvents SlitText4 As System.Windows.Controls.TextBlock

    '''<summary>
    '''LambdaText4 Name Field
    '''</summary>
    Friend WithEvents LambdaText4 As System.Windows.Controls.TextBlock

    '''<summary>
    '''balloon41 Name Field
    '''</summary>
    Friend WithEvents balloon41 As Balloon1.Balloon

    '''<summary>
    '''AnimControl4 Name Field
    '''</summary>
    Friend WithEvents AnimControl4 As AnimControl.AnimControl

    '''<summary>
    '''Next1 Name Field
    '''</summary>
    Friend WithEvents Next1 As System.Windows.Controls.Button

    '''<summary>
    '''Prev Name Field
    '''</summary>
    Friend WithEvents Prev As System.Windows.Controls.Button

    '''<summary>
    '''Home Name Field
    '''</summary>
    Friend WithEvents Home As System.Windows.Controls.Button

    Private _contentLoaded As Boolean

    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Dim resourceLocater As System.Uri = New System.Uri("/Spectrophotometry;component/slithelp.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Sub System_Windows_Markup_IComponentConnector_Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.g1 = CType(target, System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 2) Then
            Me.MainCanvas = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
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
        If (connectionId = 6) Then
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).Completed, New System.EventHandler(AddressOf Me.st_completed)
            AddHandler CType(target, System.Windows.Media.Animation.Storyboard).CurrentTimeInvalidated, New System.EventHandler(AddressOf Me.st_CurrentTimeInvalidated)
            Return
        End If
        If (connectionId = 7) Then
            Me.SlitHelpCanvas1F1 = CType(target, System.Windows.Controls.Primitives.Popup)
            Return
        End If
        If (connectionId = 8) Then
            Me.SlitHelpGrid1 = CType(target, System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 9) Then
            Me.Ref = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 10) Then
            Me.CloseSlitHelpCanvas1F1 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 11) Then
            Me.SlitCanvas0 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 12) Then
            Me.SourceTreeView = CType(target, System.Windows.Controls.TreeView)
            Return
        End If
        If (connectionId = 13) Then
            Me.SlitCanvas1 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 14) Then
            Me.Band12 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 15) Then
            Me.Band11 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 16) Then
            Me.Band13 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 17) Then
            Me.Mask1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 18) Then
            Me.LeftSlit1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 19) Then
            Me.RightSlit1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 20) Then
            Me.SlitCanvas1Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 21) Then
            Me.balloon14 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 22) Then
            Me.balloon15 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 23) Then
            Me.balloon16 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 24) Then
            Me.SlitText = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 25) Then
            Me.Curve1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 26) Then
            Me.transparentStop1 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 27) Then
            Me.visibleStop1 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 28) Then
            Me.Bandwidth1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 29) Then
            Me.EffectiveBandwidth1 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 30) Then
            Me.LambdaText12 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 31) Then
            Me.AnimControl1 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 32) Then
            Me.balloon10 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 33) Then
            Me.balloon11 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 34) Then
            Me.SlitCanvas2 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 35) Then
            Me.Band22 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 36) Then
            Me.Band21 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 37) Then
            Me.Band23 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 38) Then
            Me.SlitCanvas2Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 39) Then
            Me.LeftSlit2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 40) Then
            Me.RightSlit2 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 41) Then
            Me.Curve21 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 42) Then
            Me.transparentStop21 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 43) Then
            Me.visibleStop21 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 44) Then
            Me.Curve22 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 45) Then
            Me.transparentStop22 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 46) Then
            Me.visibleStop22 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 47) Then
            Me.Curve23 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 48) Then
            Me.transparentStop23 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 49) Then
            Me.visibleStop23 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 50) Then
            Me.Curve24 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 51) Then
            Me.SlitText2 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 52) Then
            Me.LambdaText21 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 53) Then
            Me.balloon21 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 54) Then
            Me.AnimControl2 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 55) Then
            Me.SlitCanvas3 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 56) Then
            Me.Band32 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 57) Then
            Me.Band31 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 58) Then
            Me.Band33 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 59) Then
            Me.SlitCanvas3Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 60) Then
            Me.LeftSlit3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 61) Then
            Me.RightSlit3 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 62) Then
            Me.Curve31 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 63) Then
            Me.transparentStop31 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 64) Then
            Me.visibleStop31 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 65) Then
            Me.Curve32 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 66) Then
            Me.transparentStop32 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 67) Then
            Me.visibleStop32 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 68) Then
            Me.Curve33 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 69) Then
            Me.transparentStop33 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 70) Then
            Me.visibleStop33 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 71) Then
            Me.Curve34 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 72) Then
            Me.SlitText3 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 73) Then
            Me.LambdaText3 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 74) Then
            Me.balloon31 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 75) Then
            Me.AnimControl3 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 76) Then
            Me.SlitCanvas4 = CType(target, System.Windows.Controls.Canvas)
            Return
        End If
        If (connectionId = 77) Then
            Me.Band42 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 78) Then
            Me.Band41 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 79) Then
            Me.Band43 = CType(target, Band.UserControl1)
            Return
        End If
        If (connectionId = 80) Then
            Me.SlitCanvas4Help = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 81) Then
            Me.LeftSlit4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 82) Then
            Me.RightSlit4 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 83) Then
            Me.Curve41 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 84) Then
            Me.transparentStop41 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 85) Then
            Me.visibleStop41 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 86) Then
            Me.Curve42 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 87) Then
            Me.transparentStop42 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 88) Then
            Me.visibleStop42 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 89) Then
            Me.Curve43 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 90) Then
            Me.transparentStop43 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 91) Then
            Me.visibleStop43 = CType(target, System.Windows.Media.GradientStop)
            Return
        End If
        If (connectionId = 92) Then
            Me.Curve44 = CType(target, System.Windows.Shapes.Path)
            Return
        End If
        If (connectionId = 93) Then
            Me.SlitText4 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 94) Then
            Me.LambdaText4 = CType(target, System.Windows.Controls.TextBlock)
            Return
        End If
        If (connectionId = 95) Then
            Me.balloon41 = CType(target, Balloon1.Balloon)
            Return
        End If
        If (connectionId = 96) Then
            Me.AnimControl4 = CType(target, AnimControl.AnimControl)
            Return
        End If
        If (connectionId = 97) Then
            Me.Next1 = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 98) Then
            Me.Prev = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 99) Then
            Me.Home = CType(target, System.Windows.Controls.Button)
            Return
        End If
        Me._contentLoaded = True
    End Sub
End Class
