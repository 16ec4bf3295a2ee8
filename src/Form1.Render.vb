Imports SlimDX

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands the visible model to the scene and draws it: the triangles of the parts with
    ''' in5(part, 4) >= 0 in their part's colour (the model colour for a part without one), unless
    ''' "Wire Mesh"; their outlines with "with Mesh" and "Wire Mesh"; the edges between different
    ''' parts with "with Edges"; the picked node in node mode.
    ''' </summary>
    Public Sub Render()
        If _Scene Is Nothing Then Exit Sub
        _ModelGeometry = New GeometryData
        _ModelKanten1 = New Kanten1Data
        _ModelKanten1b = New Kanten1bData
        _NodeMarker = New NodeMarker
        Dim kanten As New Dictionary(Of Long, Integer)
        For i = 1 To nfla
            Dim part = le(kfl(i, 10))
            If in5(part, 4) < 0 Then Continue For
            If RibbonCheckBox5.Checked = False Then
                _ModelGeometry.Vertices.AddRange({knoten_vektor(kfl(i, 1)), knoten_vektor(kfl(i, 2)), knoten_vektor(kfl(i, 3))})
                _ModelGeometry.Colors.Add(If(in5(part, 6) = 0, Color.FromArgb(i1_modell, i2_modell, i3_modell), ColorTranslator.FromWin32(in5(part, 6))))
            End If
            For j = 1 To 3
                Dim n1 = kfl(i, j), n2 = kfl(i, j Mod 3 + 1)
                If RibbonCheckBox4.Checked Or RibbonCheckBox5.Checked Then linie(_ModelKanten1, n1, n2, Color.Black)
                If RibbonCheckBox6.Checked = False Then Continue For
                Dim schluessel = CLng(Math.Min(n1, n2)) * (din8zulaessig + 1) + Math.Max(n1, n2)
                Dim anderer As Integer
                If Not kanten.TryGetValue(schluessel, anderer) Then
                    kanten(schluessel) = part
                ElseIf anderer <> part Then
                    linie(_ModelKanten1b, n1, n2, Color.Blue)
                End If
            Next
        Next
        If knoten_modus = 1 And _SelectedVertex > 0 Then
            Dim p = knoten_vektor(_SelectedVertex)
            Dim d = 0.03F
            For Each v In {New Vector3(d, 0, 0), New Vector3(0, d, 0), New Vector3(0, 0, d)}
                _NodeMarker.Vertices.AddRange({Vector3.Subtract(p, v), Vector3.Subtract(p, Vector3.Subtract(New Vector3, v))})
                _NodeMarker.Colors.Add(Color.Red)
            Next
        End If
        _Scene.BackColor = Color.FromArgb(i1_hintergrund, i2_hintergrund, i3_hintergrund)
        _Scene.Meshes.Clear()
        _Scene.Meshes.AddRange({_ModelGeometry, _ModelKanten1, _ModelKanten1b, _NodeMarker})
        _Scene.Draw()
    End Sub

    ''' <summary>Render without pan; the scene has no pan, so both draw alike.</summary>
    Public Sub Render2()
        Render()
    End Sub

    Private Function knoten_vektor(n As Integer) As Vector3
        Return New Vector3((din8(n, 1) - xe_za) / xmaxver, (din8(n, 2) - ye_za) / xmaxver, (din8(n, 3) - ze_za) / xmaxver)
    End Function

    Private Sub linie(mesh As DX11Engine.Mesh, n1 As Integer, n2 As Integer, farbe As Color)
        mesh.Vertices.AddRange({knoten_vektor(n1), knoten_vektor(n2)})
        mesh.Colors.Add(farbe)
    End Sub

    Private Function knoten_im_bild(n As Integer) As Vector3
        Return Vector3.Project(knoten_vektor(n), 0, 0, RenderPanel.Width, RenderPanel.Height, 0.0F, 1.0F, _Scene.ViewProjection)
    End Function

    ''' <summary>The triangle under the panel point (x, y) nearest the camera; triangles of hidden
    ''' parts are never hit. 0 when none.</summary>
    Public Function FindFacet(x As Single, y As Single) As Integer
        Dim treffer = 0
        Dim naechste = Single.MaxValue
        For i = 1 To nfla
            If in5(le(kfl(i, 10)), 4) < 0 Then Continue For
            Dim a = knoten_im_bild(kfl(i, 1)), b = knoten_im_bild(kfl(i, 2)), c = knoten_im_bild(kfl(i, 3))
            Dim flaeche = (b.X - a.X) * (c.Y - a.Y) - (c.X - a.X) * (b.Y - a.Y)
            If flaeche = 0 Then Continue For
            Dim u = ((b.X - x) * (c.Y - y) - (c.X - x) * (b.Y - y)) / flaeche
            Dim v = ((c.X - x) * (a.Y - y) - (a.X - x) * (c.Y - y)) / flaeche
            Dim w = 1 - u - v
            If u < 0 Or v < 0 Or w < 0 Then Continue For
            Dim tiefe = u * a.Z + v * b.Z + w * c.Z
            If tiefe < naechste Then
                naechste = tiefe
                treffer = i
            End If
        Next
        Return treffer
    End Function

    ''' <summary>The node of a shown triangle nearest the panel point (x, y), within 5 pixels. 0 when
    ''' none.</summary>
    Public Function FindVertex(x As Integer, y As Integer) As Integer
        Dim treffer = 0
        Dim naechste = 6
        For i = 1 To nfla
            If in5(le(kfl(i, 10)), 4) < 0 Then Continue For
            For j = 1 To 3
                Dim p = knoten_im_bild(kfl(i, j))
                Dim d = ScreenDistance(p.X, p.Y, x, y)
                If d < naechste Then
                    naechste = d
                    treffer = kfl(i, j)
                End If
            Next
        Next
        Return treffer
    End Function

    Public Sub knoten_modus_ausgabe()
        iface2 = _SelectedVertex
        ToolStripStatusLabel1.Text = "Node " & iface2 & ": " & Str(din8(iface2, 1)) & " " & Str(din8(iface2, 2)) & " " & Str(din8(iface2, 3))
    End Sub

End Class
