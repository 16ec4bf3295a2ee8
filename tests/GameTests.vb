''' <summary>
''' Plays the dart game through its score board and Timer5, ticking the timer by hand so that each
''' step of a throw can be set up and checked. Tests place the target through p2 and move the paddle
''' and ball by shifting their node ranges in din8 from din8_sicher. They then read the scores, the
''' throw count iklick, faktor_p1 and the messages shown. faktor_p1 is 1 after the first tick and 2
''' while a returned ball travels back. A test that changes the player count sets it back to 1.
''' </summary>
Public Class GameTests

    ''' <summary>Start Game and START PLAYER 1, then the first tick; the target is then set to
    ''' (80, 20) and the ball put back on its start.</summary>
    Private Shared Sub FirstThrowAt80And20()
        F.RibbonLabel2.PerformClick()
        iklick_anzahl_wuerfe = 3
        winkeldrehenx = 0
        winkeldreheny = 0
        Forms.score.Button1.PerformClick()
        ' Timer5 is switched off so that only the Tick calls move the game.
        F.Timer5.Enabled = False
        Tick(F.Timer5)
        Assert.Equal(1, faktor_p1)
        p2(1, 1) = 80
        p2(1, 3) = 20
        ' Nodes 201337 to 201740 are the ball; copying din8_sicher back puts it on its start.
        For j = 201337 To 201740
            din8(j, 1) = din8_sicher(j, 1)
            din8(j, 2) = din8_sicher(j, 2)
            din8(j, 3) = din8_sicher(j, 3)
        Next
    End Sub

    Private Shared Sub MovePaddle(x As Single, y As Single)
        ' Nodes 201741 to 201994 are the paddle, shifted by x in column 1 and by y in column 3
        ' from its kept position.
        For i = 201741 To 201994
            din8(i, 1) = din8_sicher(i, 1) + x
            din8(i, 3) = din8_sicher(i, 3) + y
        Next
    End Sub

    <Fact>
    Public Sub AThrowReturnedByThePaddleScoresTheSegmentItStrikes()
        Ui.Run(Sub()
                   FirstThrowAt80And20()
                   MovePaddle(80, 20)
                   Dim ticks = 0
                   ' At most 40 ticks for the ball to reach the paddle and turn back, then at most
                   ' 80 ticks in all for the return to be scored.
                   While faktor_p1 <> 2 And ticks < 40
                       Tick(F.Timer5)
                       ticks += 1
                   End While
                   Assert.Equal(2, faktor_p1)
                   While faktor_p1 = 2 And ticks < 80
                       Tick(F.Timer5)
                       ticks += 1
                   End While
                   ' The ball comes back at (76, 19): the middle ring of the sector worth 4.
                   Assert.Equal(4, spiel_stand1)
                   ' The strike was the first of three throws, so iklick moves to 2. Column 4 of
                   ' part 1 becomes 1, while the missed game below leaves -1 in all 15 parts.
                   Assert.Equal(2, iklick)
                   Assert.Equal("Player 1: 4", Forms.score.Label1.Text)
                   Assert.Equal(1, in5(1, 4))
               End Sub)
    End Sub

    ''' <summary>Ticks with each throw aimed at y 0 and the paddle level with it but far beside it in x,
    ''' until the score board's button reads text.</summary>
    Private Shared Sub MissUntil(text As String)
        Dim ticks = 0
        While Forms.score.Button1.Text <> text And ticks < 200
            Tick(F.Timer5)
            ' Each tick aims again at y 0 and keeps the paddle 1000 beside it in x, so no throw
            ' comes back.
            p2(1, 3) = 0
            MovePaddle(1000, 0)
            ticks += 1
        End While
        Assert.Equal(text, Forms.score.Button1.Text)
    End Sub

    <Fact>
    Public Sub AGameOfMissedThrowsPassesToTheNextPlayerAndEndsWithoutPoints()
        Ui.Run(Sub()
                   Forms.score.NumericUpDown1.Value = 2
                   F.RibbonLabel2.PerformClick()
                   Forms.score.Button1.PerformClick()
                   MissUntil("START PLAYER 2")
                   Assert.Equal(0, spiel_stand1)
                   Forms.score.Button1.PerformClick()
                   MissUntil("GAME OVER")
                   Assert.False(F.Timer5.Enabled)
                   Assert.Equal("Game Over - No Points!", Messages.Single())
                   Assert.All(Enumerable.Range(1, 15), Sub(part) Assert.Equal(-1, in5(part, 4)))
                   ' Back to one player, as the other tests expect.
                   Forms.score.NumericUpDown1.Value = 1
               End Sub)
    End Sub

    <Fact>
    Public Sub StartGameDuringAGameWaitsForStartPlayer1()
        Ui.Run(Sub()
                   FirstThrowAt80And20()
                   F.Timer5.Enabled = True
                   ' Start Game while the timer runs stops it and resets the throw count to 1 and
                   ' the score to 0, until START PLAYER 1 is clicked again.
                   F.RibbonLabel2.PerformClick()
                   Assert.False(F.Timer5.Enabled)
                   Assert.Equal({1, 0}, {iklick, spiel_stand1})
                   Assert.Equal("START PLAYER 1", Forms.score.Button1.Text)
                   Forms.score.Button1.PerformClick()
                   Assert.True(F.Timer5.Enabled)
                   F.Timer5.Enabled = False
               End Sub)
    End Sub

    <Fact>
    Public Sub AfterTheLastThrowTheHighestScoreWinsAndATieKeepsTheLowerPlayer()
        Ui.Run(Sub()
                   FirstThrowAt80And20()
                   anzahl_player = 3
                   actuel_player = 3
                   ' Player 3 is on the last throw with 16 points, behind player 2's 20.
                   iklick = iklick_anzahl_wuerfe
                   spiel_stand1 = 10
                   spiel_stand2 = 20
                   spiel_stand3 = 16
                   faktor_p1 = 2
                   p2(1, 1) = 0
                   p2(1, 2) = -481
                   p2(1, 3) = 0
                   ' The ball is put at +76, +19, where the first test's return scored 4, so this
                   ' tick gives player 3 16 + 4 = 20.
                   For j = 201337 To 201740
                       din8(j, 1) = din8_sicher(j, 1) + 76
                       din8(j, 3) = din8_sicher(j, 3) + 19
                   Next
                   Tick(F.Timer5)
                   Assert.Equal(20, spiel_stand3)
                   Assert.False(F.Timer5.Enabled)
                   Assert.Equal("GAME OVER", Forms.score.Button1.Text)
                   ' Players 2 and 3 both have 20; the lower number, 2, is named the winner.
                   Assert.Equal("GRATULATION - The WINNER is PLAYER  2 with SCORE  20", Messages.Single())
               End Sub)
    End Sub

End Class
