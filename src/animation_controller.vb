''' <summary>
''' Animations: Load, Save and Select. An .ani file is read as Form1.dart_animation_einladen reads it:
''' the model file's name, the number of animations, then 14 lines per animation (an "N" in the 14th
''' is followed by two more: the 14th again and the 15th). The fields that Start uses:
'''   1 name, 2 the part that turns, 3 the axis (x, y or z), 4 the pivot node, 5 the angle in
'''   degrees, 6 the number of steps. The other fields are kept as read and written back unchanged.
''' </summary>
Public Class animation_controller

    Private Sub animation_controller_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For ii As Integer = 1 To anzahl_animationen
            ListBox1.Items.Add(ii & ": " & animations_felder(1, ii))
        Next
        If aktive_animation <= anzahl_animationen Then ListBox1.SelectedIndex = aktive_animation - 1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedIndex >= 0 Then aktive_animation = ListBox1.SelectedIndex + 1
        Close()
    End Sub

    ''' <summary>Load Animation: an .ani file from the animation folder, with its model loaded and its
    ''' coordinates kept as the originals.</summary>
    Public Sub animation_einladen(Optional datei As String = Nothing)
        If datei Is Nothing Then
            Dim auswahl As New OpenFileDialog With {.InitialDirectory = meansanimation, .Filter = "Animation (*.ani)|*.ani"}
            If auswahl.ShowDialog() <> DialogResult.OK Then Exit Sub
            datei = auswahl.FileName
        End If
        Dim reader As New IO.StreamReader(datei)
        datei_name = IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(datei)), reader.ReadLine)
        anzahl_animationen = Val(reader.ReadLine)
        For ii As Integer = 1 To anzahl_animationen
            For iii As Integer = 1 To 15
                animations_felder(iii, ii) = Nothing
            Next
            For iii As Integer = 1 To 14
                animations_felder(iii, ii) = reader.ReadLine
            Next
            If animations_felder(14, ii) = "N" Then
                animations_felder(14, ii) = reader.ReadLine
                animations_felder(15, ii) = reader.ReadLine
            End If
        Next
        reader.Close()
        meansfile = datei
        aktive_animation = 1
        wert = 1
        sichern_.einladen()
        original_koordinaten_sichern()
    End Sub

    ''' <summary>Save Animation: writes the animations back to the loaded .ani file.</summary>
    Public Sub animation_sichern()
        Using w As New IO.StreamWriter(meansfile)
            w.WriteLine(datei_name)
            w.WriteLine(anzahl_animationen)
            For ii As Integer = 1 To anzahl_animationen
                For iii As Integer = 1 To 13
                    w.WriteLine(animations_felder(iii, ii))
                Next
                If animations_felder(15, ii) IsNot Nothing Then w.WriteLine("N")
                w.WriteLine(animations_felder(14, ii))
                If animations_felder(15, ii) IsNot Nothing Then w.WriteLine(animations_felder(15, ii))
            Next
        End Using
    End Sub

End Class
