''' <summary>The recent files: netzwerk_einladen and netzwerk_schreiben put their names on the buttons.</summary>
Public Class dropdown_dateiname

End Class
