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
                   Dim start = Global.PelvoVex.My.MyProject.Forms.StartScreen
                   start.Show()
                   Ui.Wait(3000)
                   Dim main = OpenForm(Of Scan)()
                   Assert.NotNull(main)
                   Assert.True(main.Visible)
                   Assert.False(start.Visible)
                   Assert.Equal("QuavaLia.accdb", Module1.DatabaseName)
                   Assert.True(main.QuavaLiaDataSet2.List2.Columns.Contains("Expr1"))
                   Assert.NotNull(OpenForm(Of License)())
               End Sub)
    End Sub

End Class
