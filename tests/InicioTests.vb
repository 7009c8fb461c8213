''' <summary>
''' Starts the program with a config.ini holding one key and expects Form1 to be shown with that
''' unit in Label16.
''' </summary>
Public Class InicioTests
    <Fact>
    Sub StartShowsForm1AndReadsConfigBesideTheExecutable()
        Using p As New Programa("unmedida- lb")
            Assert.True(p.Na(Function() p.Janela.Visible))
            Assert.Equal("Peso liq. (lb)", p.Na(Function() p.Janela.Label16.Text))
        End Using
    End Sub
End Class
