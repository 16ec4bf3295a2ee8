''' <summary>Colors: the model colour and the background colour, kept with color_sichern.</summary>
Public Class Farben

    ''' <summary>
    ''' The dialog starts on the current model colour; Cancel leaves the stored components
    ''' untouched.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim c As New ColorDialog With {.Color = Color.FromArgb(i1_modell, i2_modell, i3_modell)}
        If c.ShowDialog(Me) = DialogResult.OK Then modellfarbe_setzen(c.Color)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim c As New ColorDialog With {.Color = Color.FromArgb(i1_hintergrund, i2_hintergrund, i3_hintergrund)}
        If c.ShowDialog(Me) = DialogResult.OK Then hintergrundfarbe_setzen(c.Color)
    End Sub

    Public Sub modellfarbe_setzen(farbe As Color)
        ' Only R, G and B are kept, so any alpha in farbe is dropped.
        i1_modell = farbe.R
        i2_modell = farbe.G
        i3_modell = farbe.B
        ' The colours are saved first, then Render2 redraws with the new components.
        Form1.color_sichern()
        Form1.Render2()
    End Sub

    ''' <summary>
    ''' Same steps as modellfarbe_setzen, but for the colour Render gives the scene background.
    ''' </summary>
    Public Sub hintergrundfarbe_setzen(farbe As Color)
        i1_hintergrund = farbe.R
        i2_hintergrund = farbe.G
        i3_hintergrund = farbe.B
        Form1.color_sichern()
        Form1.Render2()
    End Sub

End Class
