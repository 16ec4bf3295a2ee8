''' <summary>
''' Drives the edit, setting and information items of the ribbon and checks what they change in the
''' program's shared state: node coordinates, colours, paths, measuring, the data tables and the
''' rules window. Tests that read coordinates first load the two-part model or the dart model. The
''' colour test sets the background back to grey 224 when it ends.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub CoordinateFactorScalesTheNodesAndRefusesWhatIsNoNumberAboveZero()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   F.RibbonLabel20.PerformClick()
                   Forms.faktor.TextBox1.Text = "2.5"
                   Forms.faktor.Button1.PerformClick()
                   ' Node 2 has x 10 in the two-part model, so a factor of 2.5 gives 25, both in
                   ' the live coordinates and in the kept copy din8_sicher.
                   Assert.Equal({25.0F, 25.0F}, {din8(2, 1), din8_sicher(2, 1)})
                   ' Zero and text that is no number are both refused: node 2 stays at 25 and a
                   ' message names the rule.
                   For Each falsch In {"0", "abc"}
                       F.RibbonLabel20.PerformClick()
                       Forms.faktor.TextBox1.Text = falsch
                       Forms.faktor.Button1.PerformClick()
                       Assert.Equal(25.0F, din8(2, 1))
                       Assert.Contains("above 0", Messages.Last())
                   Next
                   Forms.faktor.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ColorsAreKeptAndReadBackAtStart()
        Ui.Run(Sub()
                   Forms.Farben.modellfarbe_setzen(Color.FromArgb(1, 2, 3))
                   Forms.Farben.hintergrundfarbe_setzen(Color.FromArgb(4, 5, 6))
                   ' The chosen background colour shows at once as the render panel's background
                   ' bitmap.
                   Assert.Equal(Color.FromArgb(4, 5, 6).ToArgb(), CType(F.RenderPanel.BackgroundImage, Bitmap).GetPixel(1, 1).ToArgb())
                   ' Clearing these variables first means the assertion below can only pass if
                   ' color_einlesen read the stored values back.
                   i1_modell = 0 : i3_modell = 0 : i2_hintergrund = 0
                   F.color_einlesen()
                   Assert.Equal({1, 2, 3, 4, 5, 6}, {i1_modell, i2_modell, i3_modell, i1_hintergrund, i2_hintergrund, i3_hintergrund})
                   ' Grey 224 again, so later tests on the same form don't see the test colour.
                   Forms.Farben.hintergrundfarbe_setzen(Color.FromArgb(224, 224, 224))
               End Sub)
    End Sub

    <Fact>
    Public Sub PathesAreKeptAndReadBackAtStart()
        Ui.Run(Sub()
                   F.RibbonButton18.PerformClick()
                   Forms.pfade.TextBox3.Text = "/tmp/pptest/STL/"
                   Forms.pfade.Button1.PerformClick()
                   ' Clearing meansstl first proves that netzwerk_einladen read the stored path
                   ' back.
                   meansstl = ""
                   F.netzwerk_einladen()
                   Assert.Equal("/tmp/pptest/STL/", meansstl)
               End Sub)
    End Sub

    <Fact>
    Public Sub MeasureShowsTheDistanceOfTheTwoPoints()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   messpunkte(1) = 1
                   messpunkte(2) = 5
                   F.RibbonButton21.PerformClick()
                   ' Node 1 is at (-10, 0, -10) and node 5 at (10, 5, -10): the square root of 20²
                   ' + 5² = 425 is 20.61553.
                   Assert.Equal("Distance: 20.61553", Forms.messen.Label3.Text)
                   Assert.Equal(1, knoten_modus)
                   Forms.messen.Close()
                   ' Closing the measure form ends the picking of points.
                   Assert.Equal(0, messpunkte_erstellen)
               End Sub)
    End Sub

    <Fact>
    Public Sub TablesAndInfosShowTheModel()
        Ui.Run(Sub()
                   F.dart_animation_einladen()
                   F.RibbonLabel19.PerformClick()
                   Dim zeilen = Forms.dbCOOR.DataGridView1.Rows
                   Assert.Equal(vorhandene_knoten().Count, zeilen.Count)
                   ' The last row of the dart model's node table is node 201865 at (0, 481, 0).
                   Assert.Equal({201865, 0, 481, 0}, Enumerable.Range(0, 4).Select(Function(k) CInt(zeilen(zeilen.Count - 1).Cells(k).Value)))
                   Forms.dbCOOR.Close()
                   LoadModel(TwoParts)
                   F.RibbonLabel36.PerformClick()
                   ' Row 1 is the second triangle: number 2, corners 4, 5 and 6, part 2.
                   Assert.Equal({2, 4, 5, 6, 2}, Enumerable.Range(0, 5).Select(Function(k) CInt(Forms.dbekn.DataGridView1.Rows(1).Cells(k).Value)))
                   Forms.dbekn.Close()
                   F.RibbonLabel37.PerformClick()
                   Assert.Contains("Nodes: 6" & vbCrLf & "Triangles: 2" & vbCrLf & "Parts: 2" & vbCrLf & "x:-10 to  10", Forms.modell_infos.Label1.Text)
                   Forms.modell_infos.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RulesCloseThemselvesWhenTheCountReachesZero()
        Ui.Run(Sub()
                   F.RibbonButton9.PerformClick()
                   Dim regeln = Forms.Form2
                   Assert.True(regeln.Visible)
                   ' Starting the count at -2 makes the window close within the 2.6 s of pumped
                   ' messages, leaving itim at 0.
                   itim = -2
                   Pump(2600)
                   Assert.True(regeln.IsDisposed)
                   Assert.Equal(0, itim)
               End Sub)
    End Sub

End Class
