''' <summary>
''' Dialog that mirrors the shared iklick_anzahl_wuerfe value, from 2 to 6, onto five radio buttons
''' when it opens. It writes the choice back to that value when Button1 is clicked, then sets
''' wert_drehen and closes. TrackBar4 rescales xmaxver and redraws Form1 straight away.
''' </summary>
Public Class zoomen
    Private Sub zoomen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Values outside 2–6 leave the radio buttons as they were designed.
        If iklick_anzahl_wuerfe = 2 Then
            RadioButton1.Checked = True
        End If

        If iklick_anzahl_wuerfe = 3 Then
            RadioButton2.Checked = True
        End If

        If iklick_anzahl_wuerfe = 4 Then
            RadioButton3.Checked = True
        End If

        If iklick_anzahl_wuerfe = 5 Then
            RadioButton4.Checked = True
        End If

        If iklick_anzahl_wuerfe = 6 Then
            RadioButton5.Checked = True
        End If
        drehen_an = 1
    End Sub

    Private Sub TrackBar4_Scroll(sender As Object, e As EventArgs) Handles TrackBar4.Scroll

        ' Each Scroll event compounds by 1% of the current value: 100 becomes 101, then 102.01. A
        ' value of 0 counts as growth, and shrinking after growing doesn't return exactly: 101
        ' becomes 99.99.
        If TrackBar4.Value < 0 Then
            xmaxver = xmaxver - (xmaxver * 0.01)
        Else
            xmaxver = xmaxver + (xmaxver * 0.01)
        End If

        Form1.Render2()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Defaults to 2 unless a later button is checked; each later check overrides the earlier
        ' ones.
        iklick_anzahl_wuerfe = 2
        If RadioButton2.Checked = True Then
            iklick_anzahl_wuerfe = 3
        End If
        If RadioButton3.Checked = True Then
            iklick_anzahl_wuerfe = 4
        End If
        If RadioButton4.Checked = True Then
            iklick_anzahl_wuerfe = 5
        End If
        If RadioButton5.Checked = True Then
            iklick_anzahl_wuerfe = 6
        End If

        wert_drehen = 15
        Me.Close()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

    End Sub
End Class
