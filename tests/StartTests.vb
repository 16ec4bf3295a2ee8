''' <summary>
''' Checks that the main form starts with four ribbon tabs, the first "File", and that a click on
''' the triangle check box reaches Form1's handler.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FormLoadsWithRibbonAndAClickReachesItsHandler()
        Ui.Run(Sub()
                   Assert.Equal(4, F.Ribbon2.Tabs.Count)
                   Assert.Equal("File", F.Ribbon2.Tabs(0).Text)
                   ' Unchecking first means the click below must switch triangle mode on.
                   F.RibbonCheckBox7.Checked = False
                   F.RibbonCheckBox7.PerformClick()
                   Assert.Equal("Triangle-Modus eingeschaltet", F.ToolStripStatusLabel1.Text)
                   Assert.True(F.RibbonCheckBox7.Checked)
                   F.RibbonCheckBox7.PerformClick()
                   Assert.Equal(0, flaechen_modus)
               End Sub)
    End Sub

End Class
