' Runs a ball-and-paddle throwing game on a shared node coordinate array din8, with din8_sicher as
' the saved base copy that positions are restored from. PictureBox1_Click resets the board and
' enables Timer5, whose ticks move the ball nodes 201337–201740 one twentieth of the p1-to-p2
' vector at a time. The state faktor_p1 decides what a tick does: set up a throw, test for a
' paddle hit, fly the ball back, or end the throw. Mouse drags shift the paddle block
' 201741–201994 and the wheel rotates it; the hit test and the return angle both read the results.
' When a throw ends, the score form is updated, iklick and actuel_player advance, and
' pfeil_verschieben places that throw's arrow nodes.
Imports SlimDX
Imports DX11Engine

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places the arrow for the throw just finished. Callers increment iklick first, so iklick - 1
    ''' is that throw's number. Each throw owns five groups, and only the three nodes of each
    ''' element in those groups are shifted.
    ''' </summary>
    Sub pfeil_verschieben()

        Dim nb((neck)) As Integer

        ' For example, after throw 2 iklick is 3, so wert is 2 and groups 6 to 10 are used.
        wert = iklick - 1

        Dim PLFP As Integer
        Dim ngr1 As Integer
        Dim ngr2 As Integer

        ngr1 = 0
        ngr2 = 0

        ' Throws 1 to 6 map to groups 5*(wert-1)+1 through 5*wert. Any other wert leaves both
        ' bounds at 0, so the loops below work on index 0 only.
        If wert = 1 Then
            ngr1 = 1
            ngr2 = 5
        End If

        If wert = 2 Then
            ngr1 = 6
            ngr2 = 10
        End If

        If wert = 3 Then
            ngr1 = 11
            ngr2 = 15
        End If

        If wert = 4 Then
            ngr1 = 16
            ngr2 = 20
        End If

        If wert = 5 Then
            ngr1 = 21
            ngr2 = 25
        End If

        If wert = 6 Then
            ngr1 = 26
            ngr2 = 30
        End If

        ' Marks the five groups with 1 in in5(group, 4). PictureBox1_Click sets groups 1 to 30 to
        ' -1 at the start of a turn.
        For i As Integer = ngr1 To ngr2
            in5(i, 4) = 1
        Next

        nber = 0

        ' le(i) holds the group number of element i, and kfl(i, 1..3) holds its three node
        ' numbers. nb collects three entries per matching element.
        For i As Integer = 1 To nel
            If le(i) >= ngr1 And le(i) <= ngr2 Then
                For j As Integer = 1 To 3
                    nber = nber + 1
                    PLFP = kfl(i, j)
                    nb(nber) = PLFP
                Next

            End If
        Next

        ' Each node is set from its base position plus node 201640's current columns 1 and 3. Node
        ' 201640 lies in the ball block, so the arrow lands where the ball is while its column-2
        ' value stays unchanged.
        For i = 1 To nber
            PLFP = nb(i)
            din8(PLFP, 3) = din8_sicher(PLFP, 3) + din8(201640, 3)
            din8(PLFP, 1) = din8_sicher(PLFP, 1) + din8(201640, 1)
        Next

        Render2()

        startx = 0
        starty = 0

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Ribbon2.Visible = False
    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs)
        original_einstellen()
    End Sub

    ''' <summary>
    ''' Toggles Ribbon2, whereas Button1_Click only hides it.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        If Ribbon2.Visible = True Then
            Ribbon2.Visible = False
        Else
            Ribbon2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' faktor_move is 1 only while the left button is held. RenderPanel_MouseMove does nothing
    ''' unless it is 1, and the mouse wheel also clears it.
    ''' </summary>
    Private Sub RenderPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles RenderPanel.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            faktor_move = 1
        End If

    End Sub

    Private Sub RenderPanel_MouseUp(sender As Object, e As MouseEventArgs) Handles RenderPanel.MouseUp

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            faktor_move = 0
        End If

    End Sub

    ''' <summary>
    ''' Shows only the current player's picture and label in yellow, with the throw number iklick,
    ''' and hides those of lower-numbered players. It then sets the target p2 by difficulty. In
    ''' Timer5_Tick, the random values assigned right after this call replace all three p2 entries.
    ''' </summary>
    Sub spielstand_einrichten()

        If actuel_player = 1 Then
            score.PictureBox1.Visible = True
            score.PictureBox1.BackColor = Color.Yellow
            score.Label5.Visible = True
            score.Label5.BackColor = Color.Yellow
            score.Label5.Text = Str(iklick)
        End If

        If actuel_player = 2 Then
            score.PictureBox1.Visible = False
            score.Label5.Visible = False

            score.PictureBox2.Visible = True
            score.PictureBox2.BackColor = Color.Yellow
            score.Label9.Visible = True
            score.Label9.BackColor = Color.Yellow
            score.Label9.Text = Str(iklick)
        End If

        If actuel_player = 3 Then
            score.PictureBox1.Visible = False
            score.Label5.Visible = False

            score.PictureBox2.Visible = False
            score.Label9.Visible = False

            score.PictureBox3.Visible = True
            score.PictureBox3.BackColor = Color.Yellow
            score.Label11.Visible = True
            score.Label11.BackColor = Color.Yellow
            score.Label11.Text = Str(iklick)
        End If

        If actuel_player = 4 Then
            score.PictureBox1.Visible = False
            score.Label5.Visible = False

            score.PictureBox2.Visible = False
            score.Label9.Visible = False

            score.PictureBox3.Visible = False
            score.Label11.Visible = False

            score.PictureBox4.Visible = True
            score.PictureBox4.BackColor = Color.Yellow
            score.Label12.Visible = True
            score.Label12.BackColor = Color.Yellow
            score.Label12.Text = Str(iklick)
        End If

        Dim ngr_PLFP As Integer = 481

        Dim p1_ngr_x As Integer = 1
        Dim p1_ngr_y As Integer = 3
        Dim p1_ngr_z As Integer = 2

        ' Column 2 of p2 is always 481, the z plane where Timer5_Tick tests for a paddle hit. Only
        ' columns 1 and 3 vary with difficulty.
        If schwierigkeitsgrad = 0 Then
            p2(1, p1_ngr_x) = 0
            p2(1, p1_ngr_y) = 0
            p2(1, p1_ngr_z) = ngr_PLFP
        End If


        If schwierigkeitsgrad = 1 Then
            p2(1, p1_ngr_x) = 100
            p2(1, p1_ngr_y) = 0
            p2(1, p1_ngr_z) = ngr_PLFP
            If iklick > 3 Then
                p2(1, p1_ngr_x) = 100
                p2(1, p1_ngr_y) = 10
                p2(1, p1_ngr_z) = ngr_PLFP
            End If
        End If


        ' Throws 1, 2, 3 and those above 4 get fixed targets. Throw 4 assigns nothing here, so p2
        ' keeps its previous values.
        If schwierigkeitsgrad = 2 Then
            If iklick = 1 Then
                p2(1, p1_ngr_x) = 100
                p2(1, p1_ngr_y) = 10
                p2(1, p1_ngr_z) = ngr_PLFP
            End If
            If iklick = 2 Then
                p2(1, p1_ngr_x) = -100
                p2(1, p1_ngr_y) = 50
                p2(1, p1_ngr_z) = ngr_PLFP
            End If
            If iklick = 3 Then
                p2(1, p1_ngr_x) = 100
                p2(1, p1_ngr_y) = 100
                p2(1, p1_ngr_z) = ngr_PLFP
            End If
            If iklick > 4 Then
                p2(1, p1_ngr_x) = 50
                p2(1, p1_ngr_y) = -50
                p2(1, p1_ngr_z) = ngr_PLFP
            End If
        End If

        in5(175, 4) = 0

    End Sub

    ''' <summary>
    ''' Drags the paddle nodes 201741–201994 and redraws the radar sliders. Without the space flag
    ''' the drag moves column 1; with it, column 3. Both modes read only the vertical mouse
    ''' position.
    ''' </summary>
    Private Sub RenderPanel_MouseMove(sender As Object, e As MouseEventArgs) Handles RenderPanel.MouseMove

        Dim ngr1 As Integer = 201741
        Dim ngr2 As Integer = 201994


        If faktor_move = 0 Then

            Exit Sub

        End If

        Dim g1 As System.Drawing.Graphics = radar.CreateGraphics

        ' Maps a delta from -225..225 onto 0..130 for the slider. For example, ydelta 45 gives
        ' 45*65/225 = 13, so wert is 78 and the marker is drawn from y 42 to 62. Both values are
        ' taken before the delta changes, so the slider lags one event behind.
        Dim wert As Integer = (ydelta * 65 / 225) + 65
        Dim wert1 As Integer = (xdelta * 65 / 225) + 65

        If leertaste_gedrueckt = 0 Then

            ' Each event changes the delta by exactly 5, whatever the distance moved. Moving the
            ' mouse up increases it, moving down decreases it, and an unchanged Y leaves it as is.
            If ydelta_alt > e.Y Then
                ydelta = ydelta + 5
            End If
            If ydelta_alt < e.Y Then
                ydelta = ydelta - 5
            End If

            ' Positions are rebuilt from the base copy plus the total delta rather than added step
            ' by step, so repeated events do not compound.
            For i As Integer = ngr1 To ngr2
                din8(i, 1) = din8_sicher(i, 1) + ydelta
            Next

            g1.DrawLine(System.Drawing.Pens.Black, 10, 0, 10, 130)
            g1.DrawLine(System.Drawing.Pens.White, 10, ((130 - wert) - 10), 10, ((130 - wert) + 10))
            ydelta_vorher = (130 - wert)

        Else

            ' This branch also compares against e.Y, so vertical movement drives column 3 as well.
            If xdelta_alt > e.Y Then
                xdelta = xdelta + 5
            End If
            If xdelta_alt < e.Y Then
                xdelta = xdelta - 5
            End If

            For i As Integer = ngr1 To ngr2
                din8(i, 3) = din8_sicher(i, 3) + xdelta
            Next

            g1.DrawLine(System.Drawing.Pens.Black, 200, 0, 200, 130)
            g1.DrawLine(System.Drawing.Pens.White, 200, ((130 - wert1) - 10), 200, ((130 - wert1) + 10))
            xdelta_vorher = (130 - wert1)

        End If
        g1.Dispose()


        radar.Label6.Text = "Click on Button ON and on"
        radar.Label9.Text = "HIT between 260-360°!"

        radar.Button2.Text = "ON"

        radar.Label1.Text = "X-Move= " + Str(ydelta)
        radar.Label5.Text = "Z-Move= " + Str(xdelta)

        Application.DoEvents()
        Threading.Thread.Sleep(2)

        Render2()

        ' Both previous values get the same Y, so switching modes with the space key compares
        ' against the last position of either mode.
        xdelta_alt = e.Y
        ydelta_alt = e.Y

    End Sub

    ''' <summary>
    ''' One tick of the game loop. The interval is re-read from speed_trackbar on each tick, so
    ''' slider changes apply at once. Ball movement and Render2 run on every tick, whatever state
    ''' the throw is in.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick

        Timer5.Interval = speed_trackbar

        Dim ngrp1 As Integer = 201337
        Dim ngrp2 As Integer = 201740
        Dim ngrp3 As Integer = 201337

        Dim ngr_PLFP As Integer = 481

        Dim p1_ngr_x As Integer = 1
        Dim p1_ngr_y As Integer = 3
        Dim p1_ngr_z As Integer = 2

        ' faktor_p1 drives the throw: 0 sets up a new throw, 1 is the ball flying toward the
        ' paddle, 2 is the ball returning after a hit, 3 a missed last throw.
        If faktor_p1 = 0 Then

            ' Once iklick passes iklick_anzahl_wuerfe, state 0 sets nothing up and the turn waits
            ' for PictureBox1_Click.
            If iklick <= iklick_anzahl_wuerfe Then

                spielstand_einrichten()

                p1(1, p1_ngr_x) = 0
                p1(1, p1_ngr_y) = 0
                p1(1, p1_ngr_z) = 42

                ' Random.Next excludes its upper bound. The target gets column 1 in -140..139,
                ' column 3 as the negated draw in -139..140, and z 481; Button3 shows a value from
                ' 1 to 19.
                Dim random1 As New System.Random
                zufallszahl = random1.Next(-140, 140)
                p2(1, p1_ngr_z) = ngr_PLFP
                p2(1, p1_ngr_y) = 0
                p2(1, p1_ngr_x) = zufallszahl

                zufallszahl = random1.Next((-140), 140)
                p2(1, p1_ngr_z) = ngr_PLFP
                p2(1, p1_ngr_y) = zufallszahl * -1
                zufallszahl = random1.Next(1, 20)
                radar.Button3.Text = zufallszahl

                ' Restores the paddle and every node after the ball block to base, undoing earlier
                ' drags and arrow offsets on those nodes. The radar line is then drawn before the
                ' ball block is restored.
                For j As Integer = ngrp2 + 1 To neck
                    din8(j, 1) = din8_sicher(j, 1)
                    din8(j, 2) = din8_sicher(j, 2)
                    din8(j, 3) = din8_sicher(j, 3)
                Next

                radar.button3_hit()

                radar.Label6.Text = "   Click and move the"
                radar.Label9.Text = "Mouse up and down!"

                linie_von_p1_nach_p2_in_radar_zeichnen()


                For j As Integer = ngrp1 To ngrp2
                    din8(j, 1) = din8_sicher(j, 1)
                    din8(j, 2) = din8_sicher(j, 2)
                    din8(j, 3) = din8_sicher(j, 3)
                Next


                faktor_p1 = 1

            End If

        End If


        ' The step is one twentieth of p2 minus p1. For the z axis from 42 to 481, a3p is 439/20 =
        ' 21.95, so about 20 ticks reach the hit plane. p1 stays the start point during the return
        ' as well.
        a1p = (p2(1, p1_ngr_x) - p1(1, p1_ngr_x)) / 20
        a2p = (p2(1, p1_ngr_y) - p1(1, p1_ngr_y)) / 20
        a3p = (p2(1, p1_ngr_z) - p1(1, p1_ngr_z)) / 20

        For j = ngrp1 To ngrp2
            din8(j, p1_ngr_x) = din8(j, p1_ngr_x) + a1p
            din8(j, p1_ngr_y) = din8(j, p1_ngr_y) + a2p
            din8(j, p1_ngr_z) = din8(j, p1_ngr_z) + a3p
        Next

        Dim treffer_pruefen As Boolean = False

        If faktor_p1 = 1 Then

            ' The test fires when the next step of lead node 201337 would pass z 481, after this
            ' tick's step has already been applied.
            If din8(ngrp3, p1_ngr_z) + a3p > ngr_PLFP Then

                treffer_pruefen = True

            End If

        End If

        If faktor_p1 >= 2 Then

            ' The return ends once node 201623, which moves with the ball, drops below z=42, the
            ' start z of p1. A missed last throw ends here at once: its ball is not scored and
            ' gets no arrow.
            If din8(201623, p1_ngr_z) < 42 Or faktor_p1 = 3 Then

                in5(175, 4) = -1
                Dim zurueckgespielt As Boolean = faktor_p1 = 2
                ' For a returned ball, node 201640 is projected to the screen and the facet under
                ' it is picked before scoring runs. A missed last throw skips this.
                If zurueckgespielt Then knoten_von_welt_nach_bild(201640)
                faktor_p1 = 0

                score.spielstand_ermitteln()

                in5(175, 4) = 0

                score.Timer2.Enabled = False
                radar.Button2.Text = "OFF"

                ' After the player's last throw: if this is the last player, Timer5 stops. The
                ' player number then advances, and the score button shows the next start or GAME
                ' OVER.
                If iklick + 1 > iklick_anzahl_wuerfe Then

                    If actuel_player = anzahl_player Then

                        Timer5.Enabled = False

                        in5(175, 4) = -1

                        score.Button1.Text = "GAME OVER"
                        score.Timer1.Enabled = True

                    End If

                    in5(175, 4) = -1

                    actuel_player = actuel_player + 1
                    actual_player_merken = 1

                    If actuel_player = 2 Then
                        score.Button1.Text = "START PLAYER 2"
                    End If

                    If actuel_player = 3 Then
                        score.Button1.Text = "START PLAYER 3"
                    End If

                    If actuel_player = 4 Then
                        score.Button1.Text = "START PLAYER 4"
                    End If

                    If actuel_player = anzahl_player + 1 Then
                        score.Button1.Text = "GAME OVER"
                    End If

                    iklick = iklick + 1

                    ' iklick has just been incremented, so pfeil_verschieben marks the throw that
                    ' ended.
                    If zurueckgespielt Then pfeil_verschieben()

                    If actuel_player = anzahl_player + 1 Then

                        ' A final tally with every score at 0 closes the radar without naming a
                        ' winner.
                        If spiel_stand1 = 0 And spiel_stand2 = 0 And
                            spiel_stand3 = 0 And spiel_stand4 = 0 Then

                            MsgBox("Game Over - No Points!", MsgBoxStyle.OkOnly)
                            radar.Close()

                        Else

                            Application.DoEvents()
                            Threading.Thread.Sleep(5)

                            My.Computer.Audio.Play("winner.wav")

                            Dim merken_wert As Integer
                            Dim merken_player As Integer
                            merken_wert = spiel_stand1
                            merken_player = 1

                            ' Only a strictly greater score replaces the leader, so ties go to the
                            ' lower player number. Scores 30, 50, 50, 0 name player 2 with 50.
                            If spiel_stand2 > merken_wert Then
                                merken_wert = spiel_stand2
                                merken_player = 2
                            End If

                            If spiel_stand3 > merken_wert Then
                                merken_wert = spiel_stand3
                                merken_player = 3
                            End If

                            If spiel_stand4 > merken_wert Then
                                merken_wert = spiel_stand4
                                merken_player = 4
                            End If

                            MsgBox("GRATULATION - The WINNER is PLAYER " + Str(merken_player) + " with SCORE " + Str(merken_wert), MsgBoxStyle.OkOnly)

                            radar.Close()

                            ' Leaves before eg_modus is reset and Render2 runs.
                            Exit Sub

                        End If

                    End If

                Else

                    ' A throw that is not the player's last advances to the next throw and places
                    ' the arrow even when the ball was missed. In that case node 201640 is where
                    ' the ball stopped when the miss ended its flight.
                    iklick = iklick + 1

                    pfeil_verschieben()

                End If

                treffer_pruefen = True

            End If

        End If

        If treffer_pruefen = True Then

            If faktor_p1 = 1 Then

                ' The ball's lead node must lie between paddle nodes 201769 and 201743 in column
                ' 3, and between nodes 201858 and 201803 in column 1. These bounds move with drags
                ' and wheel rotation.
                If din8(ngrp3, p1_ngr_y) >= din8(201769, p1_ngr_y) And din8(ngrp3, p1_ngr_y) <= din8(201743, p1_ngr_y) And
                    din8(ngrp3, p1_ngr_x) >= din8(201858, p1_ngr_x) And din8(ngrp3, p1_ngr_x) <= din8(201803, p1_ngr_x) Then

                        faktor_p1 = 2

                        ' The return target lies 481 behind the origin and is tilted by the wheel
                        ' angles, using sine with pi taken as 3.1415. With winkeldrehenx at 10,
                        ' column 3 becomes about 0.1736 * -481 ≈ -83.5. Column 1 equals
                        ' sin(winkeldreheny) * 481.
                        p2(1, p1_ngr_z) = ngr_PLFP * -1
                        p2(1, p1_ngr_y) = Math.Sin(winkeldrehenx * 3.1415 / 180) * p2(1, p1_ngr_z)
                        p2(1, p1_ngr_x) = Math.Sin(winkeldreheny * -1 * 3.1415 / 180) * p2(1, p1_ngr_z)

                        My.Computer.Audio.Play("p1.wav")

                Else
                    ' On a miss the throw still counts and the state falls back to 0 for the next
                    ' throw; after the player's last throw it goes to 3, which ends the turn above.
                    faktor_p1 = 0

                    If iklick + 1 > iklick_anzahl_wuerfe Then faktor_p1 = 3 Else iklick = iklick + 1

                End If

            End If

        End If

        eg_modus = 0

        Render2()

    End Sub

    ''' <summary>
    ''' The previous lines are redrawn in black from drehen_merken(5..12) to erase them. The new yellow
    ''' lines are then stored there for the next call.
    ''' </summary>
    Sub linie_von_p1_nach_p2_in_radar_zeichnen()
        'p1 nach P2

        Dim x1 As Single = drehen_merken(5)
        ' drehen_merken(5..8) and (9..12) hold the two lines drawn by the previous call.
        Dim x2 As Single = drehen_merken(6)
        Dim y1 As Single = drehen_merken(7)
        Dim y2 As Single = drehen_merken(8)

        Dim g1 As System.Drawing.Graphics = radar.CreateGraphics

        g1.DrawLine(System.Drawing.Pens.Black, x1, y1, x2, y2)

        x1 = drehen_merken(9)
        x2 = drehen_merken(10)
        y1 = drehen_merken(11)
        y2 = drehen_merken(12)

        g1.DrawLine(System.Drawing.Pens.Black, x1, y1, x2, y2)

        Dim p1_ngr_x As Integer = 1
        Dim p1_ngr_y As Integer = 3
        Dim p1_ngr_z As Integer = 2

        ' Both lines start at y 65 and scale a target value from ±225 onto ±65 pixels. A p2
        ' column-1 value of 90 gives 90*65/225 = 26, so the line ends at y 39. The second line
        ' uses column 3 and is shifted 190 pixels right.
        x1 = 175
        y1 = 65
        x2 = 10
        y2 = 65 - (((p2(1, p1_ngr_x) * 65 / 225)))

        g1.DrawLine(System.Drawing.Pens.Yellow, x1, y1, x2, y2)

        drehen_merken(5) = x1
        drehen_merken(6) = x2
        drehen_merken(7) = y1
        drehen_merken(8) = y2

        Dim wert As Integer = 190

        x1 = (175 + wert)
        y1 = 65
        x2 = (10 + wert)
        y2 = 65 - (((p2(1, p1_ngr_y) * 65 / 225)))

        g1.DrawLine(System.Drawing.Pens.Yellow, x1, y1, x2, y2)

        drehen_merken(9) = x1
        drehen_merken(10) = x2
        drehen_merken(11) = y1
        drehen_merken(12) = y2
        g1.Dispose()

    End Sub

    ''' <summary>
    ''' Rotates by wheel_drehenY degrees, always ±1 from the mouse wheel, around node 201865, which
    ''' lies in the paddle block. Each call adds one further degree to the current positions rather
    ''' than rebuilding from base.
    ''' </summary>
    Sub drehen_um_einen_drehpunkty()

        Dim ngr1 As Integer = 201741
        Dim ngr2 As Integer = 201994

        xzent = din8(201865, 1)
        yzent = din8(201865, 2)
        zzent = din8(201865, 3)

        ' drehachsen und winkel  
        Dim grad_nach_bogen As Single = 2 * Math.PI / 360
        Dim xdr, ydr, zdr, winkelx, winkely, winkelz As Single

        winkely = wheel_drehenY
        winkelx = 0
        winkelz = 0

        ' drehachsen + winkel für x,y,z defnieren  
        xdr = winkelx * grad_nach_bogen
        ' One degree becomes about 0.01745 radians. Only ydr is non-zero here.
        ydr = winkely * grad_nach_bogen
        zdr = winkelz * grad_nach_bogen

        ' Passes column pair 1 and 2 with the pivot's values in those columns.
        ' drehen_um_einen_drehpunkt passes columns 2 and 3 instead.
        xyzdr(1, 2, ydr, xzent, yzent)

        Application.DoEvents()
        Threading.Thread.Sleep(2)

        Render2()

    End Sub


    ''' <summary>
    ''' Scrolling stops any drag. Without the space flag it rotates in the column 1/2 plane; with
    ''' it, in the column 2/3 plane. The totals winkeldreheny and winkeldrehenx later tilt the
    ''' return target on a hit.
    ''' </summary>
    Private Sub RenderPanel_MouseWheel(sender As Object, e As MouseEventArgs) Handles RenderPanel.MouseWheel

        faktor_move = 0

        If leertaste_gedrueckt = 0 Then

            ' A negative wheel delta (scrolling down) gives +1 degree; any other delta gives -1.
            If e.Delta < 0 Then
                wheel_drehenY = 1
            Else
                wheel_drehenY = -1
            End If

            winkeldreheny = winkeldreheny + wheel_drehenY

            drehen_um_einen_drehpunkty()

            radar.Label2.Text = "Z-Angel= " + Str(winkeldreheny)

        Else

            If e.Delta < 0 Then
                wheel_drehenX = 1
            Else
                wheel_drehenX = -1
            End If

            winkeldrehenx = winkeldrehenx + wheel_drehenX

            drehen_um_einen_drehpunkt()

            radar.Label4.Text = "X-Angel= " + Str(winkeldrehenx)

        End If

    End Sub

    ''' <summary>
    ''' Same as drehen_um_einen_drehpunkty, but uses wheel_drehenX and passes column pair 2 and 3
    ''' with the pivot's values there.
    ''' </summary>
    Sub drehen_um_einen_drehpunkt()

        Dim ngr1 As Integer = 201741
        Dim ngr2 As Integer = 201994

        xzent = din8(201865, 1)
        yzent = din8(201865, 2)
        zzent = din8(201865, 3)

        ' drehachsen und winkel  
        Dim grad_nach_bogen As Single = 2 * Math.PI / 360
        Dim xdr, ydr, zdr, winkelx, winkely, winkelz As Single

        winkely = 0
        winkelx = wheel_drehenX
        winkelz = 0

        ' drehachsen + winkel für x,y,z defnieren  
        xdr = winkelx * grad_nach_bogen
        ydr = winkely * grad_nach_bogen
        zdr = winkelz * grad_nach_bogen

        xyzdr(2, 3, xdr, yzent, zzent)

        Application.DoEvents()
        Threading.Thread.Sleep(2)

        Render2()

    End Sub

    ''' <summary>
    ''' Projects one node to panel pixels and passes them to baugruppe_ermitteln, which sets
    ''' _SelectedFacet, ngr and eg_ngr.
    ''' </summary>
    Sub knoten_von_welt_nach_bild(i)

        Dim worldViewProj As Matrix = _Scene.ViewProjection

        Dim sourceVector As Vector3
        ' Subtracts the xe_za/ye_za/ze_za offsets and divides all three axes by xmaxver, giving
        ' the scaled space that _Scene.ViewProjection expects.
        sourceVector.X = (din8(i, 1) - xe_za) / xmaxver
        sourceVector.Y = (din8(i, 2) - ye_za) / xmaxver
        sourceVector.Z = (din8(i, 3) - ze_za) / xmaxver

        ' The viewport is the whole RenderPanel with depth 0 to 1. Only the screen X and Y are
        ' used.
        Dim screenvector As Vector3 = Vector3.Project(sourceVector, 0, 0, RenderPanel.Width,
                                                      RenderPanel.Height, 0.0F, 1.0F,
                                                      worldViewProj)

        baugruppe_ermitteln(screenvector.X, screenvector.Y)

    End Sub

    ''' <summary>
    ''' Same as knoten_von_welt_nach_bild, but adds w to the column-2 coordinate before scaling.
    ''' </summary>
    Sub knoten_von_welt_nach_bild2(i, w)

        Dim worldViewProj As Matrix = _Scene.ViewProjection

        Dim sourceVector As Vector3
        sourceVector.X = (din8(i, 1) - xe_za) / xmaxver
        sourceVector.Y = ((din8(i, 2) - ye_za) + w) / xmaxver
        sourceVector.Z = (din8(i, 3) - ze_za) / xmaxver

        Dim screenvector As Vector3 = Vector3.Project(sourceVector, 0, 0, RenderPanel.Width,
                                                      RenderPanel.Height, 0.0F, 1.0F,
                                                      worldViewProj)

        baugruppe_ermitteln(screenvector.X, screenvector.Y)

    End Sub

    ''' <summary>
    ''' A facet number of 0 or below leaves ngr and eg_ngr unchanged. Column 10 of kfl maps the
    ''' facet to an element index for le. The status text changes only when edge_modus_an is
    ''' non-zero.
    ''' </summary>
    Sub baugruppe_ermitteln(x, y)

        _SelectedFacet = FindFacet(x, y)

        If _SelectedFacet > 0 Then

            ngr = kfl(_SelectedFacet, 10)

            eg_ngr = le(ngr)

            If eg_ngr > 0 Then

                If edge_modus_an = 0 Then

                Else

                    ToolStripStatusLabel1.Text = "Edge " + Str(eg_ngr)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Starts a player's turn. iklick goes back to 1 and every throw's arrow groups 1 to 30 are set
    ''' to -1. Enabling Timer5 lets its next tick set up the first throw, since faktor_p1 is then 0.
    ''' </summary>
    Friend Sub PictureBox1_Click(sender As Object, e As EventArgs)

        Top = 40

        iklick = 1

        original_einstellen()

        wheel_drehenX = 0
        wheel_drehenY = 0

        in5(175, 4) = 0

        For i As Integer = 1 To 30
            in5(i, 4) = -1
        Next

        in5(174, 4) = -1

        Timer5.Enabled = True

        score.Show()

    End Sub

    Private Sub RenderPanel_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Saves with netzwerk_sichern before exiting.
    ''' </summary>
    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        netzwerk_sichern()

        ' End stops the process at once after Application.Exit, so no further handlers run.
        Application.Exit()
        End
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub RenderPanel_KeyUp(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs)

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
