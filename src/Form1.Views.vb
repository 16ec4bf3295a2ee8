' Turns mouse events from the engine's MouseProvider into vertex, facet or part picking and drag
' rotation, runs pending model loads on mouse movement, and saves, restores and presets camera
' views for the form. Camera states live in the shared gedrehte_ansicht array: slots 1 to 13 hold
' the main view and slots 15 to 28 the previous view, each as target, zoom, rotation quaternion, a
' handedness flag, and the scale xmaxver with the offsets xe_za, ye_za and ze_za. Ribbon and key
' handlers set mode flags or slot values, then call the restore methods, which push those values
' into _Scene and redraw with Render2. The same scale and offsets normalize din8 coordinates
' before projection, and the two xyzdr overloads rotate din8 rows in place.
Imports SlimDX
Imports DX11Engine
Imports DX11Engine.MouseProvider

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents Timer1 As Timer

    ''' <summary>
    ''' Dispatches on the event kind. VB Select Case does not fall through, so the empty cases, such
    ''' as DoubleLeftDown just above EndDrag, deliberately do nothing.
    ''' </summary>
    Private Sub MouseInput(Data As MouseProvider.MouseData)

        Select Case Data.MouseEvent

            Case MouseProvider.MouseEvents.LeftDown
                ' The picking modes are checked in a fixed order: vertex mode wins over facet
                ' mode, which wins over part mode, so only one pick runs per click even when
                ' several flags are 1.
                If knoten_modus = 1 Then
                    _SelectedVertex = FindVertex(_MouseProvider.Data.Position.X, _MouseProvider.Data.Position.Y)
                    If _SelectedVertex > 0 Then
                        knoten_modus_ausgabe()

                        If messpunkte_erstellen = 1 Then
                            ' iface_alt remembers the last value stored, so clicking the same
                            ' vertex again does not overwrite a measuring slot with a duplicate.
                            ' neck_mess picks which of the two slots is filled.
                            If iface2 > 0 And iface2 <> iface_alt Then
                                If neck_mess = 1 Then
                                    messpunkte(1) = iface2

                                Else
                                    messpunkte(2) = iface2

                                End If
                                ' The measuring form is closed and shown again so it reopens with
                                ' the new messpunkte values.
                                PingPongDart.messen.Close()
                                PingPongDart.messen.Show()
                                iface_alt = iface2
                            End If



                        End If

                    End If
                Else
                    If flaechen_modus = 1 Then
                        _SelectedFacet = FindFacet(_MouseProvider.Data.Position.X, _MouseProvider.Data.Position.Y)
                        If _SelectedFacet > 0 Then
                            ToolStripStatusLabel1.Text = "Triangle " & _SelectedFacet
                            If aktion = 5 Then
                                ' With aktion 5, each picked triangle is marked in ibe, so
                                ' repeated clicks build up a selection.
                                ibe(_SelectedFacet) = 1
                            End If
                        End If
                    Else
                        If eg_modus = 1 Then
                            baugruppe_ermitteln(_MouseProvider.Data.Position.X, _MouseProvider.Data.Position.Y)

                            ' Sets pan_wieder_einschalten before the redraw that follows the part
                            ' lookup.
                            pan_wieder_einschalten = 1
                            Render2()
                        End If
                    End If
                End If

            Case MouseProvider.MouseEvents.DoubleLeftDown
            Case MouseProvider.MouseEvents.EndDrag
                ' The drag start is registered here on EndDrag; LeftDrag then rotates only while
                ' drehen_an is 1.
                If drehen_an = 1 Then
                    _Scene.RotateByMouseStart(Data.Position)
                End If

            Case MouseProvider.MouseEvents.LeftDrag
                If drehen_an = 1 Then
                    _Scene.RotateByMouseDrag(Data.Position)
                    ' Uses Render rather than Render2 for the live redraw during the drag.
                    Render()
                End If

            Case MouseProvider.MouseEvents.LeftDragEnd
                If drehen_an = 1 Then
                    _Scene.RotateByMouseEnd()
                    ' Clearing drehen_an ends rotate mode, so a later drag does not rotate until
                    ' something sets the flag to 1 again.
                    drehen_an = 0
                End If

            Case MouseProvider.MouseEvents.LeftDrop
            Case MouseProvider.MouseEvents.LeftUp
                ' Neu Rendern, aber ohne Pan
                Render2()
            Case MouseProvider.MouseEvents.MiddleClick
                If drehen_an = 1 Then
                    ' Ends a rotation on a middle click but leaves drehen_an set, unlike
                    ' LeftDragEnd.
                    _Scene.RotateByMouseEnd()
                End If


            Case MouseProvider.MouseEvents.MouseIn

            Case MouseProvider.MouseEvents.Moved
                Dim t As Integer = 0
                ' m8_einladen works as a pending request that is carried out on the next mouse
                ' move. It is reset to 0 first, so each request runs only once.
                If m8_einladen = 3 Then
                    m8_einladen = 0
                    wert = 1
                    wert_2 = 1
                    sichern_.einladen()

                    For t = 1 To 30
                        ' Sets column 4 of in5 to -1 for rows 1 to 30 and for rows 174 and 175
                        ' after the load.
                        in5(t, 4) = -1
                    Next t
                    in5(174, 4) = -1
                    in5(175, 4) = -1

                    score.Show()
                    ' Dir returns an empty string when no file named m9 exists. Otherwise the
                    ' marker file is deleted, so the switch to the large layout happens only once
                    ' per marker.
                    If Dir("m9") = "" Then
                        ' nichts tuen
                    Else
                        Kill("m9")
                        grosse_aufloesung()
                    End If
                    beleuchtungs_staerke = 10
                    beleuchtung_ausschalten()

                End If


                If m8_einladen = 2 Then
                    m8_einladen = 0
                    wert = 1
                    wert_2 = 1
                    ' The STL named in stl_txt is imported first, and then the model data is
                    ' loaded.
                    datei_name = stl_txt
                    sichern_.stl_importieren()
                    m8_einladen = 0
                    wert_2 = 1
                    sichern_.einladen()

                    ' Writes a fixed rotation quaternion into the main-view slots 5 to 8. It takes
                    ' effect the next time hauptansicht_wiederherstellen reads them.
                    gedrehte_ansicht(5) = 0.740983
                    gedrehte_ansicht(6) = 0.4832317
                    gedrehte_ansicht(7) = 0.2627775
                    gedrehte_ansicht(8) = 0.3852005


                End If
                ' wert_m8 set to 5 requests a return to the saved main view on the next mouse
                ' move.
                If wert_m8 = 5 Then
                    wert_m8 = 0

                    hauptansicht_wiederherstellen()

                End If
                ' Handles pending messages and waits 10 ms before the redraw.
                Application.DoEvents()
                Threading.Thread.Sleep(10)
                ' Every mouse move ends with a full redraw, whether or not a request was handled.
                Render2()


            Case MouseProvider.MouseEvents.RightDoubleDown
            Case MouseProvider.MouseEvents.RightDoubleDrag
            Case MouseProvider.MouseEvents.RightDoubleEndDrag
            Case MouseProvider.MouseEvents.RightDown
            Case MouseProvider.MouseEvents.RightDrag
            Case MouseProvider.MouseEvents.RightDragEnd
            Case MouseProvider.MouseEvents.RightDrop
            Case MouseProvider.MouseEvents.RightUp

        End Select


    End Sub
    ''' <summary>
    ''' Draws a measuring line between the two vertices stored in messpunkte. Each vertex is
    ''' normalized as (value minus offset) divided by xmaxver, for example x 120, xe_za 20 and
    ''' xmaxver 50 give 2. It is then projected with the scene's view-projection onto panel pixels.
    ''' </summary>
    Public Sub masspfeil_anzeigen()
        Dim matrixWorldViewProj As SlimDX.Matrix = _Scene.ViewProjection
        Dim v3 As Vector3
        Dim v3r As Vector3
        Dim punkt1 As System.Drawing.Point
        Dim punkt2 As System.Drawing.Point
        Dim x As Single
        Dim y As Single
        Dim z As Single
        Dim p1, p2 As Integer
        p1 = messpunkte(1)
        p2 = messpunkte(2)

        ' Nothing is drawn until both measuring points have been picked.
        If p1 = 0 Or p2 = 0 Then
            Exit Sub
        End If

        x = din8(p1, 1)
        y = din8(p1, 2)
        z = din8(p1, 3)

        x = (x - xe_za) / xmaxver
        y = (y - ye_za) / xmaxver
        z = (z - ze_za) / xmaxver

        v3.X = x
        v3.Y = y
        v3.Z = z

        ' The viewport is the full panel with a depth range of 0 to 1. Assigning the Single
        ' results to Point.X and Point.Y converts them to Integer.
        v3r = Vector3.Project(v3, 0, 0, RenderPanel.Width, RenderPanel.Height, 0.0F, 1.0F, matrixWorldViewProj)
        punkt1.X = v3r.X
        punkt1.Y = v3r.Y


        x = din8(p2, 1)
        y = din8(p2, 2)
        z = din8(p2, 3)

        x = (x - xe_za) / xmaxver
        y = (y - ye_za) / xmaxver
        z = (z - ze_za) / xmaxver

        v3.X = x
        v3.Y = y
        v3.Z = z

        v3r = Vector3.Project(v3, 0, 0, RenderPanel.Width, RenderPanel.Height, 0.0F, 1.0F, matrixWorldViewProj)
        punkt2.X = v3r.X
        punkt2.Y = v3r.Y


        Dim pinselfarbe As System.Drawing.Color
        pinselfarbe = Color.Black
        Dim myGraphic1 As System.Drawing.Graphics
        ' The line is drawn straight onto the panel surface; it is not stored in any scene state
        ' here.
        myGraphic1 = RenderPanel.CreateGraphics
        Dim pinsel As New Pen(pinselfarbe, 3)

        myGraphic1.DrawLine(pinsel, punkt1, punkt2)
        pinsel.Dispose()
        myGraphic1.Dispose()

        ' Both points are cleared after drawing, so the next line needs two new picks.
        messpunkte(1) = 0
        messpunkte(2) = 0

    End Sub
    ''' <summary>
    ''' Restores the view saved by vorige_ansicht_sichern from slots 15 to 27. The normalization
    ''' scale and offsets come back along with the camera, so the model is placed as it was.
    ''' </summary>
    Sub vorige_ansicht_wiederherstellen()

        Dim testpunkt As Vector3
        testpunkt.X = gedrehte_ansicht(15)
        testpunkt.Y = gedrehte_ansicht(16)
        testpunkt.Z = gedrehte_ansicht(17)
        Dim zoom As Single
        zoom = gedrehte_ansicht(18)
        Dim quater As Quaternion
        quater.W = gedrehte_ansicht(19)
        quater.X = gedrehte_ansicht(20)
        quater.Y = gedrehte_ansicht(21)
        quater.Z = gedrehte_ansicht(22)
        xmaxver = gedrehte_ansicht(24)
        xe_za = gedrehte_ansicht(25)
        ye_za = gedrehte_ansicht(26)
        ze_za = gedrehte_ansicht(27)


        _Scene.RestoreView(quater, zoom, testpunkt)

        ' Slot 23 holds 1 for a left-handed scene and 0 for a right-handed one.
        If gedrehte_ansicht(23) = 1 Then
            _Scene.RightHanded = False
        Else
            _Scene.RightHanded = True
        End If

        Render2()

    End Sub

    ''' <summary>
    ''' Saves the current camera, handedness, scale and offsets into slots 15 to 28. It mirrors the
    ''' main-view layout, shifted by 14.
    ''' </summary>
    Public Sub vorige_ansicht_sichern()

        gedrehte_ansicht(15) = _Scene.Target.X
        gedrehte_ansicht(16) = _Scene.Target.Y
        gedrehte_ansicht(17) = _Scene.Target.Z
        gedrehte_ansicht(18) = _Scene.Zoom

        gedrehte_ansicht(19) = _Scene.Rotation.W
        gedrehte_ansicht(20) = _Scene.Rotation.X
        gedrehte_ansicht(21) = _Scene.Rotation.Y
        gedrehte_ansicht(22) = _Scene.Rotation.Z

        gedrehte_ansicht(23) = 0
        If _Scene.RightHanded = False Then
            gedrehte_ansicht(23) = 1
        End If

        gedrehte_ansicht(24) = xmaxver
        gedrehte_ansicht(25) = xe_za
        gedrehte_ansicht(26) = ye_za
        gedrehte_ansicht(27) = ze_za
        ' Slot 28 is cleared here; no method in this file reads it.
        gedrehte_ansicht(28) = 0

    End Sub
    ''' <summary>
    ''' The previous view is saved before any preset is applied, so RibbonLabel14 and RibbonButton4
    ''' can return to it. Only codes 3 to 8 match a preset. Codes 9 to 12 from RibbonLabel27 to 30
    ''' only save the view and redraw.
    ''' </summary>
    Public Sub ansicht_einstellen()
        vorige_ansicht_sichern()

        If data1(1, 1) = 3 Then
            _Scene.SetView(ViewPresetType.ViewPreset.Front)
        End If
        If data1(1, 1) = 4 Then
            _Scene.SetView(ViewPresetType.ViewPreset.Back)
        End If
        If data1(1, 1) = 5 Then
            _Scene.SetView(ViewPresetType.ViewPreset.Right)
        End If
        If data1(1, 1) = 6 Then
            _Scene.SetView(ViewPresetType.ViewPreset.Left)
        End If
        If data1(1, 1) = 7 Then
            _Scene.SetView(ViewPresetType.ViewPreset.Top)
        End If
        If data1(1, 1) = 8 Then
            _Scene.SetView(ViewPresetType.ViewPreset.Bottom)
        End If

        Render2()
    End Sub
    Private Sub RibbonLabel14_Click(sender As Object, e As EventArgs) Handles RibbonLabel14.Click
        ' Resets the view code before returning to the previous view.
        data1(1, 1) = 0
        vorige_ansicht_wiederherstellen()


        MsgBox("Now the actual View can be saved!")
    End Sub

    Private Sub Ribbonbutton4_Click(sender As Object, e As EventArgs) Handles RibbonButton4.Click
        data1(1, 1) = 0
        vorige_ansicht_wiederherstellen()
    End Sub

    Private Sub Ribbonbutton15_Click(sender As Object, e As EventArgs) Handles RibbonButton15.Click
        PingPongDart.zoomen.Show()
    End Sub

    Private Sub Ribbonbutton22_Click(sender As Object, e As EventArgs) Handles RibbonButton22.Click
        PingPongDart.Farben.Show()
        Render2()
    End Sub
    ''' <summary>
    ''' Resets the view for the whole model, then stores the resulting scene state as the main view.
    ''' in5(1, 3) chooses between the two coordinate setups; 70 is the threshold.
    ''' </summary>
    Public Sub gesamtansicht_view()
        gesamtansicht_module1()

        If in5(1, 3) >= 70 Then
            ' alte Koordinaten
            gedrehte_ansicht(5) = -0.218
            gedrehte_ansicht(6) = -0.1329
            gedrehte_ansicht(7) = 0.519
            gedrehte_ansicht(8) = 0.815


            _Scene.RightHanded = True
        Else
            ' neue Koordinaten
            gedrehte_ansicht(5) = 0
            gedrehte_ansicht(6) = 0
            gedrehte_ansicht(7) = 1
            gedrehte_ansicht(8) = 0
            gedrehte_ansicht(9) = 1

            _Scene.RightHanded = False


            _Scene.SetView(ViewPresetType.ViewPreset.Right)
        End If

        ' Reads target, zoom, rotation and handedness back from _Scene into slots 1 to 13.
        hauptansicht_sichern()

    End Sub
    Private Sub RibbonLabel13_Click(sender As Object, e As EventArgs) Handles RibbonLabel13.Click


        gesamtansicht_view()

    End Sub

    Private Sub Ribbonbutton23_Click(sender As Object, e As EventArgs) Handles RibbonButton23.Click
        hauptansicht_wiederherstellen()

    End Sub
    ''' <summary>
    ''' Saves the main view: slots 1 to 3 hold the target, 4 the zoom, 5 to 8 the rotation W, X, Y
    ''' and Z, 9 the handedness flag, 10 xmaxver, and 11 to 13 the offsets.
    ''' </summary>
    Public Sub hauptansicht_sichern()

        gedrehte_ansicht(1) = _Scene.Target.X
        gedrehte_ansicht(2) = _Scene.Target.Y
        gedrehte_ansicht(3) = _Scene.Target.Z
        gedrehte_ansicht(4) = _Scene.Zoom

        gedrehte_ansicht(5) = _Scene.Rotation.W
        gedrehte_ansicht(6) = _Scene.Rotation.X
        gedrehte_ansicht(7) = _Scene.Rotation.Y
        gedrehte_ansicht(8) = _Scene.Rotation.Z

        gedrehte_ansicht(9) = 0
        If _Scene.RightHanded = False Then
            gedrehte_ansicht(9) = 1
        End If


        gedrehte_ansicht(11) = xe_za
        gedrehte_ansicht(12) = ye_za
        gedrehte_ansicht(13) = ze_za
        gedrehte_ansicht(10) = xmaxver
        Render2()


    End Sub
    ''' <summary>
    ''' Applies slots 1 to 13 to the scene. The dart turn methods rely on this by changing only
    ''' slots 5 to 8 and then calling it.
    ''' </summary>
    Public Sub hauptansicht_wiederherstellen()

        Dim testpunkt As Vector3
        testpunkt.X = gedrehte_ansicht(1)
        testpunkt.Y = gedrehte_ansicht(2)
        testpunkt.Z = gedrehte_ansicht(3)
        Dim zoom As Single
        zoom = gedrehte_ansicht(4)
        ' A zoom of 0, as in a slot never saved, falls back to 5.
        If zoom = 0 Then
            zoom = 5
        End If

        Dim quater As Quaternion
        quater.W = gedrehte_ansicht(5)
        quater.X = gedrehte_ansicht(6)
        quater.Y = gedrehte_ansicht(7)
        quater.Z = gedrehte_ansicht(8)
        xmaxver = gedrehte_ansicht(10)
        xe_za = gedrehte_ansicht(11)
        ye_za = gedrehte_ansicht(12)
        ze_za = gedrehte_ansicht(13)

        ' Handedness is set before RestoreView here, whereas vorige_ansicht_wiederherstellen sets
        ' it afterwards.
        If gedrehte_ansicht(9) = 1 Then

            _Scene.RightHanded = False
        Else
            _Scene.RightHanded = True
        End If

        _Scene.RestoreView(quater, zoom, testpunkt)
        Render2()

    End Sub
    Private Sub RibbonLabel21_Click(sender As Object, e As EventArgs) Handles RibbonLabel21.Click
        data1(1, 1) = 3
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel22_Click(sender As Object, e As EventArgs) Handles RibbonLabel22.Click
        data1(1, 1) = 4
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel23_Click(sender As Object, e As EventArgs) Handles RibbonLabel23.Click
        data1(1, 1) = 5
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel24_Click(sender As Object, e As EventArgs) Handles RibbonLabel24.Click
        data1(1, 1) = 6
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel25_Click(sender As Object, e As EventArgs) Handles RibbonLabel25.Click
        data1(1, 1) = 7
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel26_Click(sender As Object, e As EventArgs) Handles RibbonLabel26.Click
        data1(1, 1) = 8
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel27_Click(sender As Object, e As EventArgs) Handles RibbonLabel27.Click
        data1(1, 1) = 9
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel28_Click(sender As Object, e As EventArgs) Handles RibbonLabel28.Click
        data1(1, 1) = 10
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel29_Click(sender As Object, e As EventArgs) Handles RibbonLabel29.Click
        data1(1, 1) = 11
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel30_Click(sender As Object, e As EventArgs) Handles RibbonLabel30.Click
        data1(1, 1) = 12
        ansicht_einstellen()
    End Sub

    Private Sub RibbonLabel31_Click(sender As Object, e As EventArgs) Handles RibbonLabel31.Click
        ' RibbonLabel31 and 32 switch handedness directly without changing any saved slot.
        _Scene.RightHanded = True
        Render2()
    End Sub

    Private Sub RibbonLabel32_Click(sender As Object, e As EventArgs) Handles RibbonLabel32.Click
        _Scene.RightHanded = False
        Render2()
    End Sub
    Public Sub means_beenden()
        MsgBox("Sorry, you need to start the program with Administrator Rights!")


        ' The DirectX device is disposed before exit. End then stops the process at once, even if
        ' Application.Exit has not finished closing forms.
        _DX11Device.Dispose()

        Application.Exit()
        End


    End Sub

    Private Sub Ribbonbutton9_Click(sender As Object, e As EventArgs) Handles RibbonButton9.Click
        ' Sets itim to -10 before Form2 opens.
        itim = -10
        Form2.Show()
    End Sub

    Private Sub Ribbonlabel19_Click(sender As Object, e As EventArgs) Handles RibbonLabel19.Click
        dbCOOR.Show()
        Render()
    End Sub

    Private Sub Ribbonlabel36_Click(sender As Object, e As EventArgs) Handles RibbonLabel36.Click
        dbekn.Show()
        Render()
    End Sub

    Private Sub Ribbonlabel20_Click(sender As Object, e As EventArgs) Handles RibbonLabel20.Click
        faktor.Show()
        Render()
    End Sub

    Private Sub Ribbonbutton13_Click(sender As Object, e As EventArgs) Handles RibbonButton13.Click
        eg.Show()
    End Sub

    Private Sub Ribbonbutton6_Click(sender As Object, e As EventArgs) Handles RibbonButton6.Click
        ' Sets step2stl_umwandeln to 2 before the import form is shown.
        step2stl_umwandeln = 2
        import.Show()
    End Sub

    Private Sub RibbonLabel37_Click(sender As Object, e As EventArgs) Handles RibbonLabel37.Click
        modell_infos.Show()
    End Sub

    Private Sub RibbonLabel65_Click(sender As Object, e As EventArgs) Handles RibbonLabel65.Click

    End Sub

    Private Sub Ribbonbutton21_Click(sender As Object, e As EventArgs) Handles RibbonButton21.Click
        ' Switches to vertex picking and clears the facet and part modes, so MouseInput takes the
        ' vertex branch. It also turns on measuring-point creation and keeps the three ribbon
        ' check boxes in step with the modes.
        knoten_modus = 1
        RibbonCheckBox8.Checked = True
        RibbonCheckBox9.Checked = False
        RibbonCheckBox7.Checked = False
        flaechen_modus = 0
        eg_modus = 0
        messpunkte_erstellen = 1
        messen.Show()


        Render2()
    End Sub
    ''' <summary>
    ''' Puts the model back to the coordinates saved by original_koordinaten_sichern and stops
    ''' Timer5. If anzahl_animationen is 0, no drehen_merken entry is cleared.
    ''' </summary>
    Sub original_einstellen()

        wieder_original_koordinaten()
        Dim ii As Integer
        For ii = 1 To anzahl_animationen
            ' This also clears drehen_merken(1) to (4), which hold the rotation saved before a dart
            ' turn.
            drehen_merken(ii) = 0
        Next ii
        Timer5.Enabled = False
        Render2()

    End Sub
    Private Sub RibbonLabel75_Click(sender As Object, e As EventArgs) Handles RibbonLabel75.Click
        original_einstellen()
    End Sub

    Private Sub RibbonLabel76_Click(sender As Object, e As EventArgs) Handles RibbonLabel76.Click

        animation_drehen.starten_drehpunkte_undteilbewegungen_berechnen()
    End Sub

    Private Sub RibbonLabel77_Click(sender As Object, e As EventArgs) Handles RibbonLabel77.Click

        animation_controller.Show()
    End Sub

    Private Sub RibbonLabel78_Click(sender As Object, e As EventArgs)
        Timer5.Enabled = False
    End Sub

    Private Sub RibbonLabel12_Click(sender As Object, e As EventArgs) Handles RibbonLabel12.Click
        animation_drehen.Show()
    End Sub

    Private Sub RibbonLabel73_Click(sender As Object, e As EventArgs) Handles RibbonLabel73.Click
        animation_controller.animation_einladen()
    End Sub

    Private Sub RibbonLabel74_Click(sender As Object, e As EventArgs) Handles RibbonLabel74.Click
        animation_controller.animation_sichern()
    End Sub

    ''' <summary>
    ''' Rotates by the angle XYZ, in radians, in the plane of din8 columns k1 and k2 around the
    ''' centre (XZ1, XZ2). Only vertices flagged in ibe_ani for animation ii are moved. For example,
    ''' at 90 degrees the point (3, 1) around (1, 1) gives sx 2 and sy 0, and moves to (1, 3).
    ''' </summary>
    Sub xyzdr(k1, k2, XYZ, XZ1, XZ2, ii)
        Dim cos, sin, sx, sy As Single
        Dim i As Integer

        cos = Math.Cos(XYZ)
        sin = Math.Sin(XYZ)
        ' Works on rows 1 to neck in place, so repeated calls add up their rotations.
        For i = 1 To neck
            If ibe_ani(i, ii) > 0 Then
                ' muss gedreht werden
                sx = din8(i, k1) - XZ1
                sy = din8(i, k2) - XZ2
                din8(i, k1) = cos * sx - sin * sy + XZ1
                din8(i, k2) = sin * sx + cos * sy + XZ2
            End If
        Next i
    End Sub
    Sub neustart()
        Form4.Show()
    End Sub

    ''' <summary>
    ''' A click on the panel toggles leertaste_gedrueckt like the space key and swaps the yellow
    ''' highlight between the two radar labels. wert becomes 1 for the left button and 2 for any
    ''' other.
    ''' </summary>
    Private Sub RenderPanel_Click(sender As Object, e As MouseEventArgs) Handles RenderPanel.MouseClick

        If leertaste_gedrueckt = 0 Then
            leertaste_gedrueckt = 1
            PingPongDart.radar.Label5.ForeColor = Color.Yellow
            PingPongDart.radar.Label1.ForeColor = Color.White
        Else
            leertaste_gedrueckt = 0
            PingPongDart.radar.Label1.ForeColor = Color.Yellow
            PingPongDart.radar.Label5.ForeColor = Color.White

        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then

            wert = 1
        Else
            wert = 2
        End If

    End Sub
    ''' <summary>
    ''' Counts the click and looks up the facet under startx and starty. The part number comes
    ''' through two lookups: column 10 of kfl gives ngr, and le(ngr) gives the part shown.
    ''' pfeil_verschieben runs even when no facet is hit.
    ''' </summary>
    Sub click1()
        iklick = iklick + 1

        _SelectedFacet = FindFacet(startx, starty)

        If _SelectedFacet > 0 Then
            ngr = kfl(_SelectedFacet, 10)
            eg_ngr = le(ngr)
            Label6.Text = "Part " & Str(eg_ngr) & " " & Str(startx) & " " & Str(starty)
        End If

        pfeil_verschieben()
    End Sub
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Keys do nothing at all while no model is loaded (neck is zero).
        If neck = 0 Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Space Then
            If leertaste_gedrueckt = 0 Then
                leertaste_gedrueckt = 1
            Else
                leertaste_gedrueckt = 0
            End If
        Else

            If e.KeyCode = Keys.Escape Then

            End If

            If e.KeyCode = Keys.D1 Then
                grosse_aufloesung()

            End If

            If e.KeyCode = Keys.D2 Then
                score.Timer1.Enabled = False
                ' If the D2 turn is still active (wert is 6), it is undone first. Without this,
                ' dart_um_30_grad_drehen would save the already turned rotation as the one to
                ' return to.
                If wert = 6 Then
                    dart_um_30_grad_zurueckdrehen()
                    wert = 0
                End If
                dart_um_30_grad_drehen()

                wert = 6


            End If
            If e.KeyCode = Keys.D3 Then
                score.Timer1.Enabled = False
                ' Works like the D2 guard but uses wert_2 with 5 as the active mark. The undo
                ' still goes through the same drehen_merken slots.
                If wert_2 = 5 Then
                    dart_um_30_grad_zurueckdrehen()
                    wert_2 = 0
                End If
                dart_um_30_grad_zurueckdrehen2()

                wert_2 = 5


            End If


            If e.KeyCode = Keys.Oemplus Or e.KeyCode = Keys.Add Then
                ' The model is drawn at coordinates divided by xmaxver, so shrinking xmaxver by 5
                ' percent enlarges it. For example, 100 becomes 95, a 1.053 times larger model.
                ' Steps multiply, so the value never reaches zero.
                xmaxver = xmaxver - xmaxver * 0.01 * 5
                Render2()

            End If
            If e.KeyCode = Keys.OemMinus Then
                ' Grows xmaxver by 5 percent, for example 100 to 105, which shrinks the model.
                xmaxver = xmaxver + xmaxver * 0.01 * 5
                Render2()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaves the large layout: shows the ribbon again, closes the score form and resets the click
    ''' and score counters.
    ''' </summary>
    Public Sub kleine_aufloesung()
        Ribbon2.Visible = True

        score.Close()
        iklick = 0
        spielstand_zaehler = 0
        rechteck_aufziehen = 0
    End Sub
    ''' <summary>
    ''' Enters the large layout. It reloads the model, sets column 4 of in5 to -1 for rows 1 to 15,
    ''' hides the ribbon and resets the counters.
    ''' </summary>
    Public Sub grosse_aufloesung()
        Dim iii As Integer
        rechteck_aufziehen = 1

        wert = 1
        sichern_.einladen()
        For iii = 1 To 15
            in5(iii, 4) = -1
        Next iii

        Ribbon2.Visible = False
        spielstand_zaehler = 0
        iklick = 0


        Render2()
    End Sub

    Public Sub aufloesung_wechseln()


        ' The ribbon's visibility serves as the layout state, so each call switches to the other
        ' layout.
        If Ribbon2.Visible = False Then
            kleine_aufloesung()
        Else
            grosse_aufloesung()
        End If

    End Sub
    Public Sub dart_um_30_grad_zurueckdrehen2()
        ' Keeps the current main rotation in drehen_merken(1) to (4) so the reverse turn can bring it
        ' back.
        drehen_merken(1) = gedrehte_ansicht(5)
        drehen_merken(2) = gedrehte_ansicht(6)
        drehen_merken(3) = gedrehte_ansicht(7)
        drehen_merken(4) = gedrehte_ansicht(8)

        ' Writes a fixed rotation into slots 5 to 8 after saving the previous one. Only the
        ' rotation changes; target, zoom and scale are reapplied from their slots.
        gedrehte_ansicht(5) = -0.332
        gedrehte_ansicht(6) = 0.60924
        gedrehte_ansicht(7) = 0.5630897
        gedrehte_ansicht(8) = 0.44885

        hauptansicht_wiederherstellen()
    End Sub
    Public Sub dart_um_30_grad_drehen()
        drehen_merken(1) = gedrehte_ansicht(5)
        drehen_merken(2) = gedrehte_ansicht(6)
        drehen_merken(3) = gedrehte_ansicht(7)
        drehen_merken(4) = gedrehte_ansicht(8)
        ' Same pattern as dart_um_30_grad_zurueckdrehen2 but with a different fixed rotation. Both
        ' share drehen_merken(1) to (4), so only the latest saved rotation can be restored.
        gedrehte_ansicht(5) = -0.5640696
        gedrehte_ansicht(6) = 0.4316753
        gedrehte_ansicht(7) = 0.3010058
        gedrehte_ansicht(8) = 0.6362997

        hauptansicht_wiederherstellen()
    End Sub
    Public Sub dart_um_30_grad_zurueckdrehen()

        ' Copies the rotation saved in drehen_merken back into the main-view slots and applies it.
        gedrehte_ansicht(5) = drehen_merken(1)
        gedrehte_ansicht(6) = drehen_merken(2)
        gedrehte_ansicht(7) = drehen_merken(3)
        gedrehte_ansicht(8) = drehen_merken(4)

        hauptansicht_wiederherstellen()
    End Sub
    Private Sub Button1_Click_2(sender As Object, e As EventArgs)
        wieder_original_koordinaten()

        Render2()
    End Sub
    ''' <summary>
    ''' Reads the animation file from the current working directory. The first line is a model file
    ''' name and the second the number of animations. Each animation then has 14 lines. If the 14th
    ''' is "N", two more lines overwrite field 14 and fill field 15. Val gives 0 for a non-numeric
    ''' count, so no animation is read.
    ''' </summary>
    Public Sub dart_animation_einladen()
        Dim ii, iii As Integer
        Dim text As String
        animation_erststart = 1
        meansfile = "dart_drehen_30Grad.ani"
        Dim reader As New System.IO.StreamReader(meansfile)
        text = reader.ReadLine
        datei_name = text
        text = reader.ReadLine
        anzahl_animationen = Val(text)

        For ii = 1 To anzahl_animationen
            For iii = 1 To 14
                text = reader.ReadLine
                animations_felder(iii, ii) = text
            Next iii
            If animations_felder(14, ii) = "N" Then
                text = reader.ReadLine
                animations_felder(14, ii) = text
                text = reader.ReadLine
                animations_felder(15, ii) = text
            End If
        Next ii

        reader.Close()
        wert = 1

        ' The model is loaded and its coordinates saved as the original, so original_einstellen
        ' can later undo any rotation.
        sichern_.einladen()
        original_koordinaten_sichern()

    End Sub

    ''' <summary>
    ''' Same rotation as the other xyzdr overload, but applied to every din8 row in the fixed index
    ''' range from vonn to biss, with no ibe_ani check. VB tells the two apart by their parameter
    ''' count.
    ''' </summary>
    Sub xyzdr(k1, k2, XYZ, XZ1, XZ2)
        Dim cos, sin, sx, sy As Single
        Dim ii As Integer
        Dim vonn, biss As Integer
        vonn = 201741
        biss = 201994
        cos = Math.Cos(XYZ)
        sin = Math.Sin(XYZ)
        For ii = vonn To biss
            ' muss gedreht werden
            sx = din8(ii, k1) - XZ1
            sy = din8(ii, k2) - XZ2
            din8(ii, k1) = cos * sx - sin * sy + XZ1
            din8(ii, k2) = sin * sx + cos * sy + XZ2

        Next ii
    End Sub
End Class
