''' <summary>
''' Checks that a model survives a save and reload unchanged and that a refused load leaves the
''' shown model alone. The tests cover the .mup save and load, STL import through the import form,
''' and STL export of the visible parts. Snapshot turns nodes, triangles and parts into one string.
''' A test can then compare the whole model before and after a save, a refused load or a reload.
''' </summary>
Public Class ModelFileTests

    Private Shared Function Snapshot() As String
        ' Each node as number and coordinates; each triangle as its three corners, le of its
        ' column 10 and column 4 of in7; each part as its nine in5 values; the sections are split
        ' by "|".
        Return String.Join(";", vorhandene_knoten().Select(Function(n) n & ":" & din8(n, 1) & "," & din8(n, 2) & "," & din8(n, 3))) & "|" &
               String.Join(";", Enumerable.Range(1, nfla).Select(Function(i) kfl(i, 1) & "," & kfl(i, 2) & "," & kfl(i, 3) & "," & le(kfl(i, 10)) & "," & in7(i, 4))) & "|" &
               String.Join(";", Enumerable.Range(1, ngrup).Select(Function(p) String.Join(",", Enumerable.Range(1, 9).Select(Function(j) in5(p, j)))))
    End Function

    <Fact>
    Public Sub SaveThenLoadGivesTheSameModel()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   ' A fraction, a negative value with three decimals and the hidden flag -1 on
                   ' part 2: each must come back unchanged.
                   din8(2, 1) = 0.1F
                   din8(5, 3) = -1234.567F
                   in5(2, 4) = -1
                   Dim vorher = Snapshot()
                   Dim gespeichert = IO.Path.GetTempFileName()
                   datei_name = gespeichert
                   F.RibbonButton14.PerformClick()
                   ' An empty file is refused with a message, and the model in memory stays as it
                   ' was.
                   LoadModel("")
                   Assert.Contains("can't be read", Messages.Single())
                   Assert.Equal(vorher, Snapshot())
                   ' Loading the two-part model first means the snapshot after the reload can only
                   ' match through the saved file.
                   LoadModel(TwoParts)
                   datei_name = gespeichert
                   sichern_.einladen()
                   Assert.Equal(vorher, Snapshot())
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAfterARefusedLoadWritesTheShownModel()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   Dim gezeigt = datei_name
                   din8(2, 1) = 7
                   Dim falsch = IO.Path.Combine(IO.Path.GetTempPath(), "pptest-fehlt.mup")
                   ' Deleting the file first makes sure the path is missing, so the import is
                   ' refused.
                   IO.File.Delete(falsch)
                   F.RibbonButton12.PerformClick()
                   Forms.import.TextBox1.Text = falsch
                   Forms.import.Button1.PerformClick()
                   Assert.Contains("can't be read", Messages.Single())
                   F.RibbonButton14.PerformClick()
                   ' Save writes to the model still shown, not to the refused path; node 2's line
                   ' carries the changed x of 7.
                   Assert.False(IO.File.Exists(falsch))
                   Assert.Contains("2 7 0 -10", IO.File.ReadAllLines(gezeigt))
               End Sub)
    End Sub

    <Fact>
    Public Sub StlImportSharesEqualCornersAndLoadsThroughTheImportForm()
        Ui.Run(Sub()
                   Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "pptest-stl")
                   IO.Directory.CreateDirectory(ordner)
                   Dim stl = IO.Path.Combine(ordner, "zwei.stl")
                   ' The two facets share the corners (0, 0, 0) and (1, 1, 0), so six vertices
                   ' make four nodes; "1.5e0" checks exponent notation.
                   IO.File.WriteAllText(stl, "solid zwei" & vbLf &
                       "facet normal 0 0 1" & vbLf & "outer loop" & vbLf & "vertex 0 0 0" & vbLf & "vertex 1 0 0" & vbLf & "vertex 1 1 0" & vbLf & "endloop" & vbLf & "endfacet" & vbLf &
                       "facet normal 0 0 1" & vbLf & "outer loop" & vbLf & "vertex 0 0 0" & vbLf & "vertex 1 1 0" & vbLf & "vertex 0 1.5e0 0" & vbLf & "endloop" & vbLf & "endfacet" & vbLf &
                       "endsolid zwei")
                   meansstruktur = ordner
                   meansstl = ordner
                   F.RibbonButton6.PerformClick()
                   ' RibbonButton6 sets step2stl_umwandeln to 2, while RibbonButton12 in the next
                   ' test leaves it at 0.
                   Assert.Equal(2, step2stl_umwandeln)
                   Forms.import.TextBox1.Text = stl
                   Forms.import.Button1.PerformClick()
                   ' The imported model gets the STL's name with .mup, in the same folder.
                   Assert.Equal(IO.Path.Combine(ordner, "zwei.mup"), datei_name)
                   Assert.Equal(4, vorhandene_knoten().Count)
                   Assert.Equal(2, nfla)
                   ' The second facet reuses nodes 1 and 3 and adds node 4 at (0, 1.5, 0).
                   Assert.Equal({1, 3, 4}, {kfl(2, 1), kfl(2, 2), kfl(2, 3)})
                   Assert.Equal(1.5F, din8(4, 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadItemAndImportFormLoadAModelFile()
        Ui.Run(Sub()
                   Dim name = IO.Path.GetTempFileName()
                   IO.File.WriteAllText(name, TwoParts)
                   F.RibbonButton12.PerformClick()
                   Assert.Equal(0, step2stl_umwandeln)
                   Forms.import.TextBox1.Text = name
                   Forms.import.Button1.PerformClick()
                   Assert.Equal(name, meansdatei)
                   Assert.Equal(2, nfla)
                   Assert.Equal(6, neck)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportLeavesOutAHiddenPart()
        Ui.Run(Sub()
                   LoadModel(TwoParts)
                   in5(2, 4) = -1
                   meansstl = IO.Path.Combine(IO.Path.GetTempPath(), "pptest-export")
                   F.RibbonButton8.PerformClick()
                   ' The export is named after the model, with .stl, in meansstl.
                   Dim stl = IO.File.ReadAllLines(IO.Path.Combine(meansstl, IO.Path.GetFileNameWithoutExtension(datei_name) & ".stl"))
                   ' Only part 1's triangle is written: node 1's corner appears, while node 4 of
                   ' the hidden part 2 does not.
                   Assert.Single(stl.Where(Function(z) z.Contains("facet normal")))
                   Assert.Contains(stl, Function(z) z.Trim() = "vertex -10 0 -10")
                   Assert.DoesNotContain(stl, Function(z) z.Contains("vertex -10 5 -10"))
               End Sub)
    End Sub

End Class
