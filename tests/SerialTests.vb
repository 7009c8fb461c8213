Imports System.Drawing

''' <summary>The scale read on a serial port: the stand-in scale on a pseudo-terminal.</summary>
Public Class SerialTests
    <Fact>
    Sub LiveWeightAndSerialStatusWithBothReadingMethods()
        ' Both resources are disposed when the block ends, in reverse order of declaration: the
        ' program first, then the scale.
        Using escala As New Escala(), p As New Programa(Config())
            escala.Enviar("P001250")
            ' Esperar takes a condition, and optionally a longer limit, and returns a Boolean, so
            ' Assert.True turns a condition that never holds into a failure.
            Assert.True(p.Esperar(Function() p.Janela.TextBox1.Text = "0012,00"))
            Assert.True(p.Esperar(Function() p.Janela.Label18.Text = "Serial OK"))
            Assert.Equal(Color.Lime, p.Na(Function() p.Janela.Label18.BackColor))
            escala.Parar()
            Assert.True(p.Esperar(Function() p.Janela.Label18.Text = "Erro na Serial", 6000))
            ' The colour is captured once. The next wait passes only when the label's colour
            ' differs from this snapshot, which is how the blinking is checked.
            Dim cor = p.Na(Function() p.Janela.Label18.BackColor)
            Assert.True(p.Esperar(Function() p.Janela.Label18.BackColor <> cor, 3000), "the error label blinks")

            ' The file is written, with "|" turned into line feeds, before Button4 is triggered.
            ' The test expects that click to pick up the Existing method.
            File.WriteAllText(Path.Combine(Programa.Pasta, "config.ini"), Config("metodo- Existing").Replace("|", vbLf))
            p.Fazer(Sub() Programa.Disparar(p.Janela.Button4, "OnClick", EventArgs.Empty))
            ' A single frame is sent once. With the Existing method it is still expected to reach
            ' the text box as 0022,00.
            escala.EnviarUmaVez("P002250")
            Assert.True(p.Esperar(Function() p.Janela.TextBox1.Text = "0022,00"))
        End Using
    End Sub

    <Fact>
    Sub PauseKeepsTheWeightThatIniciarShowsAgain()
        Using escala As New Escala(), p As New Programa(Config())
            escala.Enviar("P001250")
            Assert.True(p.Esperar(Function() p.Janela.TextBox1.Text = "0012,00"))
            escala.Parar()
            p.Fazer(Sub() p.Janela.Label6.Text = "AVANCADO")
            ' The Yes answer is queued before the click that needs it, so the pause confirmation
            ' needs no user.
            p.Respostas.Enqueue(DialogResult.Yes)
            p.Fazer(Sub() p.Janela.Button5.PerformClick())
            Assert.Equal("Captura de Pesos - Situação: EM PAUSA", p.Na(Function() p.Janela.Text))
            Assert.Equal("PARADO", p.Na(Function() p.Janela.TextBox1.Text))
            p.Fazer(Sub() p.Janela.Button4.PerformClick())
            ' The scale has already stopped, so 0012,00 here can only be the weight kept from
            ' before the pause.
            Assert.Equal("0012,00", p.Na(Function() p.Janela.TextBox1.Text))
            Assert.Equal("Captura de Pesos - Situação: CAPTURANDO PESOS", p.Na(Function() p.Janela.Text))
        End Using
    End Sub
End Class

''' <summary>The configuration screen reading the scale, then the main window using what it saved.</summary>
Public Class ConfiguracoesSerialTests
    <Fact>
    Sub ScreenReadsTheScaleSavesAndTheMainWindowShowsTheSameWeight()
        ' The run starts with posinicial 3. The screen's save later leaves the file at posinicial
        ' 0.
        Using escala As New Escala(), p As New Programa(Config("posinicial- 3", "tara- 0"))
            p.Fazer(Sub()
                        p.Janela.Label6.Text = "MASTER"
                        p.Janela.Button2.PerformClick()
                    End Sub)
            Dim tela = p.Na(Function() CType(p.Telas.configurations, PesoDeBalanca.configurations))
            escala.Enviar("P001250")
            p.Fazer(Sub() tela.Button14.PerformClick())
            Assert.True(p.Esperar(Function() tela.RichTextBox1.Text.StartsWith("P001250")))
            ' While reading, Button15 is enabled and Button14 is disabled. The close attempt below
            ' relies on this state.
            Assert.True(p.Esperar(Function() tela.Button15.Enabled And Not tela.Button14.Enabled))
            p.Fazer(Sub()
                        tela.Button6.PerformClick()
                        tela.Button6.PerformClick()
                        tela.Button6.PerformClick()
                        tela.Button2.PerformClick()
                    End Sub)
            ' After three Button6 clicks and Button2, the same frame reads 0012,50 here, where the
            ' main window showed 0012,00 under the starting config.
            Assert.Equal("0012,50", p.Na(Function() tela.TextBox2.Text))
            p.Fazer(Sub() tela.Close())
            ' Closing while the port is open is refused with this message. The screen closes only
            ' after Button15 stops the reading.
            Assert.True(p.Mensagem("Pare a Porta Serial antes de sair!"))
            p.Fazer(Sub() tela.Button15.PerformClick())
            Assert.True(p.Esperar(Function() tela.Button14.Enabled))
            p.Fazer(Sub() tela.Close())
            ' ReadAllLines with Contains matches a whole line, so "posinicial- 0" must be an exact
            ' line.
            Assert.Contains("posinicial- 0", File.ReadAllLines(Path.Combine(Programa.Pasta, "config.ini")))
            p.Fazer(Sub() p.Janela.Button4.PerformClick())
            Assert.True(p.Esperar(Function() p.Janela.TextBox1.Text = "0012,50"))

            ' Read as it arrives ("Existing"), a single frame shows in the sample too.
            escala.Parar()
            Assert.True(p.Esperar(Function() p.Janela.Label18.Text = "Erro na Serial", 6000))
            p.Fazer(Sub() p.Janela.Button2.PerformClick())
            tela = p.Na(Function() CType(p.Telas.configurations, PesoDeBalanca.configurations))
            p.Fazer(Sub()
                        ' The method is chosen before Button14 starts reading, so the single frame
                        ' below is read with Existing.
                        tela.ComboBox11.Text = "Existing"
                        tela.Button14.PerformClick()
                    End Sub)
            escala.EnviarUmaVez("P003250")
            Assert.True(p.Esperar(Function() tela.RichTextBox1.Text.StartsWith("P003250")))
        End Using
    End Sub
End Class
