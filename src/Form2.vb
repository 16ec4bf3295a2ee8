''' <summary>The keys and rules of the game. It counts itim up once a second and closes at 0.</summary>
Public Class Form2

    ''' <summary>
    ''' Sets the rules text before the timer starts, so the text is shown for the whole countdown.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each pair of vbCrLf leaves a blank line between the title, the rules and the key list.
        Label1.Text = "PINGPONGDART" & vbCrLf & vbCrLf &
            "Animation > Start Game loads the game. Choose 1 to 4 players on the score board and press START PLAYER." & vbCrLf &
            "Each player has as many throws as Zoomen's Arrows (2 to 6). The ball flies from the board towards your paddle: " &
            "hold the left mouse button on the view and move the mouse up and down to move the paddle into the ball's way. " &
            "A click on the view (or the Space key) switches the move between X and Z; the mouse wheel tilts the paddle " &
            "(Z- and X-Angel) and so steers the return. The ball you return strikes the board: the segment it hits scores " &
            "its points, and an arrow marks the spot. A missed ball scores nothing. After the last player's last throw the " &
            "highest score wins." & vbCrLf & vbCrLf &
            "Keys: 1 large view (ribbon hidden), 2 and 3 turn the view by 30 degrees, + and - zoom, Space switches X/Z." & vbCrLf &
            "Start/Quit -> ENTER-Key, Settings -> ESC-Key, 3D-Views = 1 - 3 Keys."
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' itim is the shared module global, so the value set before loading decides the ticks
        ' left: -3 becomes -2, -1, then 0 and closes on the third tick.
        itim = itim + 1
        ' Nothing here resets itim, so a value already at 0 or above closes the form on the first
        ' tick.
        If itim >= 0 Then Close()
    End Sub

End Class
