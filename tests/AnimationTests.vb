''' <summary>
''' Checks how the program handles animations through its shared state. Each test writes a
''' two-record animation file next to a copy of the two-part model and loads it with the animation
''' controller. It then drives ribbon items and forms as a user would. Results are read from the
''' global table animations_felder, the active number aktive_animation and the node coordinates
''' din8. Because these globals outlive a test, each test starts by loading the file again.
''' </summary>
Public Class AnimationTests

    ''' <summary>Two animations beside a copy of the two-part model; the second turns part 2 about
    ''' the y axis through node 6 by 90 degrees in 3 steps, its 14th line an "N". The first names the model by its full path, as Save writes it.</summary>
    Private Shared Function WriteAni() As String
        ' The folder and file names are fixed, so every test overwrites the same two files, and
        ' the model line of the animation file points at this copy of the model.
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "pptest-ani")
        IO.Directory.CreateDirectory(ordner)
        IO.File.WriteAllText(IO.Path.Combine(ordner, "m.mup"), TwoParts)
        Dim ani = IO.Path.Combine(ordner, "m.ani")
        IO.File.WriteAllText(ani, IO.Path.Combine(ordner, "m.mup") & vbLf & "2" & vbLf &
            String.Join(vbLf, {"Eins", "1", "x", "1", "10", "1", "7", "8", "9", "10", "11", "12", "13", "14"}) & vbLf &
            String.Join(vbLf, {"Zwei", "2", "y", "6", "90", "3", "a", "b", "c", "d", "e", "f", "g", "N", "n", "o"}) & vbLf)
        Return ani
    End Function

    Private Shared Function Fields() As String
        ' Reads fields 1 to 15 of animation 1 and then of animation 2 into one "|"-joined string,
        ' so a whole load can be compared in one assertion.
        Return String.Join("|", Enumerable.Range(1, 2).SelectMany(Function(ii) Enumerable.Range(1, 15).Select(Function(iii) animations_felder(iii, ii))))
    End Function

    <Fact>
    Public Sub SaveThenLoadGivesTheSameFields()
        Ui.Run(Sub()
                   Dim ani = WriteAni()
                   Forms.animation_controller.animation_einladen(ani)
                   Assert.Equal(2, nfla)
                   Dim vorher = Fields()
                   ' The "N" written as the second record's 14th line is not among the fields: n
                   ' and o follow g directly as fields 14 and 15.
                   Assert.EndsWith("|Zwei|2|y|6|90|3|a|b|c|d|e|f|g|n|o", vorher)
                   F.RibbonLabel74.PerformClick()
                   ' Overwriting field 15 after the save means the equality below can only come
                   ' from the reload, not from fields left in memory.
                   animations_felder(15, 2) = "x"
                   Forms.animation_controller.animation_einladen(ani)
                   Assert.Equal(vorher, Fields())
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectAndSettingChooseAndEditAnAnimation()
        Ui.Run(Sub()
                   Forms.animation_controller.animation_einladen(WriteAni())
                   F.RibbonLabel77.PerformClick()
                   Assert.Equal(2, Forms.animation_controller.ListBox1.Items.Count)
                   ' Index 1 is the second record, so Button1 makes animation 2 the active one.
                   Forms.animation_controller.ListBox1.SelectedIndex = 1
                   Forms.animation_controller.Button1.PerformClick()
                   Assert.Equal(2, aktive_animation)
                   F.RibbonLabel12.PerformClick()
                   Dim zeilen = Forms.animation_drehen.TextBox1.Lines
                   Assert.Equal("Zwei", zeilen(0))
                   zeilen(4) = "45"
                   Forms.animation_drehen.TextBox1.Lines = zeilen
                   Forms.animation_drehen.Button1.PerformClick()
                   Assert.Equal("45", animations_felder(5, 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingAndSaveKeepAnAnimationWithoutTheNLine()
        Ui.Run(Sub()
                   Dim ani = WriteAni()
                   Dim vorher = IO.File.ReadAllText(ani)
                   Forms.animation_controller.animation_einladen(ani)
                   F.RibbonLabel12.PerformClick()
                   ' Here the setting form opens on the first record, with its 14 lines exactly as
                   ' written.
                   Assert.Equal({"Eins", "1", "x", "1", "10", "1", "7", "8", "9", "10", "11", "12", "13", "14"}, Forms.animation_drehen.TextBox1.Lines)
                   Forms.animation_drehen.Button1.PerformClick()
                   F.RibbonLabel74.PerformClick()
                   ' The saved file must match the written text exactly: the first record keeps 14
                   ' lines, and the second keeps its N line and the two lines after it.
                   Assert.Equal(vorher, IO.File.ReadAllText(ani))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartTurnsThePartAboutThePivotAndQuitRestores()
        Ui.Run(Sub()
                   Forms.animation_controller.animation_einladen(WriteAni())
                   aktive_animation = 2
                   F.RibbonLabel76.PerformClick()
                   Dim ende = Date.Now.AddSeconds(3)
                   ' Waits at most 3 s while the turn's timer runs, pumping messages so that its
                   ' ticks happen.
                   While Forms.animation_drehen.Timer1.Enabled And Date.Now < ende
                       Pump(20)
                   End While
                   Assert.Equal(90.0F, drehen_merken(2))
                   ' Node 4 at (-10, 5, -10) lies (-10, 0, -20) from pivot node 6 at (0, 5, 10).
                   ' Turned 90 degrees about y, that offset becomes (-20, 0, 10), which puts the
                   ' node at (-20, 5, 20). Rounding to 3 places absorbs the float error of the
                   ' turn.
                   Assert.Equal({-20.0F, 5.0F, 20.0F}, {din8(4, 1), din8(4, 2), din8(4, 3)}.Select(Function(v) CSng(Math.Round(v, 3))))
                   ' Node 1 belongs to part 1, which the animation must not move.
                   Assert.Equal({-10.0F, 0F, -10.0F}, {din8(1, 1), din8(1, 2), din8(1, 3)})
                   F.RibbonLabel75.PerformClick()
                   ' Quit puts node 4 back where it started and clears the kept angle of animation
                   ' 2.
                   Assert.Equal({-10.0F, 5.0F, -10.0F}, {din8(4, 1), din8(4, 2), din8(4, 3)})
                   Assert.Equal(0F, drehen_merken(2))
               End Sub)
    End Sub

End Class
