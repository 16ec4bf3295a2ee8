''' <summary>The players' board: the number of players, each player's score and throw, and the button
''' that starts the current player's throws.</summary>
Public Class score

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        anzahl_player = NumericUpDown1.Value
    End Sub

    ''' <summary>Starts a new game: every score 0, player 1 at throw 1, the throws stopped until START
    ''' PLAYER 1, the game's model and animation loaded, the arrows (parts 1-30) and part 174 hidden,
    ''' the radar shown.</summary>
    Public Sub player_start()
        anzahl_player = NumericUpDown1.Value
        spiel_stand1 = 0
        spiel_stand2 = 0
        spiel_stand3 = 0
        spiel_stand4 = 0
        actuel_player = 1
        iklick = 1
        faktor_p1 = 0
        Form1.Timer5.Enabled = False
        Form1.dart_animation_einladen()
        For i As Integer = 1 To 30
            in5(i, 4) = -1
        Next
        in5(174, 4) = -1
        radar.Show()
        Button1.Text = "START PLAYER 1"
        spielstand_anzeigen()
        Form1.Render2()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If actuel_player > anzahl_player Then Exit Sub
        Form1.PictureBox1_Click(sender, e)
    End Sub

    ''' <summary>Adds the points of the part that the ball hit (eg_ngr, in5(part, 5)) to the current
    ''' player's score; a ball that hit no board segment scores nothing. eg_ngr counts once.</summary>
    Public Sub spielstand_ermitteln()
        Dim punkte As Integer = 0
        If eg_ngr > 0 Then punkte = in5(eg_ngr, 5)
        eg_ngr = 0
        If actuel_player = 1 Then spiel_stand1 = spiel_stand1 + punkte
        If actuel_player = 2 Then spiel_stand2 = spiel_stand2 + punkte
        If actuel_player = 3 Then spiel_stand3 = spiel_stand3 + punkte
        If actuel_player = 4 Then spiel_stand4 = spiel_stand4 + punkte
        spielstand_anzeigen()
    End Sub

    Private Sub spielstand_anzeigen()
        Label1.Text = "Player 1: " & spiel_stand1
        Label2.Text = "Player 2: " & spiel_stand2
        Label3.Text = "Player 3: " & spiel_stand3
        Label4.Text = "Player 4: " & spiel_stand4
    End Sub

End Class
