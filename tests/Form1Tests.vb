Imports System.Drawing
Imports System.Text.RegularExpressions

''' <summary>The main window's functions, through the program's own start and config.ini.</summary>
Public Class Form1Tests
    ''' <summary>
    ''' The frame goes straight into TextBox2 and skips the serial port; the assertions read the
    ''' weight that the window then shows in TextBox1.
    ''' </summary>
    Private Shared Sub Pesar(p As Programa, quadro As String)
        p.Fazer(Sub() p.Janela.TextBox2.Text = quadro)
    End Sub

    ''' <summary>
    ''' config.ini is rewritten with LF line ends, and Button4 makes the running window take it up;
    ''' the sentido and tara cases below rely on this.
    ''' </summary>
    Private Shared Sub Reiniciar(p As Programa, config As String)
        File.WriteAllText(Path.Combine(Programa.Pasta, "config.ini"), config.Replace("|", vbLf))
        p.Fazer(Sub() Programa.Disparar(p.Janela.Button4, "OnClick", EventArgs.Empty))
    End Sub

    <Fact>
    Sub AtualizapesoSlicesMarksAndSubtractsTheTare()
        Using p As New Programa(Config())
            ' With the example config, P001250 reads 0012,50, and taking off the 0,50 tare leaves
            ' 0012,00.
            Pesar(p, "P001250")
            Assert.Equal("0012,00", p.Na(Function() p.Janela.TextBox1.Text))
            ' A frame without the P marker, and one too short for six digits, both leave the last
            ' weight in place.
            Pesar(p, "X001250")
            Pesar(p, "P0012")
            Assert.Equal("0012,00", p.Na(Function() p.Janela.TextBox1.Text))
            Pesar(p, "P000050")
            Assert.Equal("0000,00", p.Na(Function() p.Janela.TextBox1.Text))

            Reiniciar(p, Config("sentido- Esq <<< Dir"))
            Pesar(p, "001250P")
            Assert.Equal("0012,00", p.Na(Function() p.Janela.TextBox1.Text))

            ' tara- 750 is 7,50, so a zero reading shows a negative weight, with the sign ahead of
            ' the padded digits.
            Reiniciar(p, Config("tara- 750"))
            Pesar(p, "P000000")
            Assert.Equal("-0007,50", p.Na(Function() p.Janela.TextBox1.Text))
        End Using
    End Sub

    <Fact>
    Sub ArquivamentoRecordsEachRiseOnceFromTheFirstOfTheDay()
        Dim config = Exemplo.Config()
        Dim caminho = Valor(config, "caminho")
        ' The day file sits under caminho, in a year folder and then a month folder, and is named
        ' by the day of the month.
        Dim dia = Path.Combine(caminho.TrimEnd("\"c), Now.ToString("yyyy"), Now.ToString("MM"), Now.ToString("dd") & ".txt")
        Using p As New Programa(config)
            ' The first rise of the day makes the folders and the day file, then writes.
            Pesar(p, "P001250")
            ' Esperar polls because the record is not yet written when the Fazer call that sets
            ' the frame returns.
            Assert.True(p.Esperar(Function() p.Janela.ListBox2.Items.Count = 1))
            Dim registros = File.ReadAllLines(dia)
            Assert.Single(registros)
            ' Each record is the time, then P- and the weight, then T- and the tare; ListBox1
            ' takes the record's first eight characters.
            Assert.Matches("^\d\d:\d\d:\d\dP- 0012,00T- 0000,50$", registros(0))
            Assert.Equal(Left(registros(0), 8), p.Na(Function() p.Janela.ListBox1.Items(0).ToString()))
            Assert.Equal("0012,00", p.Na(Function() p.Janela.ListBox2.Items(0).ToString()))
            Assert.Equal("0000,50", p.Na(Function() p.Janela.ListBox3.Items(0).ToString()))
            Assert.Equal("Soma: 12,00     Média: 12,00", p.Na(Function() p.Janela.Label17.Text))
            ' The zero frame is not recorded, and the 22,00 that follows counts as a second rise.
            ' That gives a sum of 12,00 + 22,00 = 34,00, a mean of 34,00 / 2 = 17,00, and two
            ' lines in the day file.
            Pesar(p, "P000000")
            Pesar(p, "P002250")
            Assert.True(p.Esperar(Function() p.Janela.ListBox2.Items.Count = 2))
            Assert.Equal("Soma: 34,00     Média: 17,00", p.Na(Function() p.Janela.Label17.Text))
            Assert.Equal(2, File.ReadAllLines(dia).Length)
        End Using
    End Sub

    <Fact>
    Sub TxtDinamicoRewritesTheFileAndListsTheWeightLater()
        Dim saida = Path.Combine(NovaPasta(), "peso.txt")
        ' Here caminho names the output file itself, and tempodinamico, which the example lacks,
        ' is appended by Config.
        Using p As New Programa(Config("tipo- TXT_DINAMICO", "caminho- " & saida, "tempodinamico- 500"))
            Pesar(p, "P001250")
            ' The file is rewritten to hold only the latest weight and a line end, while ListBox3
            ' shows the tare as its raw 50.
            Assert.True(p.Esperar(Function() File.Exists(saida) AndAlso File.ReadAllText(saida) = "0012,00" & Environment.NewLine))
            Assert.True(p.Esperar(Function() p.Janela.ListBox2.Items.Count = 1))
            Assert.Equal("0012,00", p.Na(Function() p.Janela.ListBox2.Items(0).ToString()))
            Assert.Equal("50", p.Na(Function() p.Janela.ListBox3.Items(0).ToString()))
            Pesar(p, "P002250")
            Assert.True(p.Esperar(Function() File.ReadAllText(saida) = "0022,00" & Environment.NewLine))
        End Using
    End Sub

    Private Shared Function Consultar(p As Programa, data As String, inicio As String, fim As String) As String
        ' The date, start time and end time are typed into the masks and Button3 runs the query;
        ' Label8 then carries the count, sum and mean.
        p.Fazer(Sub()
                    p.Janela.MaskedTextBox1.Text = data
                    p.Janela.MaskedTextBox2.Text = inicio
                    p.Janela.MaskedTextBox3.Text = fim
                    p.Janela.Button3.PerformClick()
                End Sub)
        Return p.Na(Function() p.Janela.Label8.Text)
    End Function

    Private Shared Function ComDiaGravado() As String
        Dim config = Exemplo.Config()
        Dim pasta = Path.Combine(Valor(config, "caminho").TrimEnd("\"c), "2025", "03")
        Directory.CreateDirectory(pasta)
        ' These are four records around the bounds of 08:00 to 09:30. The query keeps 08:00:00 and
        ' 09:30:59, so the end minute counts whole, and it drops 07:59:59 and 09:31:00. That gives
        ' 12,00 + 20,00 = 32,00 and a mean of 16,00.
        File.WriteAllLines(Path.Combine(pasta, "10.txt"), {"07:59:59P- 0001,00T- 0000,50", "08:00:00P- 0012,00T- 0000,50", "09:30:59P- 0020,00T- 0000,50", "09:31:00P- 0030,00T- 0000,50"})
        Return config
    End Function

    <Fact>
    Sub QueryListsTheDayRecordsInRangeAndExportsThem()
        Dim destino = NovaPasta()
        Using p As New Programa(ComDiaGravado())
            Assert.Equal("Quant: 2     Soma: 32,00     Média: 16,00", Consultar(p, "10/03/2025", "08:00", "09:30"))
            Assert.Equal(2, p.Na(Function() p.Janela.ListBox4.Items.Count))
            Assert.StartsWith("08:00:00    0012,00", p.Na(Function() p.Janela.ListBox4.Items(0).ToString()))

            ' SelectedPath is set beforehand and Programa answers any dialog with OK, so Button6
            ' writes the export into destino, named by the date with dashes.
            p.Fazer(Sub() p.Janela.fbd1.SelectedPath = destino)
            p.Fazer(Sub() p.Janela.Button6.PerformClick())
            Dim exportado = Path.Combine(destino, "10-03-2025.txt")
            Assert.True(File.Exists(exportado))
            Dim linhas = File.ReadAllLines(exportado)
            Assert.Equal("HORARIO                 PESO                  TARA", linhas(0))
            Assert.Equal(2, linhas.Count(Function(l) l.Contains("0000,50")))
            Assert.Equal("Quant: 2     Soma: 32,00     Média: 16,00", linhas.Last())
            Assert.True(p.Mensagem("O arquivo foi exportado com sucesso!"))
        End Using
    End Sub

    <Fact>
    Sub QueryRefusesBadTimesShortDatesAndDaysWithoutFile()
        Using p As New Programa(ComDiaGravado())
            For Each caso In {({"10/03/2025", "24:00", "23:59", "A hora inicial da pesquisa é inválida!"}),
                              ({"10/03/2025", "00:60", "23:59", "O minuto inicial da pesquisa é inválido!"}),
                              ({"10/03/2025", "00:00", "24:00", "A hora final da pesquisa é inválida!"}),
                              ({"10/03/2025", "00:00", "23:60", "O minuto final da pesquisa é inválido!"}),
                              ({"10/03/20", "00:00", "23:59", "Escolha uma data corretamente"}),
                              ({"11/03/2025", "00:00", "23:59", "Não foram encontrados registros para a data pesquisada!"})}
                ' A full-day query first fills the list and the label, so each refused query below
                ' must clear them rather than leave the earlier result.
                Assert.StartsWith("Quant: 4", Consultar(p, "10/03/2025", "00:00", "23:59"))
                Assert.Equal("Quant: 0     Soma: 0     Média: 0", Consultar(p, caso(0), caso(1), caso(2)))
                Assert.Equal(0, p.Na(Function() p.Janela.ListBox4.Items.Count))
                Assert.True(p.Mensagem(caso(3)), caso(3))
            Next
        End Using
    End Sub

    <Fact>
    Sub PararIsRefusedToBasicoWhoIsSentToLogin()
        Using p As New Programa(Config())
            ' The program starts at BASICO, so Button5 is refused, the login opens and the title
            ' still says it is capturing.
            p.Fazer(Sub() p.Janela.Button5.PerformClick())
            Assert.True(p.Mensagem("Você não tem os privilégios necessários para pausar a captura de pesos!"))
            Assert.True(p.Na(Function() CType(p.Telas.senha, Form).Visible))
            Assert.Equal("Captura de Pesos - Situação: CAPTURANDO PESOS", p.Na(Function() p.Janela.Text))
        End Using
    End Sub

    <Fact>
    Sub ClosingIsRefusedToBasicoAndOpensTheWebAddressForAvancado()
        Dim registro = Navegador()
        Using p As New Programa(Config())
            p.Fazer(Sub() p.Janela.Close())
            Assert.True(p.Mensagem("Você não tem os privilégios necessários para fechar o programa!"))
            Assert.True(p.Rodando)
            p.Fazer(Sub() p.Janela.Label6.Text = "AVANCADO")
            ' Yes answers the confirmation that AVANCADO is asked for before closing.
            p.Respostas.Enqueue(DialogResult.Yes)
            p.Fazer(Sub() p.Janela.Close())
            ' Esperar with a condition that never holds returns true only when the program's
            ' thread ends, so this asserts that the thread ended within three seconds.
            Assert.True(p.Esperar(Function() False, 3000))
            Assert.False(p.Rodando)
        End Using
        ' The web address is recorded as the program closes, so the log is awaited after the run.
        Assert.True(Programa.Depois(Function() File.Exists(registro)))
        Assert.Contains("http://www.weighcapture.example", File.ReadAllText(registro))
    End Sub

    ''' <summary>The file where the browser stand-in, on PATH from tests/run, records; emptied.</summary>
    Friend Shared Function Navegador() As String
        ' Deleting the log first means that any log found later was written during this test.
        Dim registro = Path.Combine(Path.GetTempPath(), "navegador.log")
        File.Delete(registro)
        Return registro
    End Function

    <Fact>
    Sub QuitFileClosesTheProgramUnderTheClosingRule()
        ' This is called only to empty the log, since closing may open the web address.
        Navegador()
        Dim sair = Path.Combine(Programa.Pasta, "cmds", "quit.cmds")
        Using p As New Programa(Config())
            File.WriteAllText(sair, "")
            ' The program deletes quit.cmds once it picks the file up, then applies the same
            ' closing rule as the close button: at BASICO, closing is refused.
            Assert.True(p.Esperar(Function() Not File.Exists(sair), 5000))
            Assert.True(p.Esperar(Function() p.Mensagem("Você não tem os privilégios necessários para fechar o programa!")))
            Assert.True(p.Rodando)
            ' At MASTER, with Yes queued for the confirmation, the second quit file ends the run
            ' and is deleted as well.
            p.Fazer(Sub() p.Janela.Label6.Text = "MASTER")
            p.Respostas.Enqueue(DialogResult.Yes)
            File.WriteAllText(sair, "")
            Assert.True(p.Esperar(Function() False, 5000))
            Assert.False(p.Rodando)
            Assert.False(File.Exists(sair))
        End Using
    End Sub

    <Fact>
    Sub StartCreatesItsFoldersAndDeletesYearsPastTempohistorico()
        ' Removing logo and cmds first means that their presence after the start shows the start
        ' made them.
        Programa.Limpar()
        Dim config = Exemplo.Config("tempohistorico- 3")
        Dim caminho = Valor(config, "caminho").TrimEnd("\"c)
        Dim ano = Now.Year
        ' With tempohistorico 3, the year folder from four years back is deleted, while the one
        ' from exactly three years back and the current year's folder stay.
        For Each pasta In {ano - 4, ano - 3, ano}
            Directory.CreateDirectory(Path.Combine(caminho, pasta.ToString()))
        Next
        Using p As New Programa(config)
            Assert.True(Directory.Exists(Path.Combine(Programa.Pasta, "logo")))
            Assert.True(Directory.Exists(Path.Combine(Programa.Pasta, "cmds")))
            Assert.False(Directory.Exists(Path.Combine(caminho, (ano - 4).ToString())))
            Assert.True(Directory.Exists(Path.Combine(caminho, (ano - 3).ToString())))
            Assert.True(Directory.Exists(Path.Combine(caminho, ano.ToString())))
        End Using
    End Sub

    <Fact>
    Sub LogoFromTheLogoFolderShowsInThePicture()
        Directory.CreateDirectory(Path.Combine(Programa.Pasta, "logo"))
        Using imagem As New Bitmap(40, 20)
            imagem.Save(Path.Combine(Programa.Pasta, "logo", "logo.png"), Imaging.ImageFormat.Png)
        End Using
        Using p As New Programa(Config())
            ' The width reads 40 only when the 40 by 20 PNG from the logo folder was loaded; with
            ' no image it reads 0.
            Assert.Equal(40, p.Na(Function() If(p.Janela.PictureBox1.Image Is Nothing, 0, p.Janela.PictureBox1.Image.Width)))
        End Using
    End Sub

    <Fact>
    Sub HelpAboutWebAddressAndCopyOfTheRecentTime()
        Dim registro = Navegador()
        Using p As New Programa(Config())
            p.Fazer(Sub() Programa.Disparar(p.Janela.Label5, "OnClick", EventArgs.Empty))
            p.Fazer(Sub() Programa.Disparar(p.Janela.Label6, "OnClick", EventArgs.Empty))
            ' Clicks on Label5 and Label6 each show the help text listing what each level may do,
            ' so that text is recorded twice.
            Assert.Equal(2, p.Mensagens.Where(Function(m) m.Contains("USUÁRIO MASTER: Visualizar, parar, fechar e configurar programa")).Count())
            p.Fazer(Sub() Programa.Disparar(p.Janela.PictureBox1, "OnClick", EventArgs.Empty))
            Assert.True(p.Mensagem("Para alterar esta imagem"))
            p.Fazer(Sub() Programa.Disparar(p.Janela.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(p.Janela.LinkLabel1.Links(0))))
            Assert.True(p.Mensagem("Software Freeware de Captura de Pesos"))
            ' LinkLabel2 opens the web address, which shows up as the browser log appearing.
            p.Fazer(Sub() Programa.Disparar(p.Janela.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(p.Janela.LinkLabel2.Links(0))))
            Assert.True(p.Esperar(Function() File.Exists(registro)))

            p.Fazer(Sub()
                        p.Janela.ListBox1.Items.AddRange(New Object() {"08:00:00", "09:15:30"})
                        p.Janela.ListBox1.SelectedIndex = 1
                        ' Ctrl+C in ListBox1 copies the selected time. The clipboard is read on
                        ' the program's thread, and Trim drops any whitespace around the text.
                        Programa.Disparar(p.Janela.ListBox1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
                    End Sub)
            Assert.Equal("09:15:30", p.Na(Function() Clipboard.GetText()).Trim())
        End Using
        Assert.Contains("http://www.weighcapture.example", File.ReadAllText(registro))
    End Sub
End Class
