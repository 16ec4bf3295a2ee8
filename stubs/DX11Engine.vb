' Stand-in for DX11Engine (a Direct3D 11 renderer that can't run here): a camera that computes the
' view-projection, a flat painter that draws the meshes it is handed on the panel (no lighting), and
' a mouse watcher that reports the panel's mouse events.
Imports System.Linq
Imports SlimDX
Imports N = System.Numerics

Namespace DX11Engine
    Public Class DX11Device
        Implements IDisposable

        Public ReadOnly Property Control As Control

        Public Sub New(control As Control)
            Me.Control = control
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ViewPresetType
        Public Enum ViewPreset
            Front
            Back
            Left
            Right
            Top
            Bottom
        End Enum
    End Class

    Public Class AxisSphere
    End Class

    Public Class UcsIcon
    End Class

    ''' <summary>What the scene draws: triangles (three vertices each) or, with Lines, segments (two
    ''' each), one colour each.</summary>
    Public Class Mesh
        Public ReadOnly Vertices As New List(Of Vector3)
        Public ReadOnly Colors As New List(Of Color)
        Public Lines As Boolean
    End Class

    Public Class Scene5
        Private ReadOnly _device As DX11Device
        Private _dragStart As Point
        Private _dragRotation As N.Quaternion
        Private _dragging As Boolean

        Public Property Target As Vector3
        Public Property Zoom As Single = 5
        Public Property Rotation As Quaternion = ToSlim(N.Quaternion.Identity)
        Public Property RightHanded As Boolean = True
        Public Property LightColor As Color = Color.White
        Public Property AmbientIntensity As Single = 0.3
        Public Property BackColor As Color = Color.White
        Public ReadOnly Meshes As New List(Of Mesh)

        Public Sub New(device As DX11Device)
            _device = device
        End Sub

        Public ReadOnly Property ViewProjection As Matrix
            Get
                Dim q = ToNumerics(Rotation)
                If q.Length() = 0 Then q = N.Quaternion.Identity
                ' Left-handed shows the mirror image, right and left swapped.
                Dim view = N.Matrix4x4.CreateTranslation(-Target.X, -Target.Y, -Target.Z) *
                           N.Matrix4x4.CreateFromQuaternion(N.Quaternion.Normalize(q)) *
                           N.Matrix4x4.CreateScale(If(RightHanded, 1, -1), 1, 1) *
                           N.Matrix4x4.CreateTranslation(0, 0, -Zoom)
                Dim c = _device.Control
                Dim aspect = CSng(Math.Max(c.Width, 1)) / Math.Max(c.Height, 1)
                Return New Matrix With {.Value = view * N.Matrix4x4.CreatePerspectiveFieldOfView(CSng(Math.PI / 6), aspect, 0.01F, 1000)}
            End Get
        End Property

        ''' <summary>Puts the camera on one side of the model. The engine's axes: X forward, Y right, Z up;
        ''' each row below is where the X, Y and Z axes land on screen (right, up, toward the camera).</summary>
        Public Sub SetView(preset As ViewPresetType.ViewPreset)
            Dim rows = {New Single() {0, 0, 1, 1, 0, 0, 0, 1, 0}, New Single() {0, 0, -1, -1, 0, 0, 0, 1, 0},
                        New Single() {1, 0, 0, 0, 0, -1, 0, 1, 0}, New Single() {-1, 0, 0, 0, 0, 1, 0, 1, 0},
                        New Single() {0, 1, 0, -1, 0, 0, 0, 0, 1}, New Single() {0, 1, 0, 1, 0, 0, 0, 0, -1}}
            Dim r = rows(preset)
            Rotation = ToSlim(N.Quaternion.CreateFromRotationMatrix(New N.Matrix4x4(r(0), r(1), r(2), 0, r(3), r(4), r(5), 0, r(6), r(7), r(8), 0, 0, 0, 0, 1)))
        End Sub

        Public Sub RestoreView(rotation As Quaternion, zoom As Single, target As Vector3)
            Me.Rotation = rotation
            Me.Zoom = zoom
            Me.Target = target
        End Sub

        Public Sub RotateByMouseStart(position As Point)
            _dragStart = position
            _dragRotation = ToNumerics(Rotation)
            _dragging = True
        End Sub

        Public Sub RotateByMouseDrag(position As Point)
            If Not _dragging Then Return
            Dim turn = N.Quaternion.CreateFromYawPitchRoll((position.X - _dragStart.X) * 0.01F, (position.Y - _dragStart.Y) * 0.01F, 0)
            Rotation = ToSlim(_dragRotation * turn)
        End Sub

        Public Sub RotateByMouseEnd()
            _dragging = False
        End Sub

        ''' <summary>Paints the meshes far to near on the device's control, lines just before the
        ''' triangles they lie on.</summary>
        Public Sub Draw()
            Dim c = _device.Control
            If c.Width <= 0 Or c.Height <= 0 Then Return
            Dim m = ViewProjection.Value
            Dim shapes As New List(Of Tuple(Of Single, PointF(), Color, Boolean))
            For Each mesh In Meshes
                Dim corners = If(mesh.Lines, 2, 3)
                For i = 0 To mesh.Colors.Count - 1
                    Dim pts(corners - 1) As PointF
                    Dim depth As Single = 0
                    For k = 0 To corners - 1
                        Dim v = mesh.Vertices(i * corners + k)
                        Dim p = N.Vector4.Transform(New N.Vector4(v.X, v.Y, v.Z, 1), m)
                        If p.W <= 0.01F Then depth = Single.NaN
                        pts(k) = New PointF((1 + p.X / p.W) * c.Width / 2, (1 - p.Y / p.W) * c.Height / 2)
                        depth += p.W / corners
                    Next
                    If Not Single.IsNaN(depth) Then shapes.Add(Tuple.Create(If(mesh.Lines, depth - 0.001F * Zoom, depth), pts, mesh.Colors(i), mesh.Lines))
                Next
            Next
            Dim bmp As New Bitmap(c.Width, c.Height)
            Using g = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                For Each s In shapes.OrderByDescending(Function(t) t.Item1)
                    If s.Item4 Then
                        Using pen As New Pen(s.Item3)
                            g.DrawLine(pen, s.Item2(0), s.Item2(1))
                        End Using
                    Else
                        Using brush As New SolidBrush(s.Item3)
                            g.FillPolygon(brush, s.Item2)
                        End Using
                    End If
                Next
            End Using
            Dim old = c.BackgroundImage
            c.BackgroundImage = bmp
            If old IsNot Nothing Then old.Dispose()
        End Sub

        Private Shared Function ToNumerics(q As Quaternion) As N.Quaternion
            Return New N.Quaternion(q.X, q.Y, q.Z, q.W)
        End Function

        Private Shared Function ToSlim(q As N.Quaternion) As Quaternion
            Return New Quaternion With {.W = q.W, .X = q.X, .Y = q.Y, .Z = q.Z}
        End Function
    End Class

    ''' <summary>Watches a control's mouse and reports each event as MouseData; the last one stays in
    ''' Data. A left press that moves a few pixels becomes a drag: EndDrag at its start point, then
    ''' LeftDrag for each move and LeftDragEnd on release (LeftUp when it was no drag).</summary>
    Public Class MouseProvider
        Public Enum MouseEvents
            LeftDown
            DoubleLeftDown
            EndDrag
            LeftDrag
            LeftDragEnd
            LeftDrop
            LeftUp
            MiddleClick
            MouseIn
            Moved
            RightDoubleDown
            RightDoubleDrag
            RightDoubleEndDrag
            RightDown
            RightDrag
            RightDragEnd
            RightDrop
            RightUp
        End Enum

        Public Class MouseData
            Public MouseEvent As MouseEvents
            Public Position As Point
        End Class

        Public Event MouseAction(Data As MouseData)
        Public Property Data As New MouseData
        Private _down As Point
        Private _leftDown As Boolean
        Private _dragging As Boolean

        Public Sub New(control As Control)
            AddHandler control.MouseDown, AddressOf OnMouseDown
            AddHandler control.MouseMove, AddressOf OnMouseMove
            AddHandler control.MouseUp, AddressOf OnMouseUp
        End Sub

        Private Sub Report(mouseEvent As MouseEvents, position As Point)
            Data = New MouseData With {.MouseEvent = mouseEvent, .Position = position}
            RaiseEvent MouseAction(Data)
        End Sub

        Private Sub OnMouseDown(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            _leftDown = True
            _down = e.Location
            Report(MouseEvents.LeftDown, e.Location)
        End Sub

        Private Sub OnMouseMove(sender As Object, e As MouseEventArgs)
            If Not _leftDown Then
                Report(MouseEvents.Moved, e.Location)
                Return
            End If
            If Not _dragging AndAlso Math.Abs(e.X - _down.X) + Math.Abs(e.Y - _down.Y) > 3 Then
                _dragging = True
                Report(MouseEvents.EndDrag, _down)
            End If
            If _dragging Then Report(MouseEvents.LeftDrag, e.Location)
        End Sub

        Private Sub OnMouseUp(sender As Object, e As MouseEventArgs)
            If e.Button = MouseButtons.Middle Then Report(MouseEvents.MiddleClick, e.Location)
            If e.Button <> MouseButtons.Left Then Return
            Report(If(_dragging, MouseEvents.LeftDragEnd, MouseEvents.LeftUp), e.Location)
            _leftDown = False
            _dragging = False
        End Sub
    End Class
End Namespace
