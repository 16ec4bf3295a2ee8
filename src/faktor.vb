''' <summary>Coordinate-Factor: multiplies every node's coordinates, and the originals, by a factor.</summary>
Public Class faktor

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As Double
        ' Parsed with the invariant culture, so "2.5" is accepted and "2,5" is rejected. Zero and
        ' negative factors are also rejected.
        If Not Double.TryParse(TextBox1.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, f) OrElse f <= 0 Then
            MsgBox("The factor must be a number above 0.")
            Exit Sub
        End If
        For n As Integer = 1 To neck
            For k As Integer = 1 To 3
                din8(n, k) = din8(n, k) * f
                ' The originals are scaled too, so going back to them keeps the new size.
                din8_sicher(n, k) = din8_sicher(n, k) * f
            Next
        Next
        Form1.gesamtansicht_view()
        Close()
    End Sub

End Class
