''' <summary>
''' The program's globals: the model (nodes, triangles, parts), the view, the modes, the game and the
''' folders. Node numbers reach 201994 (the game's model); part rows reach 175 and more.
''' </summary>
Module Module1

    Public Const din8zulaessig As Integer = 201994
    Public Const in7zulaessig As Integer = 200000
    Public Const in5zulaessig As Integer = 1000
    Public Const animationen_zulaessig As Integer = 50

    ' The model: din8(node, 1..3) coordinates and din8_sicher the originals; kfl(triangle, 1..3) its
    ' nodes and kfl(triangle, 10) its element; le(element) the part; in7(triangle, 4) the edge;
    ' in5(part, 1..9) the part row (4 active flag, 0 shown and -1 hidden; 5 points of a board
    ' segment; 6 packed colour; 7, 8, 9 red, green, blue).
    Public din8(din8zulaessig, 3) As Single
    Public din8_sicher(din8zulaessig, 3) As Single
    Public kfl(in7zulaessig, 10) As Integer
    Public le(in7zulaessig) As Integer
    Public in7(in7zulaessig, 4) As Integer
    Public ibe(in7zulaessig) As Integer
    Public in5(in5zulaessig, 9) As Integer
    Public in55(,) As Integer
    Public ibe_ani(din8zulaessig, animationen_zulaessig) As Byte
    Public neck, nel, nfla, ngrup As Integer
    Public nmin_zul, nmi_zul, means_version As Integer

    ' The view: offsets and scale of the drawn model, and the stored views (1-13 main, 15-28 last).
    Public xe_za, ye_za, ze_za As Single
    Public xmaxver As Single = 1
    Public gedrehte_ansicht(28) As Single
    Public data1(1, 1) As Integer
    Public beleuchtungs_staerke As Integer = 10
    Public i1_modell As Integer = 160, i2_modell As Integer = 160, i3_modell As Integer = 170
    Public i1_hintergrund As Integer = 224, i2_hintergrund As Integer = 224, i3_hintergrund As Integer = 224
    Public pixel_x_vom_aussenradius, pixel_x_haelfte, zoomfaktor_neux As Single
    Public i80x, i80y As Integer

    ' Modes and picking.
    Public eg_modus, knoten_modus, flaechen_modus, edge_modus_an, drehen_an, aktion As Integer
    Public pan_wieder_einschalten, wert, wert_2, wert_m8, wert_drehen, m8_einladen As Integer
    Public ngr, eg_ngr, nber, iface2, iface_alt, startx, starty As Integer
    Public messpunkte(2) As Integer
    Public messpunkte_erstellen As Integer
    Public neck_mess As Integer = 1
    Public itim As Integer

    ' Files and folders.
    Public datei_name, meansdatei, meansfile, stl_txt, netzwerk_path As String
    Public meansstruktur, meansprinter, meansstl, meansdxf, meansstep, means3ds, meansanimation As String
    Public meintrag As Integer
    Public meineintrag(5) As String
    Public step2stl_umwandeln As Integer

    ' Animations: 15 fields each (see animation_controller); drehen_merken(ii) the angle that animation
    ' ii has turned so far (1-4 also keep the view before a dart turn, 5-12 the radar lines).
    Public animations_felder(15, animationen_zulaessig) As String
    Public anzahl_animationen, animation_erststart As Integer
    Public aktive_animation As Integer = 1
    Public drehen_merken(12 + animationen_zulaessig) As Single

    ' The game.
    Public iklick As Integer
    Public iklick_anzahl_wuerfe As Integer = 3
    Public actuel_player, actual_player_merken As Integer
    Public anzahl_player As Integer = 1
    Public spiel_stand1, spiel_stand2, spiel_stand3, spiel_stand4, spielstand_zaehler As Integer
    Public schwierigkeitsgrad, rechteck_aufziehen, zufallszahl, faktor_p1, faktor_move, leertaste_gedrueckt As Integer
    Public speed_trackbar As Integer = 30
    Public p1(1, 3), p2(1, 3) As Single
    Public a1p, a2p, a3p As Single
    Public xdelta, ydelta, xdelta_alt, ydelta_alt, xdelta_vorher, ydelta_vorher As Integer
    Public wheel_drehenX, wheel_drehenY As Integer
    Public winkeldrehenx, winkeldreheny As Single
    Public xzent, yzent, zzent As Single

    ''' <summary>Centres and scales the view on the nodes that the triangles use: xe_za, ye_za and
    ''' ze_za the middle of the model, xmaxver half its largest extent.</summary>
    Public Sub gesamtansicht_module1()
        Dim mini() As Single = {Single.MaxValue, Single.MaxValue, Single.MaxValue}
        Dim maxi() As Single = {Single.MinValue, Single.MinValue, Single.MinValue}
        For i = 1 To nfla
            For j = 1 To 3
                For k = 1 To 3
                    mini(k - 1) = Math.Min(mini(k - 1), din8(kfl(i, j), k))
                    maxi(k - 1) = Math.Max(maxi(k - 1), din8(kfl(i, j), k))
                Next
            Next
        Next
        If nfla = 0 Then Exit Sub
        xe_za = (mini(0) + maxi(0)) / 2
        ye_za = (mini(1) + maxi(1)) / 2
        ze_za = (mini(2) + maxi(2)) / 2
        xmaxver = Math.Max(Math.Max(maxi(0) - mini(0), maxi(1) - mini(1)), maxi(2) - mini(2)) / 2
        If xmaxver <= 0 Then xmaxver = 1
    End Sub

    ''' <summary>The nodes that the triangles use or that lie off the origin (an absent node reads as
    ''' the origin), in order.</summary>
    Public Function vorhandene_knoten() As List(Of Integer)
        Dim benutzt(neck) As Boolean
        For i = 1 To nfla
            For j = 1 To 3
                benutzt(kfl(i, j)) = True
            Next
        Next
        Return Enumerable.Range(1, neck).Where(Function(n) benutzt(n) Or din8(n, 1) <> 0 Or din8(n, 2) <> 0 Or din8(n, 3) <> 0).ToList()
    End Function

    Public Sub original_koordinaten_sichern()
        Array.Copy(din8, din8_sicher, din8.Length)
    End Sub

    Public Sub wieder_original_koordinaten()
        Array.Copy(din8_sicher, din8, din8.Length)
    End Sub

End Module
