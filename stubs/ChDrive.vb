' Stand-in for one member of Visual Basic's runtime: under Mono, FileSystem.ChDrive throws on a
' "/" path ("Argument 'Drive' is not a valid value."), which color_einlesen, color_sichern and
' netzwerk_einladen pass with the program's folder. A drive letter still goes to the runtime.
Namespace PingPongDart
    Public Module VisualBasicRuntime
        Public Sub ChDrive(Drive As String)
            If Drive <> "" AndAlso Char.IsLetter(Drive(0)) Then Microsoft.VisualBasic.FileSystem.ChDrive(Drive)
        End Sub
    End Module
End Namespace
