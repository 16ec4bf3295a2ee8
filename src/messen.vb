''' <summary>Measure: the two picked nodes, their distance, which point the next pick sets, and the
''' arrow between them. Open, it keeps node picks measuring.</summary>
Public Class messen

    Private Sub messen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag stays set while the form is open so that node picks measure. FormClosed clears
        ' it.
        messpunkte_erstellen = 1
        ' Any neck_mess other than 1, including 0, selects point 2.
        RadioButton2.Checked = neck_mess <> 1
        Label1.Text = "Point 1: " & punkt_text(messpunkte(1))
        Label2.Text = "Point 2: " & punkt_text(messpunkte(2))
        Label3.Text = "Distance:"
        ' A point of 0 is unset, so the distance is shown only when both points exist.
        If messpunkte(1) > 0 And messpunkte(2) > 0 Then
            Label3.Text = "Distance:" & Str(Form1.WorldDistance(punkt(messpunkte(1)), punkt(messpunkte(2))))
        End If
    End Sub

    Private Function punkt(n As Integer) As SlimDX.Vector3
        Return New SlimDX.Vector3(din8(n, 1), din8(n, 2), din8(n, 3))
    End Function

    Private Function punkt_text(n As Integer) As String
        If n = 0 Then Return "-"
        Return "Node " & n & " " & Str(din8(n, 1)) & " " & Str(din8(n, 2)) & " " & Str(din8(n, 3))
    End Function

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Gives 1 when RadioButton1 is checked and 2 otherwise.
        neck_mess = If(RadioButton1.Checked, 1, 2)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form1.masspfeil_anzeigen()
    End Sub

    Private Sub messen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        messpunkte_erstellen = 0
    End Sub

End Class
