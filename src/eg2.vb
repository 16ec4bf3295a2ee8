''' <summary>New Part: while it is open, clicks in Triangle-Modus mark triangles (aktion = 5); OK makes
''' the marked triangles a new part.</summary>
Public Class eg2

    Private Sub eg2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        aktion = 5
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim neu As Integer = ngrup + 1
        Dim markiert As Boolean = False
        For i As Integer = 1 To nfla
            If ibe(i) = 1 Then
                le(kfl(i, 10)) = neu
                ibe(i) = 0
                markiert = True
            End If
        Next
        If markiert Then
            ngrup = neu
            in5(neu, 4) = 0
            in5(neu, 7) = 255
            in5(neu, 8) = 128
            in5(neu, 9) = 0
            in5(neu, 6) = RGB(255, 128, 0)
        End If
        Close()
        eg.Close()
        eg.Show()
    End Sub

    Private Sub eg2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        aktion = 0
    End Sub

End Class
