''' <summary>Load (step2stl_umwandeln = 0: a model file from the structure folder) and Import
''' (step2stl_umwandeln = 2: an STL file from the STL folder, turned into a model file first).</summary>
Public Class import

    Private Sub import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If step2stl_umwandeln = 2 Then
            Text = "Import STL"
            TextBox1.Text = meansstl
        Else
            Text = "Load"
            TextBox1.Text = meansstruktur
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        datei_name = TextBox1.Text
        If step2stl_umwandeln = 2 Then sichern_.stl_importieren()
        sichern_.einladen()
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
