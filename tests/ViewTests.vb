''' <summary>
''' Tests drive the main form's ribbon controls, key and mouse handlers and the parts windows, then
''' check the outcome in the pixels of the render panel's background bitmap, in status text and in
''' shared arrays and counters. Three helpers read that bitmap: a single pixel, a sampled count of
''' black pixels, and a nine-point string that lets two rendered views be compared for equality.
''' Most tests load a model first and check that setting in5(part, 4) to -1 or 0 changes both what
''' is drawn and what FindFacet returns.
''' </summary>
Public Class ViewTests

    ''' <summary>
    ''' All four nodes lie in the plane y = -5, and node 1 is the corner shared by both triangles,
    ''' so a click just off the panel centre is expected to resolve to node 1.
    ''' </summary>
    Private Const NodeInTheMiddle As String =
        "NODES 4" & vbLf & "1 -20 -5 -20" & vbLf & "2 -10 -5 -20" & vbLf & "3 -20 -5 -10" & vbLf & "4 -30 -5 -30" & vbLf &
        "TRIANGLES 2" & vbLf & "1 2 3 1 1" & vbLf & "1 3 4 1 1" & vbLf & "PARTS 1" & vbLf & "0 0 0 0 0 0 0 0 0"

    Private Shared Function Pixel(p As Point) As Color
        ' The cast assumes rendering has already left a Bitmap in BackgroundImage, so call this
        ' only after a model is loaded.
        Return CType(F.RenderPanel.BackgroundImage, Bitmap).GetPixel(p.X, p.Y)
    End Function

    Private Shared Function BlackPixels() As Integer
        Dim bild = CType(F.RenderPanel.BackgroundImage, Bitmap)
        Dim n = 0
        ' Step 2 samples every second column and row, so a 200 by 100 bitmap checks 100 × 50 =
        ' 5000 pixels; counts are only comparable between renders of the same panel size.
        For x = 0 To bild.Width - 1 Step 2
            For y = 0 To bild.Height - 1 Step 2
                ' ToArgb is compared because Color equality also compares named-colour state, and
                ' a colour read from GetPixel never equals Color.Black directly.
                If bild.GetPixel(x, y).ToArgb() = Color.Black.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Function Picture() As String
        ' For k = 1 to 9 the points run down the diagonal at k tenths of the panel size with
        ' integer division, so for 400 by 300 the point for k = 5 is (200, 150).
        Return String.Join(",", Enumerable.Range(1, 9).Select(Function(k) Pixel(New Point(F.RenderPanel.Width * k \ 10, F.RenderPanel.Height * k \ 10)).ToArgb()))
    End Function

    <Fact>
    Public Sub RenderModesHandOverTheShownPartsAndOutlinesOnlyWithMesh()
        Ui.Run(Sub()
                   F.RibbonCheckBox3.PerformClick()
                   LoadModel(TwoParts)
                   ' The centre pixel comes from part 2 while it is shown, and this mode draws no
                   ' black lines.
                   Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), Pixel(Centre()).ToArgb())
                   Assert.Equal(0, BlackPixels())
                   ' Hiding part 2 only takes effect at the next redraw, which the following mode
                   ' click triggers; the centre then shows red.
                   in5(2, 4) = -1
                   F.RibbonCheckBox4.PerformClick()
                   Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), Pixel(Centre()).ToArgb())
                   Dim mitNetz = BlackPixels()
                   Assert.True(mitNetz > 0)
                   F.RibbonCheckBox5.PerformClick()
                   Assert.Equal(Color.FromArgb(i1_hintergrund, i2_hintergrund, i3_hintergrund).ToArgb(), Pixel(Centre()).ToArgb())
                   ' The fifth mode leaves the centre in the background colour but must draw the
                   ' same number of sampled black pixels as the fourth.
                   Assert.Equal(mitNetz, BlackPixels())
                   F.RibbonCheckBox3.PerformClick()
                   Assert.Equal(0, BlackPixels())
               End Sub)
    End Sub

    <Fact>
    Public Sub FindFacetTakesTheNearerTriangleAndSkipsAHiddenPart()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   Assert.Equal(2, F.FindFacet(Centre().X, Centre().Y))
                   in5(2, 4) = -1
                   Assert.Equal(1, F.FindFacet(Centre().X, Centre().Y))
                   ' A point near the panel corner hits no triangle, so 0 means no facet found.
                   Assert.Equal(0, F.FindFacet(3, 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub MeasureModusPicksTheNearestNode()
        Ui.Run(Sub()
                   LoadModel(NodeInTheMiddle)
                   F.RibbonCheckBox8.Checked = False
                   F.RibbonButton24.PerformClick()
                   ' The click is offset by (2, 1) from the centre, so the test checks the nearest
                   ' node rather than an exact hit.
                   ClickPanel(Centre().X + 2, Centre().Y + 1)
                   Assert.Equal("Node 1: -20 -5 -20", F.ToolStripStatusLabel1.Text)
                   Assert.Equal(1, iface2)
                   Assert.Equal(0, F.FindVertex(3, 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub PartsWindowSwitchesPartsOnAndOff()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   F.RibbonButton13.PerformClick()
                   Forms.eg.Button3.PerformClick()
                   Assert.Equal({-1, -1}, {in5(1, 4), in5(2, 4)})
                   Forms.eg.Button2.PerformClick()
                   Assert.Equal({0, 0}, {in5(1, 4), in5(2, 4)})
                   ' Both boxes hold 2; after Button5, in5(1, 4) becomes -1 while part 2 stays at
                   ' 0.
                   Forms.eg.TextBox1.Text = "2"
                   Forms.eg.TextBox2.Text = "2"
                   Forms.eg.Button5.PerformClick()
                   Assert.Equal({-1, 0}, {in5(1, 4), in5(2, 4)})
                   Forms.eg.RadioButton3.PerformClick()
                   ' The title holds two spaces between the label and the count.
                   Assert.Equal("Edges:  2", Forms.eg.Text)
                   Assert.Equal({1, 2}, {in7(1, 4), in7(2, 4)})
                   Forms.eg.RadioButton1.PerformClick()
                   Assert.Equal("Parts:  2", Forms.eg.Text)
                   Forms.eg.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub APartsCheckBoxShowsOrHidesThePart()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   F.RibbonButton13.PerformClick()
                   ' A timer tick before the change lets the list settle, and the tick after it
                   ' carries the check state into in5.
                   Tick(Forms.eg.Timer1)
                   Forms.eg.ListView2.Items(1).Checked = False
                   Tick(Forms.eg.Timer1)
                   Assert.Equal(-1, in5(2, 4))
                   Assert.Equal(1, F.FindFacet(Centre().X, Centre().Y))
                   Forms.eg.ListView2.Items(1).Checked = True
                   Tick(Forms.eg.Timer1)
                   Assert.Equal(0, in5(2, 4))
                   Assert.Equal(2, F.FindFacet(Centre().X, Centre().Y))
                   Forms.eg.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub NewPartTakesTheTrianglesMarkedInTriangleModus()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   F.RibbonButton13.PerformClick()
                   Forms.eg.Button1.PerformClick()
                   ' Clearing Checked first means the following click always starts from the
                   ' unchecked state.
                   F.RibbonCheckBox7.Checked = False
                   F.RibbonCheckBox7.PerformClick()
                   ClickPanel(Centre().X, Centre().Y)
                   Assert.Equal("Triangle 2", F.ToolStripStatusLabel1.Text)
                   Forms.eg2.Button1.PerformClick()
                   ' After marking triangle 2, creating the part raises ngrup to 3, sets le(1) and
                   ' le(2) to 1 and 3, resets aktion to 0, and adds a third list entry.
                   Assert.Equal(3, ngrup)
                   Assert.Equal({1, 3}, {le(1), le(2)})
                   Assert.Equal(0, in5(3, 4))
                   Assert.Equal(0, ibe(2))
                   Assert.Equal(0, aktion)
                   Assert.Equal(3, Forms.eg.ListView2.Items.Count)
                   Forms.eg.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PresetLastViewAndMainViewRestoreTheStoredViews()
        Ui.Run(Sub()
                   F.RibbonCheckBox3.PerformClick()
                   LoadModel(TwoParts)
                   Dim haupt = Picture()
                   F.RibbonLabel25.PerformClick()
                   Assert.NotEqual(haupt, Picture())
                   F.RibbonButton4.PerformClick()
                   Assert.Equal(haupt, Picture())
                   F.RibbonLabel21.PerformClick()
                   Assert.NotEqual(haupt, Picture())
                   F.RibbonButton23.PerformClick()
                   Assert.Equal(haupt, Picture())
               End Sub)
    End Sub

    <Fact>
    Public Sub PlusAndMinusKeysZoomWhileAModelIsLoaded()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   Dim vorher = xmaxver
                   Raise(F, "OnKeyDown", New KeyEventArgs(Keys.Add))
                   ' Each key scales xmaxver, for example 100 becomes 95 after Add and 99.75 after
                   ' OemMinus, checked to three decimal places.
                   Assert.Equal(vorher * 0.95F, xmaxver, 3)
                   Raise(F, "OnKeyDown", New KeyEventArgs(Keys.OemMinus))
                   Assert.Equal(vorher * 0.95F * 1.05F, xmaxver, 3)
               End Sub)
    End Sub

    <Fact>
    Public Sub ZoomenMakesTheNextLeftDragTurnTheModel()
        Ui.Run(Sub()
                   F.RibbonCheckBox3.PerformClick()
                   LoadModel(TwoParts)
                   Dim vorher = Picture()
                   F.RibbonButton15.PerformClick()
                   Forms.zoomen.Close()
                   Dim c = Centre()
                   ' A 60-pixel left drag after opening and closing the zoomen window must change
                   ' the view, and drehen_an must end at 0.
                   Mouse("OnMouseDown", c.X, c.Y)
                   Mouse("OnMouseMove", c.X + 60, c.Y)
                   Mouse("OnMouseUp", c.X + 60, c.Y)
                   Assert.NotEqual(vorher, Picture())
                   Assert.Equal(0, drehen_an)
               End Sub)
    End Sub

End Class
