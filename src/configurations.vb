' Lets the user set up how a scale's serial output is read and where weights are sent, previews
' the parsed weight live, and saves everything to config.ini. Load applies defaults, then
' verificaconfsalvas overlays saved values, and only then sets loaded. Once Iniciar opens the
' port, DataReceived reads text on a background thread and UpdateTextbox marshals it into
' TextBox7. While pegavalue is True that text is copied into RichTextBox1, whose change runs
' atualizapeso. The position, size, decimal and tare buttons all change shared fields and rerun
' atualizapeso, and Button2 writes those fields back in the order the reader expects.
Imports System.IO
Imports System.IO.Ports

Partial Public Class configurations
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Declared WithEvents so DataReceived can be handled; SerialPort raises that event on a
    ''' secondary thread, which is why UpdateTextbox must marshal to the UI thread.
    ''' </summary>
    Private WithEvents serial As SerialPort

    ''' <summary>
    ''' Matches UpdateTextbox's signature so the method can re-invoke itself through Control.Invoke.
    ''' </summary>
    Delegate Sub UpdateTextboxDelegate(ByVal myText As String)
    ''' <summary>
    ''' Either "Line" (ReadLine) or "Existing" (ReadExisting); set at Load, by the "metodo-" line of
    ''' the file and by ComboBox11.
    ''' </summary>
    Dim metodo As String
    ' The same file that Form1 reads: config.ini beside the executable.
    Dim arquivocfg As String = Application.StartupPath & "\config.ini"
    ''' <summary>
    ''' Index of the first digit in the sample after reversal and marker removal; for "Esq
    ''' &lt;&lt;&lt; Dir" it counts from the right end.
    ''' </summary>
    Dim posinicial As Integer = 0
    ''' <summary>
    ''' Count of digits before chardecimal is inserted in the shown number.
    ''' </summary>
    Dim casadecimal As Integer = 4
    ''' <summary>
    ''' Count of characters taken from the sample as the number.
    ''' </summary>
    Dim tamanho As Integer = 6
    ''' <summary>
    ''' Subtracted from the raw number in atualizapeso; set from the file or by Button13.
    ''' </summary>
    Dim tara As Decimal = 0
    Dim sentido As String = "Esq >>> Dir"
    Dim chardecimal As String = ","
    Dim unmedida As String = "kg"
    ''' <summary>
    ''' Folder chosen in FolderBrowserDialog1; joined with nomearquivo or "Registros_de_Peso" to
    ''' build TextBox1.
    ''' </summary>
    Dim pasta As String
    ''' <summary>
    ''' Holds "\" &amp; name &amp; ".txt", so it can be appended straight after pasta.
    ''' </summary>
    Dim nomearquivo As String
    ''' <summary>
    ''' True once Load has applied the saved settings, so that a later change of type re-labels
    ''' the path.
    ''' </summary>
    Dim loaded As Boolean = False
    ''' <summary>
    ''' While True the sample in RichTextBox1 follows each reading; placing the number holds it.
    ''' </summary>
    Dim pegavalue As Boolean = False
    ''' <summary>
    ''' The slice of the sample that atualizapeso last read as the number.
    ''' </summary>
    Dim consideraveltamanho As String = ""

    Private Sub configurations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The main form's panel stays disabled while this screen is open; Closing re-enables it.
        Form1.TableLayoutPanel1.Enabled = False

        Dim screenheight As Integer = My.Computer.Screen.Bounds.Height
        Dim screenwidth As Integer = My.Computer.Screen.Bounds.Width
        ' Example: a 1920x1080 screen gives 1920-768 = 1152 wide and 1080-154.3, about 926, high.
        Me.Size = New System.Drawing.Size(screenwidth - (screenwidth / 2.5), screenheight - (screenheight / 7))
        ' Fonts scale with screen width; at 1920 px this is about 10.7 points, and the /100 fields
        ' get 19.2.
        TableLayoutPanel1.Font = New Font(TableLayoutPanel1.Font.Name, screenwidth / 180)
        TextBox2.Font = New Font(TextBox2.Font.Name, screenwidth / 100)
        TextBox6.Font = New Font(TextBox6.Font.Name, screenwidth / 100)
        RichTextBox1.Font = New Font(RichTextBox1.Font.Name, screenwidth / 100)
        TextBox4.Font = New Font(TextBox4.Font.Name, screenwidth / 120)
        TextBox3.Font = New Font(TextBox3.Font.Name, screenwidth / 100)
        ' Centers the form horizontally in the primary working area, 10 px from the top.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, 10)


        ' Only ports present right now are listed; a saved port that is absent is still placed as
        ' text by verificaconfsalvas.
        Dim Portas As String() = SerialPort.GetPortNames()
        Dim Porta As String
        For Each Porta In Portas
            ComboBox2.Items.Add(Porta)
        Next Porta

        ' These selections raise SelectedIndexChanged, but loaded is still False, so verificatipo
        ' leaves TextBox1 alone.
        ComboBox1.SelectedIndex = 1
        ComboBox3.SelectedIndex = 5
        ComboBox4.SelectedIndex = 3
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedIndex = 0
        ComboBox7.SelectedIndex = 0
        ComboBox8.SelectedIndex = 8
        ComboBox9.SelectedIndex = 2
        ComboBox10.SelectedIndex = 0
        ComboBox11.SelectedIndex = 0

        metodo = "Line"

        Label14.Text = "Posição Início: " & posinicial
        Label15.Text = "Decimal: " & casadecimal
        Label16.Text = "Tara: " & tara
        Label18.Text = "Tamanho: " & tamanho
        Label19.Text = "Sentido: " & sentido
        TextBox4.Text = chardecimal
        TextBox6.Text = unmedida

        ' Marker controls stay hidden until ComboBox10 selects "Caractere ASCII". ComboBox9 and
        ' Label11 stay hidden until a type other than TXT_DINAMICO is read.
        Label20.Hide()
        TextBox3.Hide()
        Button16.Hide()
        ComboBox9.Hide()
        Label11.Hide()

        ' Runs after the defaults so saved values win. Setting ComboBox1.Text inside it cannot
        ' overwrite the saved path, because loaded is False until the end of Load.
        verificaconfsalvas()

        ' Bounds ReadLine at 1.5 s when no line ending arrives; the timeout exception is swallowed
        ' in DataReceived.
        serial.ReadTimeout = 1500

        ' First preview from the loaded settings. With an empty sample the slicing throws, and
        ' TextBox2 is left as it was.
        atualizapeso()
        ' From here on a change of type or file name rebuilds TextBox1.
        loaded = True

    End Sub


    ''' <summary>
    ''' Runs off the UI thread. Read failures, such as a ReadLine timeout, are swallowed, so that
    ''' burst of data is simply not shown.
    ''' </summary>
    Private Sub serial_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles serial.DataReceived
        ' ReadLine returns up to the port's NewLine, and any remainder waits for a later event.
        If metodo = "Line" Then
            Try
                Dim data As String = serial.ReadLine()
                UpdateTextbox(data)
            Catch ex As Exception
            End Try
        End If

        If metodo = "Existing" Then
            Try
                Dim data As String = serial.ReadExisting()
                UpdateTextbox(data)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Called first from the serial thread, where InvokeRequired is True, so it re-invokes itself
    ''' on the UI thread; on that second call it sets the text directly. Invoke blocks the serial
    ''' thread until the UI has run it.
    ''' </summary>
    Private Sub UpdateTextbox(ByVal myText As String)
        If metodo = "Line" Then
            Try
                If (TextBox7.InvokeRequired) Then
                    Dim d As UpdateTextboxDelegate = New UpdateTextboxDelegate(AddressOf UpdateTextbox)
                    TextBox7.Invoke(d, New Object() {myText})
                Else
                    ' Setting Text raises TextBox7_TextChanged, which feeds RichTextBox1 while
                    ' pegavalue is True.
                    TextBox7.Text = myText
                End If
            Catch ex As Exception
            End Try
        End If

        If metodo = "Existing" Then
            Try
                If (TextBox7.InvokeRequired) Then
                    ' Same self-call as the Line branch, wrapped in a SetTextCallback and invoked
                    ' through the form instead of the text box.
                    Dim d As New SetTextCallback(AddressOf UpdateTextbox)
                    Me.Invoke(d, New Object() {myText})
                Else
                    TextBox7.Text = myText
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each line is tested against every key. The value is whatever follows the first space,
    ''' trimmed: "tamanho- 6" gives IndexOf 8, Substring " 6" and then "6". A line with no space
    ''' gives IndexOf -1, and Substring(-1) throws. Each key has its own Try, so a bad line affects
    ''' only its own setting.
    ''' </summary>
    Sub verificaconfsalvas()
        If File.Exists(arquivocfg) Then
            For Each line In File.ReadAllLines(arquivocfg)


                Try
                    If line.StartsWith("tipo-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox1.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("caminho-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        TextBox1.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("tempofuncao-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox8.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    ' Depends on ComboBox1.Text as already read; "tipo-" is the first line Button2
                    ' writes, so the type is known by now. The Show calls run on every line, not
                    ' only the "tempohistorico-" one.
                    If ComboBox1.Text <> "TXT_DINAMICO" Then
                        ComboBox9.Show()
                        Label11.Show()
                        If line.StartsWith("tempohistorico-") Then
                            Dim s As Integer = line.IndexOf(" ")
                            ComboBox9.Text = line.Substring(s).Trim
                        End If
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("serialport-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox2.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("serialspeed-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox3.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("serialdatabits-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox4.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("serialparity-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox5.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("serialstopbits-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox6.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("serialhandshake-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox7.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("metodo-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox11.Text = line.Substring(s).Trim
                        ' metodo is set here as well as through ComboBox11's handler, so reading
                        ' follows the file even if the text does not change the selected index.
                        metodo = ComboBox11.Text
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("iniciostring-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ComboBox10.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try

                Try
                    ' The marker is read only if "iniciostring-" came earlier in the file, which
                    ' Button2's order ensures.
                    If ComboBox10.Text = "Caractere ASCII" Then
                        TextBox3.Show()
                        Button16.Show()
                        If line.StartsWith("charascii-") Then
                            Dim s As Integer = line.IndexOf(" ")
                            TextBox3.Text = line.Substring(s).Trim
                        End If
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("posinicial-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ' The text converts implicitly to Integer; a non-numeric value throws and
                        ' the default of 0 stays.
                        posinicial = line.Substring(s).Trim
                        Label14.Text = "Posição Início: " & posinicial
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("casadecimal-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        casadecimal = line.Substring(s).Trim
                        Label15.Text = "Decimal: " & casadecimal
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("tamanho-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        tamanho = line.Substring(s).Trim
                        Label18.Text = "Tamanho: " & tamanho
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("sentido-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        sentido = line.Substring(s).Trim
                        Label19.Text = "Sentido: " & sentido
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("chardecimal-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        chardecimal = line.Substring(s).Trim
                        TextBox4.Text = chardecimal
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("unmedida-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        unmedida = line.Substring(s).Trim
                        TextBox6.Text = unmedida
                    End If
                Catch ex As Exception
                End Try

                Try
                    If line.StartsWith("pesominimo-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        TextBox5.Text = line.Substring(s).Trim
                    End If
                Catch ex As Exception
                End Try


                Try
                    If line.StartsWith("tara-") Then
                        Dim s As Integer = line.IndexOf(" ")
                        ' Relies on tamanho, casadecimal and chardecimal already read; Button2
                        ' writes them before "tara-".
                        tara = line.Substring(s).Trim
                        Dim str = Convert.ToString(tara)
                        If chardecimal <> "" Then
                            ' Pads the tare to tamanho digits before inserting the separator.
                            ' Example: tara 120, tamanho 6, casadecimal 4, "," gives "000120" and
                            ' then "0001,20".
                            While str.Length < tamanho
                                str = "0" & str
                            End While
                        End If
                        ' If casadecimal exceeds the string length, Insert throws and Label16
                        ' keeps the text set at Load.
                        Dim dStr As String = str.Insert(casadecimal, chardecimal)
                        Label16.Text = "Tara: " & dStr
                    End If
                Catch ex As Exception
                End Try


            Next
        End If
    End Sub

    ''' <summary>
    ''' Closing is refused while the port is open. Otherwise the main panel is unlocked and the port
    ''' closed.
    ''' </summary>
    Private Sub configurations_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If serial.IsOpen Then
            MessageBox.Show("Pare a Porta Serial antes de sair!", "Pare a Porta Serial!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        Else
            Form1.TableLayoutPanel1.Enabled = True
            fechaserial()
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        verificatipo()
    End Sub

    ''' <summary>
    ''' Resets pasta, so changing the type drops any folder picked before. Before loaded it does
    ''' nothing, so the saved TextBox1 path survives Load.
    ''' </summary>
    Sub verificatipo()
        pasta = "DEFINA O DIRETÓRIO"
        If loaded = True Then
            If ComboBox1.Text = "TXT_DINAMICO" Then
                tipotxtdinamico()
            ElseIf ComboBox1.Text = "ARQUIVAMENTO" Then
                tipoarquivamento()
            End If
        End If
    End Sub

    Sub tipotxtdinamico()
        Label2.Text = "Local do Arquivo .txt para onde será enviado o valor da pesagem mostrado"
        Label10.Text = "Frequência de Escrita no Arquivo .txt"
        Label11.Hide()
        ComboBox9.Hide()
        filename.Show()
        ' Example: pasta "C:\" and nomearquivo "\peso.txt" give "C:\\peso.txt", which the Replace
        ' turns into "C:\peso.txt".
        TextBox1.Text = pasta & nomearquivo
        TextBox1.Text = TextBox1.Text.Replace("\\", "\")
    End Sub

    Sub tipoarquivamento()
        Label2.Text = "Local onde serão criadas as pastas para registrar o histórico de pesagens"
        Label10.Text = "Tempo antes de Capturar o Peso"
        Label11.Show()
        ComboBox9.Show()
        ' Opens the folder browser at once. If it is cancelled, pasta keeps the placeholder text
        ' set by verificatipo, and that text goes into the path.
        Button1.PerformClick()
        TextBox1.Text = (pasta & "\" & "Registros_de_Peso" & "\")
        TextBox1.Text = TextBox1.Text.Replace("\\", "\")
    End Sub

    ''' <summary>
    ''' Shifts the slice one character to the left of the shown sample. For "Esq &lt;&lt;&lt; Dir"
    ''' the index counts from the right, so it grows; for "Esq &gt;&gt;&gt; Dir" it shrinks,
    ''' stopping at 0.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Freezes the sample, so the adjustment applies to a stable reading.
        pegavalue = False
        If sentido = "Esq <<< Dir" Then
            If RichTextBox1.Text <> "" Then
                Try
                    ' Stops when the slice would pass the far end. Example: sample length 10,
                    ' slice length 6, posinicial 3 gives 9 < 10, so it moves to 4; at 4, 10 < 10
                    ' is false, so it stays.
                    If consideraveltamanho.Length + posinicial < RichTextBox1.Text.Length Then
                        posinicial = posinicial + 1
                        Label14.Text = "Posição Início: " & posinicial
                    End If
                Catch
                End Try
            Else
                ' With no sample there is nothing to bound against, so the index just grows.
                posinicial = posinicial + 1
                Label14.Text = "Posição Início: " & posinicial
            End If
        ElseIf sentido = "Esq >>> Dir" Then
            If posinicial > 0 Then
                posinicial = posinicial - 1
                Label14.Text = "Posição Início: " & posinicial
            End If
        End If
        atualizapeso()
    End Sub

    ''' <summary>
    ''' The weight preview: the same slicing as Form1.atualizapeso, applied to the sample in
    ''' RichTextBox1, with the character of TextBox3 as marker when ComboBox10 is "Caractere ASCII".
    ''' The slice is kept in consideraveltamanho and the net weight is shown in TextBox2.
    ''' </summary>
    Sub atualizapeso()
        ' Example: sample "P 012.345kg", "Esq >>> Dir", posinicial 2, tamanho 6, tara 0,
        ' casadecimal 3, ",". Dropping "." gives "P 012345kg", and the slice "012345" becomes
        ' 12345, padded to "012345" and shown as "012,345". Any failure (a short sample, a missing
        ' marker giving Substring(-1), a non-numeric slice) leaves TextBox2 unchanged.
        Try
            Dim charascii As String = ""
            If ComboBox10.Text = "Caractere ASCII" Then charascii = TextBox3.Text
            ' Commas and dots are removed before slicing, so posinicial and tamanho count only the
            ' remaining characters.
            Dim motor1 As String = RichTextBox1.Text.Replace(",", "").Replace(".", "")
            If sentido = "Esq <<< Dir" Then motor1 = StrReverse(motor1)
            ' Drops everything before the first marker, trims, then removes every marker; in
            ' reverse mode the search runs on the reversed text.
            If charascii <> "" Then motor1 = motor1.Substring(motor1.IndexOf(charascii)).Trim.Replace(charascii, "")
            Dim motor3 As String = motor1.Substring(posinicial, tamanho)
            ' Reverses the slice back so the digits read in their original order for conversion.
            If sentido = "Esq <<< Dir" Then motor3 = StrReverse(motor3)
            ' Stored before conversion, so even a non-numeric slice updates what Button6, Button7
            ' and Button13 see.
            consideraveltamanho = motor3
            Dim motor5 As Decimal = Convert.ToDecimal(motor3) - tara
            Dim motor6 As String = Convert.ToString(motor5)
            ' Pads to tamanho digits not counting the sign. Example: 12345-20000 = -7655 becomes
            ' "-07655" and then "-007655".
            While motor6.Replace("-", "").Length < tamanho
                ' A zero result is padded on the right, so 0 with tamanho 6 becomes "000000".
                If motor5 = 0 Then
                    motor6 = motor6 & "0"
                Else
                    motor6 = "0" & motor6.Replace("-", "")
                    If motor5 < 0 Then motor6 = "-" & motor6
                End If
            End While
            If motor5 < 0 Then
                ' The +1 skips the minus sign: "-007655" with casadecimal 3 becomes "-007,655".
                TextBox2.Text = motor6.Insert(casadecimal + 1, chardecimal)
            Else
                TextBox2.Text = motor6.Insert(casadecimal, chardecimal)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub fechaserial()
        serial.Close()
    End Sub

    ''' <summary>
    ''' Iniciar: opens this screen's port with the settings on screen, matched as Form1.ligacaptura
    ''' matches them. The sample then follows the reading.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Any failure while configuring or opening reaches the Catch, which reports it and closes
        ' the port.
        Try
            serial.PortName = ComboBox2.Text
            serial.BaudRate = Convert.ToInt32(ComboBox3.Text)
            serial.DataBits = Convert.ToInt32(ComboBox4.Text)
            ' Parity and Handshake are parsed by enum member name, so the combo text must match a
            ' member name exactly or Parse throws.
            serial.Parity = [Enum].Parse(GetType(Parity), ComboBox5.Text)
            ' Stop bits are mapped by hand because "1,5" is not an enum name; other text keeps the
            ' port's previous StopBits.
            If ComboBox6.Text = "1" Then
                serial.StopBits = StopBits.One
            ElseIf ComboBox6.Text = "1,5" Then
                serial.StopBits = StopBits.OnePointFive
            ElseIf ComboBox6.Text = "2" Then
                serial.StopBits = StopBits.Two
            ElseIf ComboBox6.Text = "None" Then
                serial.StopBits = StopBits.None
            End If
            serial.Handshake = [Enum].Parse(GetType(Handshake), ComboBox7.Text)
            serial.Open()
            ' Lets the sample follow incoming readings again.
            pegavalue = True
        Catch ex As Exception
            MsgBox("Não foi possível abrir a Porta Serial!" & vbNewLine & ex.Message)
            fechaserial()
        End Try
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        fechaserial()
    End Sub

    ''' <summary>
    ''' On each tick the Iniciar and Parar buttons follow the port's actual state, including after a
    ''' failed open.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Button14.Enabled = Not serial.IsOpen
        Button15.Enabled = serial.IsOpen
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        metodo = ComboBox11.Text
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        If ComboBox10.Text = "Caractere ASCII" Then
            Label20.Show()
            TextBox3.Show()
            Button16.Show()
        Else
            Label20.Hide()
            TextBox3.Hide()
            Button16.Hide()
        End If
        ' Turning the marker on or off changes where the slice starts, so the preview is redone.
        atualizapeso()
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' The only path from the serial reading to the sample. With pegavalue False the sample
        ' holds still for clicking and adjusting.
        If pegavalue = True Then RichTextBox1.Text = TextBox7.Text
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        ' Every sample change, whether serial or typed, updates the preview.
        atualizapeso()
    End Sub

    ''' <summary>
    ''' Places posinicial at the clicked character, counted from the right for "Esq <<< Dir" and
    ''' after the ASCII marker when there is one, and holds the sample.
    ''' </summary>
    Private Sub RichTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click
        pegavalue = False
        Dim amostra As String = RichTextBox1.Text
        ' Example: sample "ABC123456" in reverse mode, click at 6 gives 9-6-1 = 2, the same
        ' character in the reversed text.
        Dim posicao As Integer = RichTextBox1.SelectionStart
        If sentido = "Esq <<< Dir" Then
            amostra = StrReverse(amostra)
            posicao = amostra.Length - posicao - 1
        End If
        If ComboBox10.Text = "Caractere ASCII" And TextBox3.Text <> "" Then
            Dim marcador As Integer = amostra.IndexOf(TextBox3.Text)
            ' Converts to an index after the marker cut: "=123456" with the marker at 0 and a
            ' click at 3 gives 2, which is "3" in "123456", the clicked character.
            If marcador >= 0 And marcador < posicao Then posicao = posicao - marcador - 1
        End If
        ' A click before the marker leaves a negative position; it is ignored and posinicial
        ' stays.
        If posicao >= 0 Then posinicial = posicao
        Label14.Text = "Posição Início: " & posinicial
        atualizapeso()
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' The separator applies to the preview at once; it reaches the file only on Button2.
        chardecimal = TextBox4.Text
        atualizapeso()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Applies the marker typed in TextBox3 to the preview.
        atualizapeso()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A cancelled dialog keeps the previous pasta.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then pasta = FolderBrowserDialog1.SelectedPath
        If ComboBox1.Text = "TXT_DINAMICO" Then
            tipotxtdinamico()
        Else
            TextBox1.Text = (pasta & "\" & "Registros_de_Peso" & "\").Replace("\\", "\")
        End If
    End Sub

    Private Sub filename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filename.TextChanged
        ' Built with a leading "\" so tipotxtdinamico can append it straight to pasta.
        nomearquivo = "\" & filename.Text & ".txt"
        ' Gated by loaded, so filling filename during Load does not replace the saved path.
        If loaded = True AndAlso ComboBox1.Text = "TXT_DINAMICO" Then tipotxtdinamico()
    End Sub

    ''' <summary>
    ''' Moves the start of the number the other way from Button6.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        pegavalue = False
        If sentido = "Esq >>> Dir" Then
            ' Same far-end bound as Button6, here for the forward direction; with an empty sample
            ' the index grows freely.
            If RichTextBox1.Text = "" Or consideraveltamanho.Length + posinicial < RichTextBox1.Text.Length Then
                posinicial = posinicial + 1
            End If
        ElseIf posinicial > 0 Then
            posinicial = posinicial - 1
        End If
        Label14.Text = "Posição Início: " & posinicial
        atualizapeso()
    End Sub

    ''' <summary>
    ''' Tamanho + and -, Decimal + and -, the switch of sentido, and the current number as tara.
    ''' </summary>
    Private Sub ajustes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click
        ' One handler for all six buttons; sender selects the action, and the labels and preview
        ' are refreshed afterwards.
        pegavalue = False
        If sender Is Button8 Then
            tamanho = tamanho + 1
        ElseIf sender Is Button9 And tamanho > 1 Then
            tamanho = tamanho - 1
        ElseIf sender Is Button10 And casadecimal < tamanho Then
            casadecimal = casadecimal + 1
        ElseIf sender Is Button11 And casadecimal > 0 Then
            casadecimal = casadecimal - 1
        ElseIf sender Is Button12 Then
            If sentido = "Esq >>> Dir" Then sentido = "Esq <<< Dir" Else sentido = "Esq >>> Dir"
        ElseIf sender Is Button13 And consideraveltamanho <> "" Then
            tara = Convert.ToDecimal(consideraveltamanho)
        End If
        Label15.Text = "Decimal: " & casadecimal
        ' The tare is shown unpadded here, unlike the padded form verificaconfsalvas builds.
        Label16.Text = "Tara: " & tara
        Label18.Text = "Tamanho: " & tamanho
        Label19.Text = "Sentido: " & sentido
        atualizapeso()
    End Sub

    ''' <summary>
    ''' Writes config.ini, one "key- value" line each, in the order that verificaconfsalvas reads
    ''' them.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Saved blank when the marker is off, so a stale marker is not written.
        Dim charascii As String = ""
        If ComboBox10.Text = "Caractere ASCII" Then charascii = TextBox3.Text
        Try
            ' Replaces the whole file. The space after each "-" is what verificaconfsalvas finds
            ' with IndexOf. metodo is written from the field, not from ComboBox11.
            File.WriteAllLines(arquivocfg, New String() {"tipo- " & ComboBox1.Text, "caminho- " & TextBox1.Text, "tempofuncao- " & ComboBox8.Text, "tempohistorico- " & ComboBox9.Text, "serialport- " & ComboBox2.Text, "serialspeed- " & ComboBox3.Text, "serialdatabits- " & ComboBox4.Text, "serialparity- " & ComboBox5.Text, "serialstopbits- " & ComboBox6.Text, "serialhandshake- " & ComboBox7.Text, "metodo- " & metodo, "iniciostring- " & ComboBox10.Text, "charascii- " & charascii, "posinicial- " & posinicial, "casadecimal- " & casadecimal, "tamanho- " & tamanho, "sentido- " & sentido, "chardecimal- " & chardecimal, "unmedida- " & TextBox6.Text, "pesominimo- " & TextBox5.Text, "tara- " & tara})
            MessageBox.Show("As configurações foram salvas!", "Configurações salvas", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Não foi possível salvar as configurações!" & Environment.NewLine & Environment.NewLine & arquivocfg, "Erro ao salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Key filters of the entry fields: a 0 from teclaspermitidas drops the key.
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If chrdecimal(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If somentenumerosevirg(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If somenteletras(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub filename_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles filename.KeyPress
        If chrpermitidos(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' One filter shared by ComboBox8 and ComboBox9.
    ''' </summary>
    Private Sub ComboBox8_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox8.KeyPress, ComboBox9.KeyPress
        If somentenumeros(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

End Class
