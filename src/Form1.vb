' Captures weights from a serial scale, turns each raw reading into a net weight using settings
' read from config.ini, and saves the result in one of two ways. With TXT_DINAMICO, the latest
' weight is rewritten into one output file. With ARQUIVAMENTO, timestamped records are appended to
' per-day files under year and month folders. A reading flows from serial_DataReceived through
' UpdateTextbox into TextBox2, then atualizapeso writes the net weight to TextBox1, and
' TextBox1_TextChanged and the timers decide when it is stored. All of this shares the form's
' fields, which ligacaptura fills, so ligacaptura must run before any reading is parsed. Other
' handlers query a stored day by time range, export the result, and watch the port and a quit
' command file.
Imports System.IO
Imports System.Text
Public Class Form1

    ''' <summary>
    ''' Holds the value TextBox1 showed when the port was last closed; fechaserial saves it and
    ''' Button4 puts it back after a restart.
    ''' </summary>
    Dim pesoantparada As String
    ''' <summary>
    ''' The one port object for the whole form; ligacaptura closes it, sets it up again and reopens
    ''' it on every start.
    ''' </summary>
    Dim WithEvents serial As New System.IO.Ports.SerialPort
    Public tipoleitura As Integer = 13
    Dim anopassado As String
    ''' <summary>
    ''' Starts as a value that never matches today's data, so the first excluiantigos call always
    ''' runs its cleanup.
    ''' </summary>
    Dim diaatual As String = "01/01/2000"
    ''' <summary>
    ''' Heartbeat flag: UpdateTextbox sets it on every reading and Timer1_Tick clears it, so it is
    ''' True only if a reading arrived since the last tick.
    ''' </summary>
    Dim recebeu As Boolean = False
    Public data As String
    Dim dia As String
    Dim mes As String
    Dim ano As String
    Public usuario As String = "BASICO"
    Public tipopesagem As String
    ''' <summary>
    ''' Root folder of the day files in ARQUIVAMENTO mode, or the single output file in TXT_DINAMICO
    ''' mode. Year and month folder names are appended straight to it, so it needs a trailing
    ''' backslash.
    ''' </summary>
    Public caminho As String
    ''' <summary>
    ''' Either "Line" or "Existing"; it picks ReadLine or ReadExisting in serial_DataReceived. Any
    ''' other value means readings are neither read nor shown.
    ''' </summary>
    Dim metodo As String
    Dim tempofuncao As Integer
    Dim tempodinamico As String = "0"
    ''' <summary>
    ''' Number of years of day folders to keep; excluiantigos subtracts it from the current year.
    ''' </summary>
    Dim tempohistorico As Decimal
    Dim serialportz As String
    Dim serialspeedz As Decimal
    Dim serialdatabitsz As Decimal
    Dim serialparity As String
    Dim serialstopbits As String
    Dim serialhandshake As String
    ''' <summary>
    ''' Tare in the same raw integer units as the digits cut from the frame, before chardecimal is
    ''' inserted.
    ''' </summary>
    Dim tara As Decimal
    Dim tamanho As Integer
    Dim iniciostring As String
    Dim posinicial As Integer
    Dim casadecimal As Integer
    Dim incremento As Decimal
    Dim chardecimal As String
    Dim unmedida As String
    Dim sentido As String
    Dim charascii As String
    Dim pesominimo As String
    Dim pasta As String
    Public nomearquivo As String
    Dim loaded As Boolean = False
    ''' <summary>
    ''' The live lists are trimmed only while they hold more than listamax items, and one item is
    ''' added afterwards, so each list holds at most listamax + 1 rows.
    ''' </summary>
    Dim listamax As Integer = 23
    Dim qtdeleitinval As Integer = 0
    ''' <summary>
    ''' Latch for ARQUIVAMENTO mode: True means the weight is below pesominimo again, so the next
    ''' rise above it may start one write.
    ''' </summary>
    Dim novopeso As Boolean = True
    ''' <summary>
    ''' Latch for TXT_DINAMICO mode: True while TimerDinamico has already been started for the
    ''' current rise above pesominimo.
    ''' </summary>
    Dim functimdinam As Boolean = False
    Dim arquivocfg As String = Application.StartupPath & "\config.ini"
    Dim diretlogotipo As String = Application.StartupPath & "\logo\"
    Dim diretcmds As String = Application.StartupPath & "\cmds\"
    Public numerrec As String = 0
    Public numerrecdobro As Integer = 0
    Public recsenhagerada As Boolean = False
    Public portaaberta As Boolean = True
    Public temporizador As System.Threading.Timer
    Dim leituraserial As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs first so that data, dia, mes and ano are set before the query box is filled and
        ' before excluiantigos compares dates.
        tratadatas()
        MaskedTextBox1.Text = data

        Dim altura As Integer = My.Computer.Screen.Bounds.Height
        Dim largura As Integer = My.Computer.Screen.Bounds.Width
        ' The window is 60% of the screen width and 6/7 of its height. For example, a width of
        ' 1920 gives 1920 - 768 = 1152.
        Me.Size = New Size(largura - largura / 2.5, altura - altura / 7)

        TableLayoutPanel1.Font = New Font(TableLayoutPanel1.Font.Name(), largura / 180)
        ListBox1.Font = New Font(ListBox1.Font.Name(), largura / 180)
        ListBox2.Font = New Font(ListBox2.Font.Name(), largura / 180)
        ListBox3.Font = New Font(ListBox3.Font.Name(), largura / 180)
        ListBox4.Font = New Font(ListBox4.Font.Name(), largura / 180)
        TextBox1.Font = New Font(TableLayoutPanel1.Font.Name(), largura / 50)
        Label16.Font = New Font(TableLayoutPanel1.Font.Name(), largura / 70)
        ' These later assignments replace the list fonts set a few lines above, so largura / 150
        ' is what takes effect; for example, 1920 / 150 gives 12.8 points.
        ListBox1.Font = New Font(ListBox1.Font.Name(), largura / 150)
        ListBox2.Font = New Font(ListBox2.Font.Name(), largura / 150)
        ListBox3.Font = New Font(ListBox3.Font.Name(), largura / 150)
        ListBox4.Font = New Font(ListBox4.Font.Name(), largura / 150)
        Label8.Font = New Font(Label8.Font.Name(), largura / 200)
        Label17.Font = New Font(Label17.Font.Name(), largura / 200)

        Me.Location = New System.Drawing.Point((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, 10)

        metodo = "Line"
        Label6.Text = usuario
        Button5.Enabled = False
        ' Must run before excluiantigos, because the cleanup needs caminho and tempohistorico from
        ' config.ini.
        ligacaptura()

        logotipo()

        excluiantigos()

        verificafoldercmds()

        ' Limits how long ReadLine waits for an end of line. A timeout throws, the handler
        ' swallows the exception, and that partial frame is lost.
        serial.ReadTimeout = 1500

    End Sub

    ''' <summary>
    ''' Raised on a worker thread of the SerialPort, not on the UI thread, which is why
    ''' UpdateTextbox has to marshal the text.
    ''' </summary>
    Private Sub serial_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles serial.DataReceived
        If metodo = "Line" Then
            Try
                Dim leituraserial As String
                ' Blocks until the port's NewLine sequence arrives or ReadTimeout runs out, so
                ' each call delivers one whole frame.
                leituraserial = serial.ReadLine()
                UpdateTextbox(leituraserial)
            Catch ex As Exception
            End Try
        End If
        If metodo = "Existing" Then
            Try
                Dim leituraserial As String
                ' Returns whatever bytes are buffered now, which may be only part of a frame or
                ' several frames together; atualizapeso then parses it as it is.
                leituraserial = serial.ReadExisting()
                UpdateTextbox(leituraserial)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Delegate Sub UpdateTextboxDelegate(ByVal myText As String)
    ''' <summary>
    ''' Moves a reading onto the UI thread by calling itself again through Invoke. The second call
    ''' writes TextBox2, and that raises TextChanged and so the whole parse.
    ''' </summary>
    Private Sub UpdateTextbox(ByVal myText As String)
        If metodo = "Line" Then
            Try
                If Me.TextBox2.InvokeRequired Then
                    ' It's on a different thread, so use Invoke
                    Dim d As New UpdateTextboxDelegate(AddressOf UpdateTextbox)
                    ' Invoke waits until the UI thread has run the nested call, so recebeu below
                    ' is set after the text is already in place.
                    Me.TextBox2.Invoke(d, New Object() {[myText]})
                Else
                    ' It's on the same thread, no need for Invoke
                    Me.TextBox2.Text = myText
                End If
                ' Set on both the worker thread and the UI thread; Timer1_Tick only checks whether
                ' it became True.
                recebeu = True
            Catch ex As Exception
            End Try
        End If
        If metodo = "Existing" Then
            Try
                If Me.TextBox2.InvokeRequired Then
                    Dim d As New SetTextCallback(AddressOf UpdateTextbox)
                    Me.Invoke(d, New Object() {[myText]})
                Else
                    Me.TextBox2.Text = myText
                End If
                recebeu = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks for the logo in a fixed order, png then jpg then gif, and shows the first one found.
    ''' If the folder is missing it is created, so a picture added later appears at the next start.
    ''' </summary>
    Private Sub logotipo()
        Try
            If Directory.Exists(diretlogotipo) Then
                If File.Exists(diretlogotipo & "\logo.png") Then
                    ' The file is read through File, whose paths take backslashes on Mono too, and
                    ' the image is made from the bytes in memory, so the file is not kept open.
                    PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(diretlogotipo & "\logo.png")))
                ElseIf File.Exists(diretlogotipo & "\logo.jpg") Then
                    PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(diretlogotipo & "\logo.jpg")))
                ElseIf File.Exists(diretlogotipo & "\logo.gif") Then
                    PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(diretlogotipo & "\logo.gif")))
                Else
                End If
            Else
                Directory.CreateDirectory(diretlogotipo)
            End If
        Catch ex As Exception
            MessageBox.Show("Não foi possível criar/acessar o diretório onde se encontra o logotipo!" & Environment.NewLine & Environment.NewLine & diretlogotipo, "Erro de diretório", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the folder exists where verificacmds looks for command files; errors here are
    ''' ignored.
    ''' </summary>
    Private Sub verificafoldercmds()
        Try
            If Directory.Exists(diretcmds) Then
            Else
                Directory.CreateDirectory(diretcmds)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub umsegundo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umsegundo.Tick
        ' Keeps the clock and date labels current, and at midnight prepares the new day's folders.
        tratadatas()
    End Sub

    ''' <summary>
    ''' Refreshes data, dia, mes and ano from one DateTime.Now, so all of them describe the same
    ''' moment.
    ''' </summary>
    Private Sub tratadatas()
        Try
            Dim agora As DateTime = DateTime.Now
            data = agora.ToString("dd/MM/yyyy")
            horas.Text = TimeString
            dias.Text = data
            dia = agora.ToString("dd")
            mes = agora.ToString("MM")
            ano = agora.ToString("yyyy")
            ' The midnight setup runs only if a tick falls within the second 00:00:00. If none
            ' does, timerfuncao creates the folders and file when it first needs them.
            If horas.Text = "00:00:00" Then
                If Directory.Exists(caminho) Then
                Else
                    Try
                        Directory.CreateDirectory(caminho)
                    Catch ex As Exception
                    End Try
                End If
                If Directory.Exists(caminho & ano & "\" & mes & "\") Then
                Else
                    Try
                        Directory.CreateDirectory(caminho & ano & "\" & mes & "\")
                    Catch ex As Exception
                    End Try
                End If
                ' Creates an empty day file ahead of time, so the first weight of the day is
                ' written on its first tick instead of after a create-only tick.
                If File.Exists(caminho & ano & "\" & mes & "\" & dia & ".txt") Then
                Else
                    Try
                        Dim linhas As New List(Of String)
                        Using sw As StreamWriter = New StreamWriter(caminho & ano & "\" & mes & "\" & dia & ".txt")
                            For Each linha As String In linhas
                                sw.WriteLine(linha)
                                sw.Close()
                            Next
                        End Using
                    Catch ex As Exception
                    End Try
                End If
                ' The date has just changed, so this cleanup really runs instead of being skipped
                ' by the diaatual check.
                excluiantigos()
            End If
        Catch ex As Exception
            MessageBox.Show("Falha ao receber informações de data!", "Erro de data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes day-folder years older than the keep period, at most once per calendar day, because
    ''' of the diaatual guard.
    ''' </summary>
    Private Sub excluiantigos()
        Try
            If diaatual <> data Then
                ' For a current year Y and tempohistorico 2, anopassado is Y-2, so folders ending
                ' in Y-2 and later are kept and those ending in Y-3 or earlier are deleted.
                anopassado = ano - tempohistorico
                For Each dir As String In Directory.GetDirectories(caminho)
                    ' Takes the last four characters of each subfolder path of caminho. The
                    ' comparison below is between strings, which orders four-digit years the same
                    ' way as numbers.
                    Dim anolido As String = Strings.Right(dir, 4)
                    If anolido < anopassado Then
                        Dim diretorio As DirectoryInfo = New DirectoryInfo(dir)
                        ' Deletes recursively, with every month folder and day file inside.
                        diretorio.Delete(True)
                    End If
                Next
                ' Recorded only after a full pass; if anything throws, the cleanup is tried again
                ' at the next call.
                diaatual = data
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        senha.Show()
    End Sub

    ''' <summary>
    ''' Restarts capture after a pause. ligacaptura clears TextBox1, so the last weight before the
    ''' pause is shown again until a new reading arrives.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ligacaptura()
        TextBox1.Text = pesoantparada
    End Sub

    ''' <summary>
    ''' Resets the capture state, rereads every setting from config.ini, reopens the port with those
    ''' settings, and then starts the timer for the configured mode.
    ''' </summary>
    Private Sub ligacaptura()
        portaaberta = True
        ' The port is closed before it is reconfigured, because SerialPort does not accept a new
        ' PortName while it is open.
        serial.Close()
        serial.Dispose()
        novopeso = True
        functimdinam = False
        qtdeleitinval = 0
        TextBox1.Text = ""
        Try
            If File.Exists(arquivocfg) Then
                Dim configs() As String = File.ReadAllLines(arquivocfg)
                ' Each line has the form "key- value". The value is everything after the first
                ' space, trimmed; for example, "tara- 50" gives "50". Later lines with the same
                ' key override earlier ones.
                For Each config As String In configs
                    If config.StartsWith("tipo-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        ' A line with the key but no space makes IndexOf return -1, and Substring
                        ' then throws. The outer Catch shows the error message and skips all
                        ' remaining lines.
                        Dim resultado As String = config.Substring(posicao).Trim
                        tipopesagem = resultado
                    End If
                    If config.StartsWith("caminho-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        caminho = resultado
                    End If
                    If config.StartsWith("tempofuncao-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        ' The text is converted to Integer implicitly, so a value that is not a
                        ' number throws here and ends the loop.
                        tempofuncao = resultado
                        ' A WinForms Timer needs a positive Interval, so 0 in the file becomes 10
                        ' ms.
                        If tempofuncao = "0" Then
                            timerfuncao.Interval = 10
                        Else
                            timerfuncao.Interval = tempofuncao
                        End If
                    End If
                    If config.StartsWith("tempodinamico-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        tempodinamico = resultado
                        If tempodinamico = "0" Then
                            TimerDinamico.Interval = 10
                        Else
                            TimerDinamico.Interval = tempodinamico
                        End If
                    End If
                    If config.StartsWith("tempohistorico-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        ' Used by excluiantigos only; when it is blank or missing it stays 0,
                        ' which keeps only the current year.
                        tempohistorico = resultado
                    End If
                    If config.StartsWith("serialport-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        serialportz = resultado
                    End If
                    If config.StartsWith("serialspeed-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        serialspeedz = resultado
                    End If
                    If config.StartsWith("serialdatabits-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        serialdatabitsz = resultado
                    End If
                    If config.StartsWith("serialparity-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        serialparity = resultado
                    End If
                    If config.StartsWith("serialstopbits-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        serialstopbits = resultado
                    End If
                    If config.StartsWith("serialhandshake-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        serialhandshake = resultado
                    End If
                    ' Only this key has its own Try, so a bad metodo line does not stop the lines
                    ' after it.
                    Try
                        If config.StartsWith("metodo-") Then
                            Dim posicao As Integer = config.IndexOf(" ")
                            Dim resultado As String = config.Substring(posicao).Trim
                            metodo = resultado
                        End If
                    Catch ex As Exception
                    End Try
                    If config.StartsWith("iniciostring-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        iniciostring = resultado
                    End If
                    If config.StartsWith("posinicial-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        posinicial = resultado
                    End If
                    If config.StartsWith("casadecimal-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        casadecimal = resultado
                    End If
                    If config.StartsWith("tara-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        tara = resultado
                    End If
                    If config.StartsWith("tamanho-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        tamanho = resultado
                    End If
                    If config.StartsWith("sentido-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        sentido = resultado
                    End If
                    If config.StartsWith("charascii-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        charascii = resultado
                    End If
                    If config.StartsWith("chardecimal-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        chardecimal = resultado
                    End If
                    If config.StartsWith("unmedida-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        unmedida = resultado
                        ' Shows the unit in the net weight caption as soon as it is read.
                        Label16.Text = "Peso liq. (" & unmedida & ")"
                    End If
                    If config.StartsWith("pesominimo-") Then
                        Dim posicao As Integer = config.IndexOf(" ")
                        Dim resultado As String = config.Substring(posicao).Trim
                        pesominimo = resultado
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu algum erro na inicialização das configurações!", "Erro na inicialização", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' Set before the port is opened, so it stays even if opening fails below.
        Me.Text = "Captura de Pesos - Situação: CAPTURANDO PESOS"
        Button4.Enabled = False
        Button5.Enabled = True

        Try
            serial.PortName = serialportz
            serial.BaudRate = Convert.ToInt32(serialspeedz)
            serial.DataBits = Convert.ToInt32(serialdatabitsz)
            ' A parity, stop bits or handshake text that matches none of the branches leaves that
            ' port property as it was before.
            If serialparity = "None" Then
                serial.Parity = IO.Ports.Parity.None
            ElseIf serialparity = "Even" Then
                serial.Parity = IO.Ports.Parity.Even
            ElseIf serialparity = "Mark" Then
                serial.Parity = IO.Ports.Parity.Mark
            ElseIf serialparity = "Odd" Then
                serial.Parity = IO.Ports.Parity.Odd
            ElseIf serialparity = "Space" Then
                serial.Parity = IO.Ports.Parity.Space
            End If
            If serialstopbits = "1" Then
                serial.StopBits = IO.Ports.StopBits.One
            ElseIf serialstopbits = "1,5" Then
                serial.StopBits = IO.Ports.StopBits.OnePointFive
            ElseIf serialstopbits = "2" Then
                serial.StopBits = IO.Ports.StopBits.Two
            ElseIf serialstopbits = "None" Then
                serial.StopBits = IO.Ports.StopBits.None
            End If
            If serialhandshake = "None" Then
                serial.Handshake = IO.Ports.Handshake.None
            ElseIf serialhandshake = "RequestToSend" Then
                serial.Handshake = IO.Ports.Handshake.RequestToSend
            ElseIf serialhandshake = "RequestToSendXOnXOff" Then
                serial.Handshake = IO.Ports.Handshake.RequestToSendXOnXOff
            ElseIf serialhandshake = "XOnXOff" Then
                serial.Handshake = IO.Ports.Handshake.XOnXOff
            End If
            serial.Open()
            Button4.Enabled = False
            Button5.Enabled = True
        Catch ex As Exception
            MsgBox("Não foi possível abrir a Porta Serial!" & vbNewLine & ex.Message)
            ' Closes the port and saves TextBox1 into pesoantparada; Timer1_Tick then shows PARADO
            ' because the port is not open.
            fechaserial()
        End Try

        ' Starts the dynamic-mode timer even when the port did not open; timerfuncao_Tick does
        ' nothing while TextBox1 is empty or PARADO.
        verificatipo()
    End Sub

    ''' <summary>
    ''' Pauses capture: the title shows the paused state, Button4 becomes available again, and
    ''' TextBox1 shows PARADO.
    ''' </summary>
    Private Sub desligacaptura()
        Me.Text = "Captura de Pesos - Situação: EM PAUSA"
        ' Must come before TextBox1 is set to PARADO, because fechaserial saves the current weight
        ' into pesoantparada.
        fechaserial()
        Button4.Enabled = True
        Button5.Enabled = False
        TextBox1.Text = "PARADO"
        timerfuncao.Stop()
    End Sub

    Private Sub verificatipo()
        ' ARQUIVAMENTO needs no start here; TextBox1_TextChanged starts timerfuncao when a weight
        ' first reaches pesominimo.
        If tipopesagem = "TXT_DINAMICO" Then
            timerfuncao.Start()
        Else
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Label6 holds the user level. Only AVANCADO and MASTER may pause, and the level is
        ' compared in upper case.
        If Label6.Text.ToUpper = "AVANCADO" Or Label6.Text.ToUpper = "MASTER" Then
            Dim mensagemparar As Integer = MessageBox.Show("O sistema irá parar de capturar os pesos, confirma?", "Parar de capturar pesos?", MessageBoxButtons.YesNo)
            ' MessageBox.Show returns a DialogResult whose Yes and No values equal the vbYes and
            ' vbNo constants.
            If mensagemparar = vbNo Then
                MessageBox.Show("O sistema continua capturando pesos", "Sistema capturando pesos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf mensagemparar = vbYes Then
                desligacaptura()
            End If
        Else
            MessageBox.Show("Você não tem os privilégios necessários para pausar a captura de pesos!", "Faça o login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            senha.Show()
        End If
    End Sub

    ''' <summary>
    ''' Closing is cancelled unless the user is AVANCADO or MASTER and confirms. On confirmation the
    ''' website opens and the port is closed before the form goes away.
    ''' </summary>
    Private Sub form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Label6.Text.ToUpper = "AVANCADO" Or Label6.Text.ToUpper = "MASTER" Then
            Dim mensagemfechar As Integer = MessageBox.Show("Deseja encerrar a captura de pesos e fechar o programa?", "Fechar o programa?", MessageBoxButtons.YesNo)
            If mensagemfechar = vbYes Then
                abrirsite()
                fechaserial()
            Else
                e.Cancel = True
            End If
        Else
            MessageBox.Show("Você não tem os privilégios necessários para fechar o programa!", "Faça o login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
            senha.Show()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only MASTER may configure. Capture stops and the port closes, and since only ligacaptura
        ' rereads config.ini, new settings apply after Button4 is pressed.
        If Label6.Text.ToUpper = "MASTER" Then
            timerfuncao.Stop()
            Button4.Enabled = True
            Button5.Enabled = False
            fechaserial()
            configurations.Show()
        Else
            MessageBox.Show("Você não tem os privilégios necessários para abrir a tela de configurações!", "Faça o login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            senha.Show()
        End If
    End Sub

    Private Sub textbox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' TextChanged is not raised when a frame arrives with exactly the text already shown, so
        ' repeated identical frames are not parsed again.
        If TextBox2.Text <> "" Then
            atualizapeso()
        End If
    End Sub

    ''' <summary>
    ''' Cuts the weight digits out of the raw frame, subtracts the tare, pads to tamanho digits and
    ''' inserts chardecimal. If any step throws, TextBox1 keeps its previous value.
    ''' </summary>
    Private Sub atualizapeso()
        Try
            ' Dots and commas in the frame are removed, so posinicial and tamanho count digit
            ' positions only.
            Dim motor1 As String = TextBox2.Text.Replace(",", "").Replace(".", "")
            ' Reads the frame left to right. For example, with charascii "+", posinicial 0,
            ' tamanho 6, casadecimal 3, chardecimal "," and tara 50, the frame "ST+001250kg"
            ' becomes "001250kg", then "001250", then 1250 - 50 = 1200, and TextBox1 shows
            ' "001,200".
            If sentido = "Esq >>> Dir" Then
                Dim motor2 As String
                Dim motor3 As String
                If charascii = "" Then
                    motor2 = motor1
                Else
                    Dim posicao As Integer = motor1.IndexOf(charascii)
                    ' The frame is cut from the first occurrence of charascii, and then every
                    ' occurrence of it is removed, so posinicial counts from just after the
                    ' marker.
                    Dim resultado1 As String = motor1.Substring(posicao).Trim
                    motor2 = resultado1.Replace(charascii, "")
                End If
                ' Throws when the frame is shorter than posinicial + tamanho, which silently drops
                ' short or partial frames.
                motor3 = motor2.Substring(posinicial, tamanho)
                Dim motor4 As Decimal = Convert.ToDecimal(motor3)
                Dim motor5 As Decimal
                motor5 = motor4 - tara
                Dim motor6 As String
                motor6 = Convert.ToString(motor5)
                ' Pads the digit count back to tamanho. Nonzero results get leading zeros with the
                ' minus kept in front, so -50 becomes "-000050". A result of zero is padded on the
                ' right, so "0" becomes "000000".
                While motor6.Replace("-", "").Length < tamanho
                    If motor5 = 0 Then
                        motor6 = motor6 & "0"
                    Else
                        motor6 = "0" & motor6
                        If motor6.Contains("-") Then
                            motor6 = motor6.Replace("-", "")
                            motor6 = "-" & motor6
                        End If
                    End If
                End While
                Dim motor7 As String
                ' For a negative value the minus sign takes one position, so the separator goes
                ' one place further: "-000050" with casadecimal 3 becomes "-000,050".
                If motor6 < 0 Then
                    motor7 = motor6.Insert(casadecimal + 1, chardecimal)
                Else
                    motor7 = motor6.Insert(casadecimal, chardecimal)
                End If
                TextBox1.Text = motor7
            ElseIf sentido = "Esq <<< Dir" Then
                Dim motor1reverso As String = StrReverse(motor1)
                Dim motor2 As String
                Dim motor3 As String
                If charascii = "" Then
                    motor2 = motor1reverso
                Else
                    ' On the reversed text this finds the last occurrence of charascii in the
                    ' original frame.
                    Dim posicao As Integer = motor1reverso.IndexOf(charascii)
                    Dim resultado1 As String = motor1reverso.Substring(posicao).Trim
                    motor2 = resultado1.Replace(charascii, "")
                End If
                motor3 = motor2.Substring(posinicial, tamanho)
                Dim motor3reverso As String = StrReverse(motor3)
                Dim motor4 As Decimal = Convert.ToDecimal(motor3reverso)
                Dim motor5 As Decimal
                motor5 = motor4 - tara
                Dim motor6 As String
                motor6 = Convert.ToString(motor5)
                While motor6.Replace("-", "").Length < tamanho
                    If motor5 = 0 Then
                        motor6 = motor6 & "0"
                    Else
                        motor6 = "0" & motor6
                        If motor6.Contains("-") Then
                            motor6 = motor6.Replace("-", "")
                            motor6 = "-" & motor6
                        End If
                    End If
                End While
                Dim motor7 As String
                If motor6 < 0 Then
                    motor7 = motor6.Insert(casadecimal + 1, chardecimal)
                Else
                    motor7 = motor6.Insert(casadecimal, chardecimal)
                End If
                TextBox1.Text = motor7
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs periodically to show port health and check for the quit command file. When the port is
    ''' open it keeps the Start and Pause buttons consistent with that state.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If serial.IsOpen() Then
            Button4.Enabled = False
            Button5.Enabled = True
            ' Clearing the flag each tick means "Serial OK" requires at least one reading per tick
            ' interval.
            If recebeu = True Then
                recebeu = False
                Label18.Text = "Serial OK"
                Label18.BackColor = Color.Lime
            Else
                Label18.Text = "Erro na Serial"
                ' While no readings arrive, the label alternates between two colours on every
                ' tick, so it blinks.
                If Label18.BackColor <> Color.Orchid Then
                    Label18.BackColor = Color.Orchid
                Else
                    Label18.BackColor = Color.Yellow
                End If
            End If
        Else
            Button4.Enabled = True
            Button5.Enabled = False
            ' A closed port, whether from a pause or a failed open, always leaves TextBox1 showing
            ' PARADO.
            TextBox1.Text = "PARADO"
        End If

        verificacmds()
    End Sub

    ''' <summary>
    ''' Another process can close the program by creating quit.cmds in the cmds folder; the check
    ''' happens on each Timer1 tick.
    ''' </summary>
    Private Sub verificacmds()
        Try
            If File.Exists(diretcmds & "quit.cmds") Then
                ' The file is deleted before exiting, so the next start does not exit at once.
                My.Computer.FileSystem.DeleteFile(diretcmds & "quit.cmds")
                Application.Exit()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current weight for the configured mode. The timer is stopped while it works, so a
    ''' slow file operation cannot overlap the next tick.
    ''' </summary>
    Private Sub timerfuncao_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerfuncao.Tick
        Dim tiravirgula As String = Convert.ToString(tara)
        ' Nothing is stored while there is no weight yet or capture is paused.
        If Me.TextBox1.Text <> "" And Me.TextBox1.Text <> "PARADO" Then
            If tipopesagem = "TXT_DINAMICO" Then
                timerfuncao.Stop()
                Try
                    ' Convert.ToDecimal uses the current culture, so changing "." to "," lets the
                    ' weight parse where comma is the decimal separator.
                    Dim pesoatual As Decimal = Convert.ToDecimal(TextBox1.Text.Replace(".", ","))
                    Dim pesominimum As Decimal = Convert.ToDecimal(pesominimo)
                    ' The dynamic timer starts only once per rise above pesominimo; dropping below
                    ' stops it and resets the latch, so the next rise starts it again.
                    If pesoatual >= pesominimum Then
                        If functimdinam = False Then
                            TimerDinamico.Start()
                            functimdinam = True
                        End If
                    Else
                        TimerDinamico.Stop()
                        functimdinam = False
                    End If
                Catch ex As Exception
                End Try
                Try
                    If File.Exists(caminho) Then
                        Dim linhas As New List(Of String)
                        ' Opening without append creates or empties the file, and the append below
                        ' then writes one line, so the file always holds only the latest net
                        ' weight.
                        Using swold As StreamWriter = New StreamWriter(caminho)
                            For Each linha As String In linhas
                                swold.WriteLine(linha)
                            Next
                        End Using
                        Dim streamwriter1 As StreamWriter
                        streamwriter1 = New StreamWriter(caminho, True)
                        streamwriter1.WriteLine(TextBox1.Text)
                        streamwriter1.Close()
                        streamwriter1.Dispose()
                    Else
                        Dim linhas As New List(Of String)
                        Using sw As StreamWriter = New StreamWriter(caminho)
                            For Each linha As String In linhas
                                sw.WriteLine(linha)
                                sw.Close()
                            Next
                        End Using
                        Dim streamwriter1 As StreamWriter
                        streamwriter1 = New StreamWriter(caminho, True)
                        streamwriter1.WriteLine(TextBox1.Text)
                        streamwriter1.Close()
                        streamwriter1.Dispose()
                    End If
                    timerfuncao.Start()
                Catch ex As Exception
                    timerfuncao.Stop()
                    ' Any failure writing the output file stops capture entirely, and the user
                    ' must choose a new destination in the settings.
                    MsgBox("O programa não conseguiu acessar o arquivo de saída de peso, por favor configure um novo destino!" & vbNewLine & ex.Message)
                    desligacaptura()
                End Try
            ElseIf tipopesagem = "ARQUIVAMENTO" Then
                timerfuncao.Stop()
                Dim criado As Boolean = False
                Try
                    If chardecimal <> "" Then
                        ' Pads the tare on the left with zeros to the digit count of the shown
                        ' weight, so the tare gets the same layout. With tara 50 and TextBox1
                        ' "001,200", "50" becomes "000050" and then "000,050".
                        While tiravirgula.Length < TextBox1.Text.Replace(chardecimal, "").Length
                            tiravirgula = "0" + tiravirgula
                        End While
                    End If
                    Dim pesotarareal As String = tiravirgula.Insert(casadecimal, chardecimal)
                    ' Readings that contain ERRO are not written.
                    If TextBox1.Text.Contains("ERRO") Then
                    Else
                        If Directory.Exists(caminho) Then
                            If Directory.Exists(caminho & ano & "\" & mes & "\") Then
                                If File.Exists(caminho & ano & "\" & mes & "\" & dia & ".txt") Then
                                    Using sw As StreamWriter = File.AppendText(caminho & ano & "\" & mes & "\" & dia & ".txt")
                                        ' Record layout: the time, "P- " and the weight, then "T-
                                        ' " and the tare, with no spaces between fields; for
                                        ' example "08:15:30P- 001,200T- 000,050". Button3_Click
                                        ' parses this exact layout back.
                                        sw.WriteLine(horas.Text & "P- " & TextBox1.Text & "T- " & pesotarareal)
                                        sw.Close()
                                        ' Trim before adding, so the three lists stay the same
                                        ' length and each row matches across them.
                                        While ListBox1.Items.Count > listamax
                                            ListBox1.Items.RemoveAt(0)
                                        End While
                                        While ListBox2.Items.Count > listamax
                                            ListBox2.Items.RemoveAt(0)
                                        End While
                                        While ListBox3.Items.Count > listamax
                                            ListBox3.Items.RemoveAt(0)
                                        End While
                                        ListBox1.Items.Add(horas.Text)
                                        ListBox2.Items.Add(TextBox1.Text)
                                        ListBox3.Items.Add(pesotarareal)
                                        Try
                                            Dim quantpesos As Integer = ListBox2.Items.Count
                                            Dim somapesos As Decimal = 0
                                            Dim mediapesos As Decimal = 0
                                            Dim pesolistado As String
                                            For Each pesolistado In ListBox2.Items
                                                ' The sum and average cover only the rows now in the
                                                ' list, not the whole day.
                                                somapesos = somapesos + Convert.ToDecimal(pesolistado.Replace(".", ","))
                                            Next
                                            mediapesos = somapesos / quantpesos
                                            Label17.Text = "Soma: " & FormatNumber(somapesos, 2) & "     " & "Média: " & FormatNumber(mediapesos, 2)
                                        Catch ex As Exception
                                        End Try
                                    End Using
                                Else
                                    ' When the day file is missing, this tick only creates it and
                                    ' the next tick writes the record. The same applies to missing
                                    ' folders below.
                                    Try
                                        Dim linhas As New List(Of String)
                                        Using sw As StreamWriter = New StreamWriter(caminho & ano & "\" & mes & "\" & dia & ".txt")
                                            For Each linha As String In linhas
                                                sw.WriteLine(linha)
                                                sw.Close()
                                            Next
                                        End Using
                                        criado = True
                                    Catch ex As Exception
                                        timerfuncao.Stop()
                                        MessageBox.Show("Não foi possível criar o arquivo referente ao dia de hoje!", "Erro ao criar arquivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        desligacaptura()
                                    End Try
                                End If
                            Else
                                Try
                                    Directory.CreateDirectory(caminho & ano & "\" & mes & "\")
                                    criado = True
                                Catch ex As Exception
                                    timerfuncao.Stop()
                                    MessageBox.Show("Não foi possível criar as pastas mensais e diárias dos registros de pesagem" & Environment.NewLine & "Uma sugestão é ir em Configurações e escolher uma pasta que não necessite de privilégios administrativos para criação/modificação/exclusão.", "Erro ao criar pasta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    desligacaptura()
                                End Try
                            End If
                        Else
                            Try
                                ' CreateDirectory also creates caminho and every missing parent on
                                ' the way to the month folder.
                                Directory.CreateDirectory(caminho & ano & "\" & mes & "\")
                                criado = True
                            Catch ex As Exception
                                timerfuncao.Stop()
                                MessageBox.Show("Não foi possível criar a pasta de Registros de Pesagem!" & Environment.NewLine & "Uma sugestão é ir em Configurações e escolher uma pasta que não necessite de privilégios administrativos para criação/modificação/exclusão.", "Erro ao criar pasta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                desligacaptura()
                            End Try
                        End If
                    End If
                    timerfuncao.Start()
                Catch ex As Exception
                    timerfuncao.Stop()
                    MessageBox.Show("Não foi possível ler o diretório de Registros de Pesagem!", "Erro ao ler o diretório", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    desligacaptura()
                End Try
                ' The Start above is undone here unless a folder or the day file was just created,
                ' so each rise above pesominimo gives at most one write.
                If criado = False Then timerfuncao.Stop()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' In ARQUIVAMENTO mode, starts one write per rise of the weight to pesominimo or above. The
    ''' latch blocks further starts until the weight falls below it again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            If tipopesagem = "ARQUIVAMENTO" Then
                ' Non-numeric text such as PARADO or an empty box throws here and is ignored, so
                ' it neither starts nor stops the timer.
                Dim pesoatual As Decimal = Convert.ToDecimal(TextBox1.Text.Replace(".", ","))
                Dim pesominimum As Decimal = Convert.ToDecimal(pesominimo)
                If pesoatual >= pesominimum Then
                    If novopeso = True Then
                        timerfuncao.Start()
                        novopeso = False
                    End If
                Else
                    timerfuncao.Stop()
                    novopeso = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists the stored records of one day between two times, with quantity, sum and average. The
    ''' file path is built the same way timerfuncao writes it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MaskedTextBox1.Text.Length < 10 Then
            MessageBox.Show("Escolha uma data corretamente", "Data inválida", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            RichTextBox2.Clear()
            ListBox4.Items.Clear()
            Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
        ElseIf MaskedTextBox2.Text.Length < 5 Then
            MessageBox.Show("Horário inicial inválido!", "Horário inicial inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            RichTextBox2.Clear()
            ListBox4.Items.Clear()
            Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
        ElseIf MaskedTextBox3.Text.Length < 5 Then
            MessageBox.Show("Horário final inválido!", "Horário final inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            RichTextBox2.Clear()
            ListBox4.Items.Clear()
            Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
        Else
            ' The date box holds dd/MM/yyyy. Removing the slashes and taking four characters gives
            ' ddMM, so its right two characters are the month, the first two of the box are the
            ' day, and the last four are the year.
            Dim DiaA As String = Strings.Left(MaskedTextBox1.Text.Replace("/", ""), 4)
            Dim DiaB As String = Strings.Left(MaskedTextBox1.Text, 2)
            Dim MesB As String = Strings.Right(DiaA, 2)
            Dim AnoB As String = Strings.Right(MaskedTextBox1.Text, 4)
            Dim HoraA As String = Strings.Left(MaskedTextBox2.Text, 2).Replace(":", "").Trim
            Dim HoraB As Decimal
            If HoraA = "" Then
                ' A blank start hour or minute means the day starts at 00:00; a blank end means
                ' 23:59.
                HoraB = "00"
            Else
                HoraB = Convert.ToDecimal(HoraA)
            End If
            Dim MinutoA As String = Strings.Right(MaskedTextBox2.Text, 2).Replace(":", "").Trim
            Dim MinutoB As Decimal
            If MinutoA = "" Then
                MinutoB = "00"
            Else
                MinutoB = Convert.ToDecimal(MinutoA)
            End If
            Dim Hora2A As String = Strings.Left(MaskedTextBox3.Text, 2).Replace(":", "").Trim
            Dim Hora2B As Decimal
            If Hora2A = "" Then
                Hora2B = "23"
            Else
                Hora2B = Convert.ToDecimal(Hora2A)
            End If
            Dim Minuto2A As String = Strings.Right(MaskedTextBox3.Text, 2).Replace(":", "").Trim
            Dim Minuto2B As Decimal
            If Minuto2A = "" Then
                Minuto2B = "59"
            Else
                Minuto2B = Convert.ToDecimal(Minuto2A)
            End If
            If File.Exists(caminho & AnoB & "\" & MesB & "\" & DiaB & ".txt") Then
                ' The hour and minute range checks run only when a file exists for the chosen
                ' date.
                If HoraB > 23 Then
                    MessageBox.Show("A hora inicial da pesquisa é inválida!", "Hora inicial inválida", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    RichTextBox2.Clear()
                    ListBox4.Items.Clear()
                    Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
                ElseIf MinutoB > 59 Then
                    MessageBox.Show("O minuto inicial da pesquisa é inválido!", "Minuto inicial inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    RichTextBox2.Clear()
                    ListBox4.Items.Clear()
                    Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
                ElseIf Hora2B > 23 Then
                    MessageBox.Show("A hora final da pesquisa é inválida!", "Hora final inválida", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    RichTextBox2.Clear()
                    ListBox4.Items.Clear()
                    Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
                ElseIf Minuto2B > 59 Then
                    MessageBox.Show("O minuto final da pesquisa é inválido!", "Minuto final inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    RichTextBox2.Clear()
                    ListBox4.Items.Clear()
                    Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
                Else
                    RichTextBox2.Clear()
                    ListBox4.Items.Clear()
                    Dim tempoA As Date = MaskedTextBox2.Text
                    ' Adding ":59" puts the end bound at the last second of the final minute, so
                    ' records inside that minute are included.
                    Dim tempoB As Date = MaskedTextBox3.Text & ":59"
                    Dim pesofinal As Decimal = 0
                    Dim pesoquant As Integer = 0
                    For Each lista4 As String In File.ReadAllLines(caminho & AnoB & "\" & MesB & "\" & DiaB & ".txt")
                        ' Each record starts with an eight-character time; a Date holding only a
                        ' time converts back to text as just that time, which the Replace below
                        ' relies on.
                        Dim pesohoralido As Date = Strings.Left(lista4, 8)
                        If pesohoralido >= tempoA And pesohoralido <= tempoB Then
                            Dim position2 As Integer = lista4.IndexOf("T- ")
                            ' Everything after "T- " is the tare. With "08:15:30P- 001,200T-
                            ' 000,050" this gives "000,050".
                            Dim resultado1 As String = lista4.Substring(position2).Replace("T- ", "").Replace("P- ", "").Trim
                            ' Removes the time, the tare part and "P- " to leave the weight, so
                            ' "08:15:30P- 001,200T- 000,050" gives "001,200".
                            Dim linhalist4 As String = lista4.Replace(pesohoralido, "").Replace("T- " & resultado1, "").Replace(".", ",").Replace("P- ", "").Trim
                            Try
                                ' A weight that does not parse is left out of the sum but is still
                                ' listed and counted below.
                                Dim pesoconvertlido As Decimal = Convert.ToDecimal(linhalist4)
                                pesofinal = pesofinal + pesoconvertlido
                            Catch ex As Exception
                            End Try
                            ' Padding shrinks as the weight grows, so the tare column lines up for
                            ' weights of 1 to 10 characters; longer ones get the smallest gap. An
                            ' empty weight is counted but not listed.
                            If linhalist4.Length = 0 Then
                            ElseIf linhalist4.Length = 1 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "            " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "                     " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 2 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "           " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "                    " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 3 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "          " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "                   " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 4 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "         " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "                  " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 5 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "        " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "                 " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 6 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "       " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "                " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 7 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "      " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "               " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 8 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "     " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "              " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 9 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "    " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "             " & resultado1 & Environment.NewLine)
                            ElseIf linhalist4.Length = 10 Then
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "   " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "            " & resultado1 & Environment.NewLine)
                            Else
                                ListBox4.Items.Add(pesohoralido & "    " & linhalist4 & "  " & resultado1)
                                RichTextBox2.AppendText(pesohoralido & "                " & linhalist4 & "           " & resultado1 & Environment.NewLine)
                            End If
                            pesoquant = pesoquant + 1
                        End If
                    Next
                    Dim pesomedia As Decimal
                    Try
                        ' With no matching records, Decimal division by zero throws; the message
                        ' is shown and the average stays 0.
                        pesomedia = pesofinal / pesoquant
                    Catch ex As Exception
                        MessageBox.Show("Não foram encontrados registros para a data pesquisada!", "Data sem registros", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
                    Label8.Text = "Quant: " & pesoquant & "     " & "Soma: " & FormatNumber(pesofinal, 2) & "     " & "Média: " & FormatNumber(pesomedia, 2)
                End If
            Else
                MessageBox.Show("Não foram encontrados registros para a data pesquisada!", "Data sem registros", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                RichTextBox2.Clear()
                ListBox4.Items.Clear()
                Label8.Text = "Quant: 0     " & "Soma: 0     " & "Média: 0"
            End If
        End If
    End Sub

    Private Sub TableLayoutPanel2_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel2.Paint

    End Sub

    ''' <summary>
    ''' Clicking either user-level label explains what each level may do.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        MessageBox.Show("USUÁRIO BASICO: Visualizar" & Environment.NewLine & Environment.NewLine & "USUÁRIO AVANCADO: Visualizar, parar e fechar programa" & Environment.NewLine & Environment.NewLine & "USUÁRIO MASTER: Visualizar, parar, fechar e configurar programa", "Níveis de usuário", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        MessageBox.Show("USUÁRIO BASICO: Visualizar" & Environment.NewLine & Environment.NewLine & "USUÁRIO AVANCADO: Visualizar, parar e fechar programa" & Environment.NewLine & Environment.NewLine & "USUÁRIO MASTER: Visualizar, parar, fechar e configurar programa", "Níveis de usuário", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Tells the user where to put a logo and which file names logotipo looks for.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MessageBox.Show("Para alterar esta imagem, coloque 01 (uma) imagem dentro da pasta: " & Environment.NewLine & Environment.NewLine & diretlogotipo & Environment.NewLine & Environment.NewLine & "O nome da imagem poderá ser: logo.jpg, logo.png ou logo.gif", "Alterar imagem", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MessageBox.Show("Software Freeware de Captura de Pesos" & Environment.NewLine & Environment.NewLine & "Autor: Ralvavia Caldarel" & Environment.NewLine & Environment.NewLine & Environment.NewLine & "Email de contato: contato@weighcapture.example" & Environment.NewLine & Environment.NewLine & "Website: http://www.weighcapture.example" & Environment.NewLine & Environment.NewLine & "Ano de Desenvolvimento: 2017", "Ralvavia Caldarel Developments", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        abrirsite()
    End Sub

    ''' <summary>
    ''' Opens the program's web address in the browser. Mono on Linux does not hand an address to
    ''' the browser by itself, so there it is given to xdg-open.
    ''' </summary>
    Private Sub abrirsite()
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", "http://www.weighcapture.example")
        Else
            Process.Start("http://www.weighcapture.example")
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+C copies the selected times, one per line. Nothing is copied when none are selected.
    ''' </summary>
    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown

        If e.Control AndAlso e.KeyCode = Keys.C Then

            Dim sb As New StringBuilder()

            For Each item In ListBox1.SelectedItems

                sb.AppendLine(item.ToString)

            Next

            If sb.Length > 0 Then

                Clipboard.SetText(sb.ToString)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Exports the query result shown now, so Button3 has to run first. The file is named after the
    ''' chosen date.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            fbd1.Description = "Selecione uma pasta para exportar os registros"
            fbd1.RootFolder = System.Environment.SpecialFolder.Desktop
            fbd1.ShowNewFolderButton = True
            If fbd1.ShowDialog = DialogResult.OK Then
                Dim dirfin As String = fbd1.SelectedPath
                ' Slashes are not allowed in file names, so the date's "/" become "-".
                Dim arqcomp As String = "\" & MaskedTextBox1.Text.Replace("/", "-") & ".txt"
                MsgBox(dirfin & arqcomp)
                Dim linhas As New List(Of String)
                ' Creates or empties the export file, so an earlier export for the same date is
                ' replaced.
                Using sw As StreamWriter = New StreamWriter(dirfin & arqcomp)
                    For Each linha As String In linhas
                        sw.WriteLine(linha)
                        sw.Close()
                    Next
                End Using
                Dim tostreamwriter As StreamWriter
                tostreamwriter = New StreamWriter(dirfin & arqcomp, True)
                ' A header first, then the RichTextBox2 lines with their padded columns, then the
                ' quantity, sum and average line.
                tostreamwriter.WriteLine("HORARIO                 PESO                  TARA" & Environment.NewLine)
                For Each linhafin As String In RichTextBox2.Lines
                    tostreamwriter.WriteLine(linhafin)
                Next
                tostreamwriter.WriteLine(Environment.NewLine & Label8.Text)
                tostreamwriter.Close()
                tostreamwriter.Dispose()
                MessageBox.Show("O arquivo foi exportado com sucesso!" & Environment.NewLine & Environment.NewLine & "Caso deseje abrir com o Excel, basta iniciar o Excel e no Menu Arquivo, clica na opção Abrir, seleciona na parte das extensões a opção Todos os Arquivos (*.*) e seleciona o arquivo correspondente." & Environment.NewLine & "Abrir o arquivo .txt, copiar o conteúdo e colar no Excel NÃO FUNCIONA!", "Exporado com sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Erro ao exportar arquivo, talvez a pasta selecionada necessita de autorização para gravação!", "Erro ao exportar!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' A one-shot timer: it stops itself, so one row is added TimerDinamico.Interval after the
    ''' weight first reaches pesominimo, holding the weight shown at that moment.
    ''' </summary>
    Private Sub TimerDinamico_Tick(sender As Object, e As EventArgs) Handles TimerDinamico.Tick
        TimerDinamico.Stop()
        While ListBox1.Items.Count > listamax
            ListBox1.Items.RemoveAt(0)
        End While
        While ListBox2.Items.Count > listamax
            ListBox2.Items.RemoveAt(0)
        End While
        While ListBox3.Items.Count > listamax
            ListBox3.Items.RemoveAt(0)
        End While
        Try
            ' Both parses only act as a gate: if the weight or pesominimo is not a number, no row
            ' is added.
            Dim pesoatual As Decimal = Convert.ToDecimal(TextBox1.Text.Replace(".", ","))
            Dim pesominimum As Decimal = Convert.ToDecimal(pesominimo)
            ListBox1.Items.Add(horas.Text)
            ListBox2.Items.Add(TextBox1.Text)
            ' The tare is added as its raw number, not padded the way the ARQUIVAMENTO records
            ' show it.
            ListBox3.Items.Add(tara)
        Catch ex As Exception
        End Try
        Try
            Dim quantpesos As Integer = ListBox2.Items.Count
            Dim pesostotal As Decimal = 0
            Dim mediapeso As Decimal = 0
            Dim pesolistado As String
            For Each pesolistado In ListBox2.Items
                pesostotal = pesostotal + Convert.ToDecimal(pesolistado.Replace(".", ","))
            Next
            mediapeso = pesostotal / quantpesos
            Label17.Text = "Soma: " & FormatNumber(pesostotal, 2) & "     " & "Média: " & FormatNumber(mediapeso, 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the weight on screen before anything sets TextBox1 to PARADO, then closes the port;
    ''' Button4 shows the saved value again.
    ''' </summary>
    Private Sub fechaserial()
        pesoantparada = TextBox1.Text
        portaaberta = False
        serial.Close()
        serial.Dispose()
    End Sub

    Private Sub RichTextBox2_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox2.TextChanged

    End Sub
End Class
