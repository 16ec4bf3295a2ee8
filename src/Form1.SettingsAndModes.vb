' Form1 saves and loads two settings files. The "color" file in the program folder holds eleven
' display values. net3ds.ini in the user's application-data folder holds six folder paths, a fixed
' value and a list of up to five recent files. The ribbon handlers switch the selection mode, and
' they keep the flags knoten_modus, flaechen_modus and eg_modus in step with check boxes 7, 8 and
' 9. Edge mode swaps le with column 4 of in7 and keeps a copy of in5 in in55, and part mode
' reverses that swap. netzwerk_einladen sets netzwerk_path, so it must run before
' netzwerk_sichern.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns Integer.MaxValue when the first point lies outside RenderPanel, so a caller that
    ''' looks for the smallest distance passes over it.
    ''' </summary>
    Private Function ScreenDistance(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Integer, ByVal y2 As Integer) As Integer

        Dim d As Integer = 0
        Dim ydiff As Integer = 0
        Dim xdiff As Integer = 0
        If x1 < 0 Or y1 < 0 Then ' maus im panel
            Return Integer.MaxValue
        End If
        If x1 > RenderPanel.Width Or y1 > RenderPanel.Height Then
            Return Integer.MaxValue
        End If
        ' xdiff and ydiff are Integer, so the Single differences are rounded first. For (10.4, 20)
        ' against (7, 16), xdiff = 3 and ydiff = 4, and the Sqrt result 5 is rounded to Integer
        ' again.
        xdiff = x1 - x2
        ydiff = y1 - y2
        d = Math.Sqrt(xdiff * xdiff + ydiff * ydiff)
        Return d

    End Function

    ''' <summary>
    ''' Plain Euclidean length of vec1 minus vec2, kept in single precision.
    ''' </summary>
    Friend Function WorldDistance(ByVal vec1 As SlimDX.Vector3, ByVal vec2 As SlimDX.Vector3) As Single

        Dim diff = SlimDX.Vector3.Subtract(vec1, vec2)
        Dim d As Single = Math.Sqrt(diff.X * diff.X + diff.Y * diff.Y + diff.Z * diff.Z)
        Return d

    End Function

    ''' <summary>
    ''' The light colour is taken from the BackColor of whichever menu item raised the click.
    ''' </summary>
    Private Sub LightColorClick(sender As Object, e As EventArgs)
        Dim menu = CType(sender, ToolStripMenuItem)
        _Scene.LightColor = menu.BackColor
    End Sub


    Private Sub tsbCamLight_Click(sender As Object, e As EventArgs)
        Render()
    End Sub
    ''' <summary>
    ''' Reads the values in the order color_sichern writes them. When the file is missing, every
    ''' field keeps its current value.
    ''' </summary>
    Public Sub color_einlesen()

        Dim path1 As String
        Dim datum_inhalt As String
        Dim datei_name As String

        path1 = System.AppDomain.CurrentDomain.BaseDirectory

        ' Changing drive and directory to the program folder makes the relative name "color"
        ' resolve there.
        ChDrive(Mid(path1, 1, 1))
        ChDir(path1)
        datei_name = "color"
        ' Dir returns an empty string when no file matches, which skips the whole read.
        datum_inhalt = Dir(datei_name)
        If datum_inhalt <> "" Then
            ' datei exist
            Dim objReader As New StreamReader(datei_name)

            ' The first six lines are model and background colour components. Val turns blank or
            ' non-numeric text into 0.
            i1_modell = Val(objReader.ReadLine)
            i2_modell = Val(objReader.ReadLine)
            i3_modell = Val(objReader.ReadLine)
            i1_hintergrund = Val(objReader.ReadLine)
            i2_hintergrund = Val(objReader.ReadLine)
            i3_hintergrund = Val(objReader.ReadLine)
            ' Only errors from this point on jump to L0. A failure in the six colour lines above
            ' is not caught here.
            On Error GoTo L0
            pixel_x_vom_aussenradius = Val(objReader.ReadLine)
            pixel_x_haelfte = Val(objReader.ReadLine)
            zoomfaktor_neux = Val(objReader.ReadLine)
            i80x = Val(objReader.ReadLine)
            i80y = Val(objReader.ReadLine)
            GoTo L1
L0:
            ' The fallback values cover the view settings only. pixel_x_haelfte keeps whatever it
            ' held before.
            pixel_x_vom_aussenradius = 1344
            zoomfaktor_neux = 2.24
            i80x = 0
            i80y = 0
L1:
            objReader.Close()
        End If

    End Sub
    Public Sub netzwerk_einladen()
        ' einladen meansstruktur,meansprinter,meansstl,meansdxf,meansstep,means3ds
        Dim path1 As String
        Dim datum_inhalt As String
        Dim i As Integer
        Dim index As Integer
        ' means_version is forced to 5, so only the last branch runs and the limits come from
        ' din8zulaessig and in7zulaessig.
        means_version = 5
        If means_version = 2 Then
            nmin_zul = 90000
            nmi_zul = 90000

        End If
        If means_version = 3 Then
            nmin_zul = 100000
            nmi_zul = 150000
        End If
        If means_version = 5 Then
            nmin_zul = din8zulaessig
            nmi_zul = in7zulaessig
        End If

        path1 = System.AppDomain.CurrentDomain.BaseDirectory

        ChDrive(Mid(path1, 1, 1))
        ChDir(path1)

        ' netzwerk_sichern writes back to this same path.
        netzwerk_path = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\net3ds.ini"

        ' Walks back from the character before the trailing separator to the previous one.
        ' "C:\App\bin\" gives i = 7 and path1 = "C:\App", so the default folders are siblings of
        ' the program folder.
        For i = Len(path1) - 1 To 1 Step -1
            If Mid(path1, i, 1) = Path.DirectorySeparatorChar Then Exit For
        Next
        path1 = Mid(path1, 1, i - 1)
        datum_inhalt = Dir(netzwerk_path)
        ' With no ini file, every folder defaults to a named subfolder of the program folder's
        ' parent.
        If datum_inhalt = "" Then
            meansstruktur = path1 + "\MUP\"
            meansprinter = path1 + "\MUP\"
            meansstl = path1 + "\STL\"
            meansdxf = path1 + "\DXF\"
            meansstep = path1 + "\STEP\"
            means3ds = path1 + "\3DS\"
            meansanimation = path1 + "\Animationen\"
        Else
            ' datei exist
            Dim objReader As New StreamReader(netzwerk_path)

            ' The first six lines are folders, trimmed below. The animation folder is always
            ' derived from the parent folder and is never read from the file.
            meansstruktur = objReader.ReadLine
            meansprinter = objReader.ReadLine
            meansstl = objReader.ReadLine
            meansdxf = objReader.ReadLine
            meansstep = objReader.ReadLine
            means3ds = objReader.ReadLine
            meansstruktur = Trim(meansstruktur)
            meansprinter = Trim(meansprinter)
            meansstl = Trim(meansstl)
            meansdxf = Trim(meansdxf)
            meansstep = Trim(meansstep)
            means3ds = Trim(means3ds)
            meansanimation = path1 + "\Animationen\"
            On Error GoTo L0
            ' The seventh line is read into wert, the eighth is the entry count, and the entries
            ' follow it.
            wert = objReader.ReadLine
            meintrag = objReader.ReadLine
            ' A negative count ends up as 0: -3 becomes 3 through Abs, and the next line then sets
            ' it to 0.
            If meintrag < 0 Then
                meintrag = Math.Abs(meintrag)
                If meintrag > 0 Then meintrag = 0
            End If


            ' Entries are stored from index 1, in file order, with the newest last.
            For i = 1 To meintrag
                meineintrag(i) = objReader.ReadLine
            Next
            ' index counts down, so the button order is newest first. With meintrag = 3, Button1
            ' shows entry 3 and Button3 shows entry 1, and a fifth entry goes to Button6. Each
            ' text gets a leading space.
            For i = 1 To meintrag
                index = meintrag - i + 1
                If i = 1 Then dropdown_dateiname.Button1.Text = " " + meineintrag(index)
                If i = 2 Then dropdown_dateiname.Button2.Text = " " + meineintrag(index)
                If i = 3 Then dropdown_dateiname.Button3.Text = " " + meineintrag(index)
                If i = 4 Then dropdown_dateiname.Button4.Text = " " + meineintrag(index)
                If i = 5 Then dropdown_dateiname.Button6.Text = " " + meineintrag(index)
            Next
            ' Normal completion and any read error both reach L0, so the reader is closed either
            ' way.
            On Error GoTo L0
            GoTo L0

L0:
            objReader.Close()
        End If

    End Sub

    Private Sub Ribboncombobox2_Click(sender As Object, e As EventArgs)
        dropdown_dateiname.Show()
    End Sub

    ''' <summary>
    ''' Refreshes the dropdown buttons from the in-memory list, newest first, with the same
    ''' treatment of negative counts. Only Button1 to Button4 are filled here.
    ''' </summary>
    Public Sub netzwerk_schreiben()
        Dim index As Integer
        If meintrag < 0 Then
            meintrag = Math.Abs(meintrag)
            If meintrag > 0 Then meintrag = 0
        End If


        For i = 1 To meintrag
            index = meintrag - i + 1
            If i = 1 Then dropdown_dateiname.Button1.Text = " " + meineintrag(index)
            If i = 2 Then dropdown_dateiname.Button2.Text = " " + meineintrag(index)
            If i = 3 Then dropdown_dateiname.Button3.Text = " " + meineintrag(index)
            If i = 4 Then dropdown_dateiname.Button4.Text = " " + meineintrag(index)
        Next


    End Sub
    ''' <summary>
    ''' Writes the ini in the layout netzwerk_einladen reads. If the writer cannot be created, it
    ''' shows a message and writes nothing.
    ''' </summary>
    Public Sub netzwerk_sichern()
        On Error GoTo L0
        Dim objWriter As New StreamWriter(netzwerk_path)
        GoTo L1
L0:
        MsgBox("path failed")
        Exit Sub
L1:
        objWriter.WriteLine(meansstruktur)
        objWriter.WriteLine(meansprinter)
        objWriter.WriteLine(meansstl)
        objWriter.WriteLine(meansdxf)
        objWriter.WriteLine(meansstep)
        objWriter.WriteLine(means3ds)
        ' The seventh line is always this constant. netzwerk_einladen reads it into wert.
        objWriter.WriteLine("0.001")
        ' With neck = 0 the current file is not added, and the list is written back unchanged.
        If neck = 0 Then GoTo L20
        ' A full list drops its oldest entry at index 1 and shifts the rest down, so the newest
        ' entry can still be added at the end.
        If meintrag = 5 Then
            meintrag = 4
            For i = 1 To 4
                meineintrag(i) = meineintrag(i + 1)
            Next
        End If


        If (meintrag < 5) And (meintrag >= 0) Then
            Dim laenge As Integer
            Dim pruefwert As Integer
            Dim pruefwert2 As Integer
            laenge = Len(meansdatei)
            Dim leer As Integer
            Dim leer2 As Integer
            Dim laenge2 As Integer
            leer = 0
            ' Counts the spaces in all but the last character. The comparison then skips that many
            ' leading characters, so "  a.mup" is compared as "a.mup".
            For i = 1 To laenge - 1

                If Mid(meansdatei, i, 1) = " " Then leer = leer + 1

            Next


            pruefwert = 0
            ' Each stored entry is trimmed the same way before the comparison.
            For i2 = 1 To meintrag
                leer2 = 0
                laenge2 = Len(meineintrag(i2))
                For i = 1 To laenge2 - 1

                    If Mid(meineintrag(i2), i, 1) = " " Then leer2 = leer2 + 1

                Next

                ' StrComp returns 0 on equality. One match anywhere marks the file as already
                ' listed.
                pruefwert2 = StrComp(Mid(meansdatei, leer + 1, laenge), Mid(meineintrag(i2), leer2 + 1, laenge2))

                If pruefwert2 = 0 Then pruefwert = 1


            Next
            ' The file is added only when it is not already listed, so the list holds no
            ' duplicates. An empty list also takes this branch and gets its first entry here.
            If pruefwert = 0 Then
                meintrag = meintrag + 1
                meineintrag(meintrag) = meansdatei
            End If

        End If
        If meintrag = 0 Then
            meintrag = 1
            meineintrag(meintrag) = meansdatei
        End If
L20:
        ' The count comes first and the entries follow, in the order netzwerk_einladen expects.
        objWriter.WriteLine(meintrag)
        If meintrag > 0 Then
            For i = 1 To meintrag

                objWriter.WriteLine(meineintrag(i))

            Next

        End If
        objWriter.Close()


    End Sub
    ''' <summary>
    ''' Writes the eleven values in the order color_einlesen reads them back. Str uses "." as the
    ''' decimal separator whatever the culture, and Val reads it the same way.
    ''' </summary>
    Public Sub color_sichern()

        Dim path1 As String
        Dim datei_name As String


        path1 = System.AppDomain.CurrentDomain.BaseDirectory

        ChDrive(Mid(path1, 1, 1))
        ChDir(path1)
        datei_name = "color"

        Dim objWriter As New StreamWriter(datei_name)

        objWriter.WriteLine(Str(i1_modell))
        objWriter.WriteLine(Str(i2_modell))
        objWriter.WriteLine(Str(i3_modell))
        objWriter.WriteLine(Str(i1_hintergrund))
        objWriter.WriteLine(Str(i2_hintergrund))
        objWriter.WriteLine(Str(i3_hintergrund))
        objWriter.WriteLine(Str(pixel_x_vom_aussenradius))
        objWriter.WriteLine(Str(pixel_x_haelfte))
        objWriter.WriteLine(Str(zoomfaktor_neux))
        objWriter.WriteLine(Str(i80x))
        objWriter.WriteLine(Str(i80y))
        objWriter.Close()

    End Sub

    Private Sub RibbonButton12_Click(sender As Object, e As EventArgs) Handles RibbonButton12.Click
        step2stl_umwandeln = 0
        import.Show()
    End Sub

    Private Sub RibbonButton14_Click(sender As Object, e As EventArgs) Handles RibbonButton14.Click
        sichern_.sichern()
        Render()
    End Sub

    Private Sub RibbonButton5_Click(sender As Object, e As EventArgs) Handles RibbonButton5.Click
        ' The path and recent-file list are saved before the application stops. End then ends the
        ' process at once.
        netzwerk_sichern()
        Application.Exit()
        End
    End Sub

    ''' <summary>
    ''' Boxes 3, 4 and 5 act as a radio group. Clicking an unchecked box checks it and clears the
    ''' other two, and clicking a checked box leaves all three as they are.
    ''' </summary>
    Private Sub RibbonCheckbox3_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox3.Click
        If RibbonCheckBox3.Checked = False Then
            RibbonCheckBox3.Checked = True
            RibbonCheckBox4.Checked = False
            RibbonCheckBox5.Checked = False
        End If
        Render2()
    End Sub

    Private Sub RibbonCheckbox4_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox4.Click
        If RibbonCheckBox4.Checked = False Then
            RibbonCheckBox4.Checked = True
            RibbonCheckBox3.Checked = False
            RibbonCheckBox5.Checked = False
        End If
        Render2()
    End Sub

    ''' <summary>
    ''' baugruppen_modus_aktivieren checks box 9 itself, turns part mode on and opens eg. The Show
    ''' call after it re-displays that form.
    ''' </summary>
    Private Sub Ribbonbutton25_Click(sender As Object, e As EventArgs) Handles RibbonButton25.Click
        RibbonCheckBox9.Checked = False
        baugruppen_modus_aktivieren()
        eg.Show()
    End Sub

    Private Sub Ribbonbutton24_Click(sender As Object, e As EventArgs) Handles RibbonButton24.Click
        ' Box 8 is cleared first so knoten_modus_aktivieren takes its turn-on branch.
        RibbonCheckBox8.Checked = False
        knoten_modus_aktivieren()
    End Sub

    Private Sub RibbonCheckbox8_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox8.Click
        knoten_modus_aktivieren()
    End Sub

    Public Sub knoten_modus_aktivieren()
        ' Turning node mode on clears boxes 7 and 9 and sets only knoten_modus. Turning it off
        ' clears all three mode boxes and all mode flags.
        If RibbonCheckBox8.Checked = False Then
            RibbonCheckBox8.Checked = True
            RibbonCheckBox9.Checked = False
            RibbonCheckBox7.Checked = False

            flaechen_modus = 0
            knoten_modus = 1
            eg_modus = 0
            ToolStripStatusLabel1.Text = "Knoten-Modus eingeschaltet"
        Else
            ToolStripStatusLabel1.Text = "Knoten-Modus ausgeschaltet"
            flaechen_modus = 0
            knoten_modus = 0
            eg_modus = 0
            RibbonCheckBox8.Checked = False
            RibbonCheckBox7.Checked = False
            RibbonCheckBox9.Checked = False
        End If
        Render2()
    End Sub


    Private Sub RibbonCheckbox9_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox9.Click
        baugruppen_modus_aktivieren()
    End Sub
    ''' <summary>
    ''' A toggle for part mode that follows the pattern of node mode: it either turns part mode on
    ''' alone or clears all modes.
    ''' </summary>
    Public Sub baugruppen_modus_aktivieren_alt()
        If RibbonCheckBox9.Checked = False Then
            RibbonCheckBox9.Checked = True
            RibbonCheckBox8.Checked = False
            RibbonCheckBox7.Checked = False
            flaechen_modus = 0
            knoten_modus = 0
            eg_modus = 1
            ToolStripStatusLabel1.Text = "Baugruppen-Modus eingeschaltet"
        Else
            ToolStripStatusLabel1.Text = "Baugruppen-Modus ausgeschaltet"
            flaechen_modus = 0
            knoten_modus = 0
            eg_modus = 0
            RibbonCheckBox8.Checked = False
            RibbonCheckBox7.Checked = False
            RibbonCheckBox9.Checked = False
        End If
        Render2()
    End Sub
    ''' <summary>
    ''' Always turns part mode on and never toggles it off. It first undoes edge mode when that mode
    ''' is active.
    ''' </summary>
    Public Sub baugruppen_modus_aktivieren()

        RibbonCheckBox9.Checked = True
        RibbonCheckBox8.Checked = False
        RibbonCheckBox7.Checked = False
        RibbonCheckBox8.Checked = False
        RibbonCheckBox7.Checked = False



        ' Reverses edge_modus_aktivieren: it swaps le back with column 4 of in7, takes ngrup as
        ' the largest le, and restores columns 1 to 9 of in5 from the copy in in55.
        If edge_modus_an = 1 Then
            edge_modus_an = 0
            Dim hilfs As Integer
            For i = 1 To nel
                hilfs = le(i)
                le(i) = in7(i, 4)
                in7(i, 4) = hilfs
            Next
            ngrup = 0
            For i = 1 To nel
                If le(i) > ngrup Then ngrup = le(i)
            Next
            For i0 = 1 To ngrup
                For i = 1 To 9
                    in5(i0, i) = in55(i0, i)
                Next
            Next

        End If
        flaechen_modus = 0
        knoten_modus = 0
        eg_modus = 1
        ToolStripStatusLabel1.Text = "Part-Modus"
        ' Closing and showing eg again makes the form reappear with the new mode.
        eg.Close()
        eg.Show()
        Render2()

    End Sub
    ''' <summary>
    ''' Swaps each item's le with in7(i, 4), so the current assignment is kept in in7 and the other
    ''' one becomes active. The old part colours are carried over to the new groups.
    ''' </summary>
    Public Sub edge_modus_aktivieren()

        RibbonCheckBox9.Checked = True
        RibbonCheckBox8.Checked = False
        RibbonCheckBox7.Checked = False
        edge_modus_an = 1
        Dim hilfs As Integer
        Dim hilfs_i As Integer
        Dim hilfs_y As Integer

        For i = 1 To nfla
            hilfs = le(i)
            le(i) = in7(i, 4)
            in7(i, 4) = hilfs
        Next
        ' in55 is sized and filled while ngrup still counts the old groups, so it holds the part
        ' rows that baugruppen_modus_aktivieren restores.
        ReDim in55(ngrup, 9)
        For i0 = 1 To ngrup

            For i = 1 To 9
                in55(i0, i) = in5(i0, i)
            Next

        Next
        ' ngrup becomes the largest group number after the swap.
        ngrup = 0
        For i = 1 To nel
            If le(i) > ngrup Then ngrup = le(i)
        Next

        ' farben vom part übertragen
        For i = 1 To nfla
            ' For item 5 with old group in7(5,4) = 2 and new group le(5) = 7, row 7 of in5 takes
            ' columns 6 to 9 from row 2 of in55. When items of one new group came from different
            ' old groups, the last item wins.
            hilfs_i = in7(i, 4)
            hilfs_y = le(i)
            in5(hilfs_y, 7) = in55(hilfs_i, 7)
            in5(hilfs_y, 8) = in55(hilfs_i, 8)
            in5(hilfs_y, 9) = in55(hilfs_i, 9)
            in5(hilfs_y, 6) = in55(hilfs_i, 6)
        Next

        flaechen_modus = 0
        knoten_modus = 0
        eg_modus = 1
        ToolStripStatusLabel1.Text = "Edge-Modus"
        eg.Close()
        eg.Show()

        Render2()

    End Sub

    ''' <summary>
    ''' Triangle mode follows the node-mode pattern: it either turns on alone or turns every mode
    ''' and box off.
    ''' </summary>
    Private Sub RibbonCheckbox7_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox7.Click
        If RibbonCheckBox7.Checked = False Then
            RibbonCheckBox7.Checked = True
            RibbonCheckBox9.Checked = False
            RibbonCheckBox8.Checked = False
            flaechen_modus = 1
            knoten_modus = 0
            eg_modus = 0
            ToolStripStatusLabel1.Text = "Triangle-Modus eingeschaltet"
        Else
            ToolStripStatusLabel1.Text = "Triangle-Modus ausgeschaltet"
            flaechen_modus = 0
            knoten_modus = 0
            eg_modus = 0
            RibbonCheckBox8.Checked = False
            RibbonCheckBox7.Checked = False
            RibbonCheckBox9.Checked = False
        End If
        Render2()
    End Sub

    Private Sub RibbonCheckbox5_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox5.Click
        If RibbonCheckBox5.Checked = False Then
            RibbonCheckBox5.Checked = True
            RibbonCheckBox3.Checked = False
            RibbonCheckBox4.Checked = False
        End If
        Render2()
    End Sub

    ''' <summary>
    ''' Box 6 toggles on its own, apart from the mode boxes.
    ''' </summary>
    Private Sub RibbonCheckbox6_Click(sender As Object, e As EventArgs) Handles RibbonCheckBox6.Click
        If RibbonCheckBox6.Checked = False Then
            RibbonCheckBox6.Checked = True
        Else
            RibbonCheckBox6.Checked = False
        End If
        Render2()
    End Sub

    Private Sub RibbonButton18_Click(sender As Object, e As EventArgs) Handles RibbonButton18.Click
        pfade.Show()
        Render()
    End Sub

    Private Sub RibbonButton8_Click(sender As Object, e As EventArgs) Handles RibbonButton8.Click
        sichern_.export_sichern()
        Render()
    End Sub

    Private Sub Ribbonlabel5_Click(sender As Object, e As EventArgs)
        ' Labels 5 to 9 share this body. wert_2 is set before loading, and the load happens only
        ' when a file name is set.
        wert_2 = 1
        If datei_name <> "" Then sichern_.einladen()
    End Sub

    Private Sub Ribbonlabel2_Click(sender As Object, e As EventArgs) Handles RibbonLabel2.Click
        ' eg is closed before score opens and starts playing.
        eg.Close()
        score.Show()
        score.player_start()
    End Sub

    Private Sub Ribbonlabel6_Click(sender As Object, e As EventArgs)
        wert_2 = 1
        If datei_name <> "" Then sichern_.einladen()
    End Sub

    Private Sub Ribbonlabel7_Click(sender As Object, e As EventArgs)
        wert_2 = 1
        If datei_name <> "" Then sichern_.einladen()
    End Sub

    Private Sub Ribbonlabel8_Click(sender As Object, e As EventArgs)
        wert_2 = 1
        If datei_name <> "" Then sichern_.einladen()
    End Sub

    Private Sub Ribbonlabel9_Click(sender As Object, e As EventArgs)
        wert_2 = 1
        If datei_name <> "" Then sichern_.einladen()
    End Sub

    Private Sub Ribbonlabel4_Click(sender As Object, e As EventArgs) Handles RibbonLabel4.Click
        ' Level 0 matches no case in beleuchtung_ausschalten, so the factor stays 1 and the
        ' ambient intensity is 0.3.
        beleuchtungs_staerke = 0
        beleuchtung_ausschalten()
        Render2()
    End Sub

    Private Sub Ribbonlabel10_Click(sender As Object, e As EventArgs) Handles RibbonLabel10.Click
        beleuchtungs_staerke = 10
        beleuchtung_ausschalten()

    End Sub

    Private Sub Ribbonlabel11_Click(sender As Object, e As EventArgs) Handles RibbonLabel11.Click
        beleuchtungs_staerke = 20
        beleuchtung_ausschalten()
    End Sub

    Private Sub Ribbonlabel15_Click(sender As Object, e As EventArgs) Handles RibbonLabel15.Click
        beleuchtungs_staerke = 30
        beleuchtung_ausschalten()
    End Sub

    Private Sub Ribbonlabel16_Click(sender As Object, e As EventArgs) Handles RibbonLabel16.Click
        beleuchtungs_staerke = 40
        beleuchtung_ausschalten()
    End Sub

    Private Sub Ribbonlabel17_Click(sender As Object, e As EventArgs) Handles RibbonLabel17.Click
        beleuchtungs_staerke = 50
        beleuchtung_ausschalten()
    End Sub

    Private Sub Ribbonlabel18_Click(sender As Object, e As EventArgs) Handles RibbonLabel18.Click
        beleuchtungs_staerke = 60
        beleuchtung_ausschalten()
    End Sub

    Private Sub Ribbonlabel34_Click(sender As Object, e As EventArgs) Handles RibbonLabel34.Click
        beleuchtungs_staerke = 70
        beleuchtung_ausschalten()
    End Sub

    ''' <summary>
    ''' Maps the level to a factor and sets the ambient intensity to factor × 0.3: level 40 gives
    ''' 0.18 and level 70 gives 0.075, and levels with no case give 0.3. The light is reset to
    ''' white, replacing any colour chosen through LightColorClick.
    ''' </summary>
    Public Sub beleuchtung_ausschalten()
        Dim relation As Single
        relation = 1
        If beleuchtungs_staerke = 10 Then relation = 0.92
        If beleuchtungs_staerke = 20 Then relation = 0.8
        If beleuchtungs_staerke = 30 Then relation = 0.7
        If beleuchtungs_staerke = 40 Then relation = 0.6
        If beleuchtungs_staerke = 50 Then relation = 0.5
        If beleuchtungs_staerke = 60 Then relation = 0.4
        If beleuchtungs_staerke = 70 Then relation = 0.25
        _Scene.AmbientIntensity = relation * 0.3
        _Scene.LightColor = Color.FromArgb(255, 255, 255)
        Render2()
    End Sub

End Class
