Imports PelvoVex

''' <summary>The program's start path, run in this process.</summary>
Public Class StartTests

    ''' <summary>
    ''' StartScreen reads and completes the settings, finds the library made by the build and shows Scan, which
    ''' fills its lists from the library and finds the simulated spectrometer; without a licence key for it,
    ''' the License form opens.
    ''' </summary>
    <Fact>
    Public Sub StartScreenShowsScanWithTheLibrary()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Assert.True(main.Visible)
                   Assert.False(Global.PelvoVex.My.MyProject.Forms.StartScreen.Visible)
                   Assert.Equal("QuavaLia.accdb", Module1.DatabaseName)
                   Assert.True(main.QuavaLiaDataSet2.List2.Columns.Contains("Expr1"))
                   Assert.True(Ui.LicenseAtStart)
               End Sub)
    End Sub

End Class
