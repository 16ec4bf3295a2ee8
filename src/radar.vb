''' <summary>The gauge window that Form1 draws on: the paddle's moves and angles, the line from the
''' ball to its target, and the number drawn each throw.</summary>
Public Class radar

    ''' <summary>Marks Button3 as showing the new number.</summary>
    Public Sub button3_hit()
        Button3.BackColor = Color.Yellow
        Button3.ForeColor = Color.Black
    End Sub

End Class
