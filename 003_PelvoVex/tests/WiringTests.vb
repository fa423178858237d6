Imports PelvoVex

''' <summary>Menu items whose handlers had no Handles clause in the first commit.</summary>
Public Class WiringTests

    ''' <summary>View › Reverse X axis runs its handler: the side check box follows and the ini keeps it.</summary>
    <Fact>
    Public Sub ReverseXAxisMenuItemRunsItsHandler()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim ini As New IniFile(App_Path() & "\QuavaLia.ini")
                   Dim before = main.ReverseXaxisToolStripMenuItem.Checked
                   main.ReverseXaxisToolStripMenuItem.PerformClick()
                   Assert.Equal(Not before, main.CheckBox1.Checked)
                   Assert.Equal((Not before).ToString(), ini.GetString("Settings", "ReverseXAxis", ""))
                   main.ReverseXaxisToolStripMenuItem.PerformClick()
                   Assert.Equal(before, main.CheckBox1.Checked)
               End Sub)
    End Sub

End Class
