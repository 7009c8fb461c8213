''' <summary>The configuration screen, opened as Form1.Button2 opens it for the MASTER user.</summary>
Public Class ConfiguracoesTests
    ''' <summary>
    ''' Label6 is set to MASTER as a login would set it, and the click runs on the program's thread.
    ''' Fazer returns only once the handler has, so the configurations default instance reached
    ''' through Telas is the one Button2 has just shown.
    ''' </summary>
    Private Shared Function Abrir(p As Programa) As PesoDeBalanca.configurations
        p.Fazer(Sub()
                    p.Janela.Label6.Text = "MASTER"
                    p.Janela.Button2.PerformClick()
                End Sub)
        Return p.Na(Function() CType(p.Telas.configurations, PesoDeBalanca.configurations))
    End Function

    <Fact>
    Sub SavedSettingsAreReadIntoTheScreenAndSavedBackUnchanged()
        Dim config = Exemplo.Config()
        Using p As New Programa(config)
            Dim tela = Abrir(p)
            Assert.True(p.Na(Function() tela.Visible))
            ' While this screen is open the main window's panel stays disabled; the check at the
            ' end shows that closing the screen enables it again.
            Assert.False(p.Na(Function() p.Janela.TableLayoutPanel1.Enabled))
            Assert.Equal({"ARQUIVAMENTO", Escala.Porta, "9600", "Line", "Caractere ASCII", "P", ",", "10", "kg"},
                         p.Na(Function() {tela.ComboBox1.Text, tela.ComboBox2.Text, tela.ComboBox3.Text, tela.ComboBox11.Text, tela.ComboBox10.Text, tela.TextBox3.Text, tela.TextBox4.Text, tela.TextBox5.Text, tela.TextBox6.Text}))
            Assert.Equal({"Posição Início: 0", "Decimal: 4", "Tara: 0000,50", "Tamanho: 6", "Sentido: Esq >>> Dir"},
                         p.Na(Function() {tela.Label14.Text, tela.Label15.Text, tela.Label16.Text, tela.Label18.Text, tela.Label19.Text}))
            ' Deleting config.ini first means the file read below can only be the one Button2
            ' writes, and it must match the example line for line, keys and order included.
            File.Delete(Path.Combine(Programa.Pasta, "config.ini"))
            p.Fazer(Sub() tela.Button2.PerformClick())
            Assert.Equal(config.Split("|"c), File.ReadAllLines(Path.Combine(Programa.Pasta, "config.ini")))
            Assert.True(p.Mensagem("As configurações foram salvas!"))
            p.Fazer(Sub() tela.Close())
            Assert.True(p.Na(Function() p.Janela.TableLayoutPanel1.Enabled))
        End Using
    End Sub

    <Fact>
    Sub ButtonsPlaceTheNumberInTheSampleForThePreview()
        ' Starting from posinicial 2, tamanho 5 and casadecimal 3, two clicks of Button6 bring the
        ' start to 0, Button8 takes the size to 6 and Button10 the decimal to 4. The six digits
        ' after P, 001250, then read 0012,50, and taking off the 0,50 tare leaves 0012,00.
        Using p As New Programa(Config("posinicial- 2", "tamanho- 5", "casadecimal- 3"))
            Dim tela = Abrir(p)
            p.Fazer(Sub()
                        tela.RichTextBox1.Text = "P001250"
                        tela.Button6.PerformClick()
                        tela.Button6.PerformClick()
                        tela.Button8.PerformClick()
                        tela.Button10.PerformClick()
                    End Sub)
            Assert.Equal({"Posição Início: 0", "Tamanho: 6", "Decimal: 4", "0012,00"}, p.Na(Function() {tela.Label14.Text, tela.Label18.Text, tela.Label15.Text, tela.TextBox2.Text}))
            p.Fazer(Sub()
                        ' Button7, Button9 and Button11 step the other way: from start 1, the five
                        ' digits 01250 with three before the comma read 012,50, and less the tare
                        ' they give 012,00.
                        tela.Button7.PerformClick()
                        tela.Button9.PerformClick()
                        tela.Button11.PerformClick()
                    End Sub)
            Assert.Equal({"Posição Início: 1", "Tamanho: 5", "Decimal: 3", "012,00"}, p.Na(Function() {tela.Label14.Text, tela.Label18.Text, tela.Label15.Text, tela.TextBox2.Text}))
        End Using
    End Sub

    <Fact>
    Sub RightToLeftMarkerClickAndTare()
        Using p As New Programa(Config("posinicial- 3"))
            Dim tela = Abrir(p)
            p.Fazer(Sub()
                        tela.RichTextBox1.Text = "001250P"
                        tela.Button12.PerformClick()
                    End Sub)
            Assert.Equal("Sentido: Esq <<< Dir", p.Na(Function() tela.Label19.Text))
            ' The last digit before the marker, counted from the right, is position 0.
            p.Fazer(Sub()
                        ' Index 5 of 001250P is the last 0, just before the P at index 6, so the
                        ' click sets the start to 0 whatever posinicial was.
                        tela.RichTextBox1.SelectionStart = 5
                        Programa.Disparar(tela.RichTextBox1, "OnClick", EventArgs.Empty)
                    End Sub)
            Assert.Equal({"Posição Início: 0", "0012,00"}, p.Na(Function() {tela.Label14.Text, tela.TextBox2.Text}))
            ' Button13 takes the current reading as tare, shown as its digits 1250, so the preview
            ' drops to zero.
            p.Fazer(Sub() tela.Button13.PerformClick())
            Assert.Equal({"Tara: 1250", "0000,00"}, p.Na(Function() {tela.Label16.Text, tela.TextBox2.Text}))
            ' The first ComboBox10 option hides TextBox3, which holds the marker character, along
            ' with Label20 and Button16.
            p.Fazer(Sub() tela.ComboBox10.SelectedIndex = 0)
            Assert.False(p.Na(Function() tela.TextBox3.Visible Or tela.Label20.Visible Or tela.Button16.Visible))
        End Using
    End Sub

    <Fact>
    Sub KeyFiltersDropWhatTheFieldCannotHold()
        Using p As New Programa(Config())
            Dim tela = Abrir(p)
            ' deixa raises KeyPress on the program's thread and returns true when no handler set
            ' Handled, that is, when the field keeps the key.
            Dim deixa = Function(campo As Control, tecla As Char) p.Na(Function()
                                                                           Dim e As New KeyPressEventArgs(tecla)
                                                                           Programa.Disparar(campo, "OnKeyPress", e)
                                                                           Return Not e.Handled
                                                                       End Function)
            ' TextBox5 holds pesominimo and takes digits and the comma; TextBox4 (chardecimal) and
            ' TextBox6 (unmedida) refuse digits, filename refuses a slash and ComboBox8 refuses a
            ' letter.
            Assert.False(deixa(tela.TextBox5, "a"c))
            Assert.True(deixa(tela.TextBox5, "5"c))
            Assert.True(deixa(tela.TextBox5, ","c))
            Assert.False(deixa(tela.TextBox4, "5"c))
            Assert.False(deixa(tela.TextBox6, "1"c))
            Assert.False(deixa(tela.filename, "/"c))
            Assert.False(deixa(tela.ComboBox8, "x"c))
        End Using
    End Sub
End Class
