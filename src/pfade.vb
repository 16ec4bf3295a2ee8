''' <summary>Pathes: the six folders, kept with netzwerk_sichern.</summary>
Public Class pfade

    Private Sub pfade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = meansstruktur
        TextBox2.Text = meansprinter
        TextBox3.Text = meansstl
        TextBox4.Text = meansdxf
        TextBox5.Text = meansstep
        TextBox6.Text = means3ds
    End Sub

    ''' <summary>
    ''' The text boxes are read back in the same order that pfade_Load filled them.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        meansstruktur = TextBox1.Text
        meansprinter = TextBox2.Text
        meansstl = TextBox3.Text
        meansdxf = TextBox4.Text
        meansstep = TextBox5.Text
        means3ds = TextBox6.Text
        ' Saved before closing so that the six folders are kept.
        Form1.netzwerk_sichern()
        Close()
    End Sub

End Class
