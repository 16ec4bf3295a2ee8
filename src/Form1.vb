' Defines a Windows Forms main window that hosts a Direct3D 11 view inside RenderPanel, with a
' ribbon, labels and track bars around it. The first declaration part holds the rendering state
' (device, scene, mouse provider, model data, axis icon vectors and colours, Direct2D and
' DirectWrite objects) together with the designer's control fields. The Load handler builds that
' state in a fixed order: device first, then the scene and mouse provider that use the device or
' panel, then the event hookup, and finally a first Render call. The hookup routes mouse actions
' to MouseInput.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in Form1_Load from RenderPanel, so it is Nothing until the form has loaded. _Scene
    ''' is built from it, so it has to exist before the scene does.
    ''' </summary>
    Private _DX11Device As DX11Engine.DX11Device
    Private _DisableRenderMethod As Boolean
    ''' <summary>
    ''' Receives _DX11Device in its constructor, so it is only valid after the device has been
    ''' created.
    ''' </summary>
    Private _Scene As DX11Engine.Scene5
    ''' <summary>
    ''' Wraps RenderPanel and raises MouseAction, which Form1_Load connects to MouseInput with
    ''' AddHandler. This field is not declared WithEvents, so a Handles clause cannot bind to it.
    ''' </summary>
    Private _MouseProvider As DX11Engine.MouseProvider

    Private _ModelGeometry As GeometryData
    Private _ModelKanten1 As Kanten1Data
    Private _ModelKanten1b As Kanten1bData
    Private startx_old As Integer
    Private starty_old As Integer

    Private _NodeMarker As NodeMarker

    Private _AxisSphere As DX11Engine.AxisSphere
    Private _UcsIcon As DX11Engine.UcsIcon
    ''' <summary>
    ''' Three axis vectors for the UCS icon, one per axis, paired by name with the colour fields
    ''' below and with the X, Y and Z DirectWrite label layouts.
    ''' </summary>
    Private _UcsIconX As SlimDX.Vector3
    Private _UcsIconY As SlimDX.Vector3
    Private _UcsIconZ As SlimDX.Vector3
    Private _UcsIconColorX As System.Drawing.Color
    Private _UcsIconColorY As System.Drawing.Color
    Private _UcsIconColorZ As System.Drawing.Color

    ''' <summary>
    ''' Direct2D drawing objects: a render target, a solid brush, a DirectWrite text format, and one
    ''' pre-laid-out text layout for each axis label. A DirectWrite TextLayout holds a string
    ''' already measured and laid out under a TextFormat.
    ''' </summary>
    Private _D2DTarget As SlimDX.Direct2D.RenderTarget
    Private _D2DBrush As SlimDX.Direct2D.SolidColorBrush
    Private _DWFont1 As SlimDX.DirectWrite.TextFormat
    Private _DWLabelX As SlimDX.DirectWrite.TextLayout
    Private _DWLabelY As SlimDX.DirectWrite.TextLayout
    Private _DWLabelZ As SlimDX.DirectWrite.TextLayout
    ''' <summary>
    ''' The selected facet and vertex are stored as Integer indices.
    ''' </summary>
    Private _SelectedFacet As Integer
    Private _SelectedVertex As Integer

    ''' <summary>
    ''' The standard designer container that collects components needing disposal along with the
    ''' form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls' events through Handles clauses rather than
    ''' AddHandler.
    ''' </summary>
    Friend WithEvents RibbonButton2 As RibbonButton
    Friend WithEvents RibbonButton1 As RibbonButton
    Friend WithEvents RibbonButton3 As RibbonButton
    Friend WithEvents Ribbon2 As Ribbon
    Friend WithEvents RibbonTab3 As RibbonTab
    Friend WithEvents RibbonButton7 As RibbonButton
    Friend WithEvents RibbonButton9 As RibbonButton
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents ToolStripStatusLabel1 As RibbonPanel
    Friend WithEvents RibbonTextBox3 As RibbonTextBox
    Friend WithEvents RibbonOrbRecentItem1 As RibbonOrbRecentItem
    Friend WithEvents RibbonPanel12 As RibbonPanel
    Friend WithEvents RibbonButton17 As RibbonButton
    Friend WithEvents RibbonCheckBox3 As RibbonCheckBox
    Friend WithEvents RibbonCheckBox4 As RibbonCheckBox
    Friend WithEvents RibbonButton11 As RibbonButton
    Friend WithEvents RibbonPanel8 As RibbonPanel
    Friend WithEvents RibbonCheckBox5 As RibbonCheckBox
    Friend WithEvents RibbonCheckBox6 As RibbonCheckBox
    Friend WithEvents RibbonButton5 As RibbonButton
    Friend WithEvents RibbonButton12 As RibbonButton
    Friend WithEvents RibbonButton14 As RibbonButton
    Friend WithEvents RibbonPanel5 As RibbonPanel
    Friend WithEvents Bearbeiten As RibbonTab
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents RibbonButton8 As RibbonButton
    Friend WithEvents RibbonButton6 As RibbonButton
    Friend WithEvents RibbonPanel4 As RibbonPanel
    Friend WithEvents RibbonButton13 As RibbonButton
    Friend WithEvents RibbonCheckBox8 As RibbonCheckBox
    Friend WithEvents RibbonButton4 As RibbonButton
    Friend WithEvents RibbonSeparator1 As RibbonSeparator
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents RibbonPanel6 As RibbonPanel
    Friend WithEvents RibbonCheckBox9 As RibbonCheckBox
    Friend WithEvents RibbonSeparator5 As RibbonSeparator
    Friend WithEvents RibbonComboBox1 As RibbonComboBox
    Friend WithEvents RibbonLabel13 As RibbonLabel
    Friend WithEvents RibbonLabel14 As RibbonLabel
    Friend WithEvents RibbonLabel21 As RibbonLabel
    Friend WithEvents RibbonLabel22 As RibbonLabel
    Friend WithEvents RibbonLabel23 As RibbonLabel
    Friend WithEvents RibbonLabel24 As RibbonLabel
    Friend WithEvents RibbonLabel25 As RibbonLabel
    Friend WithEvents RibbonLabel26 As RibbonLabel
    Friend WithEvents RibbonLabel27 As RibbonLabel
    Friend WithEvents RibbonLabel28 As RibbonLabel
    Friend WithEvents RibbonLabel29 As RibbonLabel
    Friend WithEvents RibbonLabel30 As RibbonLabel
    Friend WithEvents RibbonLabel31 As RibbonLabel
    Friend WithEvents RibbonLabel32 As RibbonLabel
    Friend WithEvents RibbonCheckBox7 As RibbonCheckBox
    Friend WithEvents RibbonSeparator2 As RibbonSeparator
    Friend WithEvents RibbonLabel19 As RibbonLabel
    Friend WithEvents RibbonLabel20 As RibbonLabel
    Friend WithEvents RibbonSeparator6 As RibbonSeparator
    Friend WithEvents RibbonLabel36 As RibbonLabel
    Friend WithEvents RibbonSeparator7 As RibbonSeparator
    Friend WithEvents RibbonSeparator8 As RibbonSeparator
    Friend WithEvents RibbonButton21 As RibbonButton
    Friend WithEvents RibbonSeparator9 As RibbonSeparator
    Friend WithEvents RibbonLabel37 As RibbonLabel
    Friend WithEvents RibbonButton19 As RibbonButton
    Friend WithEvents RibbonButton18 As RibbonButton
    Friend WithEvents RibbonComboBox3 As RibbonComboBox
    Friend WithEvents RibbonLabel4 As RibbonLabel
    Friend WithEvents RibbonLabel10 As RibbonLabel
    Friend WithEvents RibbonLabel11 As RibbonLabel
    Friend WithEvents RibbonLabel15 As RibbonLabel
    Friend WithEvents RibbonLabel16 As RibbonLabel
    Friend WithEvents RibbonLabel17 As RibbonLabel
    Friend WithEvents RibbonLabel18 As RibbonLabel
    Friend WithEvents RibbonLabel34 As RibbonLabel
    Friend WithEvents RibbonPanel13 As RibbonPanel
    Friend WithEvents RibbonLabel12 As RibbonLabel
    Friend WithEvents RibbonLabel73 As RibbonLabel
    Friend WithEvents RibbonLabel74 As RibbonLabel
    Friend WithEvents RibbonLabel76 As RibbonLabel
    Friend WithEvents RibbonLabel75 As RibbonLabel
    Friend WithEvents RibbonLabel77 As RibbonLabel
    Friend WithEvents RibbonButton15 As RibbonButton
    Friend WithEvents RibbonButton16 As RibbonButton
    Friend WithEvents RibbonButton23 As RibbonButton
    Friend WithEvents RibbonButton24 As RibbonButton
    Friend WithEvents RibbonButton25 As RibbonButton
    Friend WithEvents RibbonPanel9 As RibbonPanel
    Friend WithEvents RibbonButton22 As RibbonButton
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch the controls
    ''' and render state directly.
    ''' </summary>
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents RibbonLabel3 As RibbonLabel
    Friend WithEvents RibbonButton26 As RibbonButton
    Friend WithEvents RibbonSeparator3 As RibbonSeparator
    Friend WithEvents RibbonSeparator4 As RibbonSeparator
    Friend WithEvents RibbonSeparator10 As RibbonSeparator
    Friend WithEvents RibbonOrbMenuItem1 As RibbonOrbMenuItem
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' The panel the 3D view draws into. Both the DX11 device and the mouse provider are built on
    ''' it in Form1_Load.
    ''' </summary>
    Friend WithEvents RenderPanel As Panel
    Friend WithEvents RibbonLabel1 As RibbonLabel
    Friend WithEvents OrbMenuItemA As RibbonOrbMenuItem
    Friend WithEvents Label11 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents RibbonLabel65 As RibbonLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents TrackBar2 As TrackBar
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TrackBar3 As TrackBar
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents RibbonLabel2 As RibbonLabel
    Friend WithEvents Label6 As Label

End Class

Partial Public Class Form1

    ''' <summary>
    ''' Runs when the form first loads, before it is shown. All of the DirectX setup happens here,
    ''' so the rendering fields stay Nothing until this handler has run.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With KeyPreview set, the form's own key events fire before those of the focused control,
        ' so form-level keyboard handling also sees keys typed while a ribbon item or track bar
        ' has focus.
        KeyPreview = True
        ' These two calls run before any DirectX object exists, so whatever they do cannot rely on
        ' _DX11Device or _Scene.
        color_einlesen()
        netzwerk_einladen()
        _DX11Device = New DX11Engine.DX11Device(RenderPanel)
        ' The scene depends on the device just created, so these two lines cannot swap places.
        _Scene = New DX11Engine.Scene5(_DX11Device)
        _MouseProvider = New DX11Engine.MouseProvider(RenderPanel)
        ' The handler is attached before the first Render, so mouse input is already routed to
        ' MouseInput when the first frame appears.
        AddHandler _MouseProvider.MouseAction, AddressOf MouseInput
        ' Drawn only after the device, the scene and the mouse hookup are all in place.
        Render()
    End Sub

End Class
