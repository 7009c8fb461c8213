''' <summary>The login (senha) and the password-change form (chgsenha), as the program joins them.</summary>
Public Class SenhaTests
    ''' <summary>
    ''' The login opens in one call and is filled and confirmed in the next, so the senha default
    ''' instance exists when it is read.
    ''' </summary>
    Private Shared Sub Entrar(p As Programa, senha As String)
        p.Fazer(Sub() p.Janela.Button1.PerformClick())
        p.Fazer(Sub()
                    Dim tela = CType(p.Telas.senha, PesoDeBalanca.senha)
                    tela.TextBox1.Text = senha
                    tela.Button1.PerformClick()
                End Sub)
    End Sub

    ''' <summary>
    ''' The forgotten-password link is raised through its protected handler, with the first link as
    ''' the argument.
    ''' </summary>
    Private Shared Sub EsqueceuASenha(p As Programa)
        p.Fazer(Sub() p.Janela.Button1.PerformClick())
        p.Fazer(Sub()
                    Dim link = CType(p.Telas.senha, PesoDeBalanca.senha).LinkLabel1
                    Programa.Disparar(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
                End Sub)
    End Sub

    <Fact>
    Sub BuiltInPasswordsSetTheUserLevel()
        Using p As New Programa(Config())
            p.Fazer(Sub() p.Janela.Button1.PerformClick())
            Assert.True(p.Na(Function() CType(p.Telas.senha, PesoDeBalanca.senha).TextBox1.MaxLength >= "@@CHARLIE#@".Length), "the MASTER password can be typed whole")
            ' BASICO comes last so that the wrong password below can show that a failed login
            ' leaves the level as it was; only MASTER may edit the main window's TextBox1.
            For Each nivel In {({"@@BRAVO#@", "AVANCADO"}), ({"@@CHARLIE#@", "MASTER"}), ({"@@ALFA#@", "BASICO"})}
                Entrar(p, nivel(0))
                Assert.Equal(nivel(1), p.Na(Function() p.Janela.Label6.Text))
                Assert.Equal(nivel(1) <> "MASTER", p.Na(Function() p.Janela.TextBox1.ReadOnly))
                Assert.True(p.Na(Function() p.Janela.TableLayoutPanel1.Enabled))
            Next
            Entrar(p, "123")
            Assert.True(p.Mensagem("Senha incorreta, por favor, tente novamente!"))
            Assert.Equal("BASICO", p.Na(Function() p.Janela.Label6.Text))
        End Using
    End Sub

    <Fact>
    Sub RecoveryCodeAnswerLogsInAsMasterAndOpensThePasswordChange()
        Using p As New Programa(Config())
            ' No answers the question the link asks, and senha then holds a seven-letter recovery
            ' code in TextBox1.
            p.Respostas.Enqueue(DialogResult.No)
            EsqueceuASenha(p)
            Dim codigo = p.Na(Function() CType(p.Telas.senha, PesoDeBalanca.senha).TextBox1.Text)
            Assert.Matches("^[TKXCWZVYHQ]{7}$", codigo)
            p.Fazer(Sub() CType(p.Telas.senha, PesoDeBalanca.senha).Close())
            ' Logging in with numerrecdobro as text gives MASTER and opens chgsenha, which
            ' disables the main panel.
            Entrar(p, p.Na(Function() p.Janela.numerrecdobro.ToString()))
            Assert.Equal("MASTER", p.Na(Function() p.Janela.Label6.Text))
            Assert.True(p.Na(Function() CType(p.Telas.chgsenha, Form).Visible))
            Assert.False(p.Na(Function() p.Janela.TableLayoutPanel1.Enabled))
        End Using
    End Sub

    <Fact>
    Sub ChangedPasswordsAreTheOnesThatLogInNext()
        ' Programa deletes rkd.dll at start and at end, so the passwords saved here don't reach
        ' other tests.
        Using p As New Programa(Config())
            Entrar(p, "@@CHARLIE#@")
            ' At MASTER the same link leads to chgsenha, which shows the built-in passwords.
            EsqueceuASenha(p)
            Dim troca = p.Na(Function() CType(p.Telas.chgsenha, PesoDeBalanca.chgsenha))
            Assert.Equal({"@@ALFA#@", "@@BRAVO#@", "@@CHARLIE#@"}, p.Na(Function() {troca.TextBox1.Text, troca.TextBox2.Text, troca.TextBox3.Text}))
            p.Fazer(Sub()
                        troca.TextBox2.Text = "NOVA123"
                        troca.Button1.PerformClick()
                        troca.Close()
                    End Sub)
            Assert.True(p.Mensagem("As senhas foram alteradas!"))
            Assert.True(p.Na(Function() p.Janela.TableLayoutPanel1.Enabled))
            Entrar(p, "@@ALFA#@")
            ' The old AVANCADO password now fails, so the level stays at BASICO from the line
            ' before.
            Entrar(p, "@@BRAVO#@")
            Assert.Equal("BASICO", p.Na(Function() p.Janela.Label6.Text))
            Entrar(p, "NOVA123")
            Assert.Equal("AVANCADO", p.Na(Function() p.Janela.Label6.Text))
        End Using
    End Sub
End Class
