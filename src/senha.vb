Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Password dialog that raises the main form to BASICO, AVANCADO or MASTER access, and otherwise
''' checks a recovery code.
''' </summary>
Public Class senha

    ''' <summary>
    ''' These defaults can be replaced by verificakey. Button1_Click uppercases only the typed text,
    ''' so a stored value holding lowercase letters can never match.
    ''' </summary>
    Friend senhabasica As String = "@@ALFA#@"
    Friend senhaavancada As String = "@@BRAVO#@"
    Friend senhamaster As String = "@@CHARLIE#@"
    ''' <summary>
    ''' Each line of this file is one entry encrypted with Encrypt and Base64-encoded, which
    ''' verificakey decrypts.
    ''' </summary>
    Friend caminhosenha As String = Application.StartupPath() & "\rkd.dll"

    Private Sub senha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The main form's panel stays disabled while this dialog is open; Senha_Closing turns it
        ' back on.
        PesoDeBalanca.Form1.TableLayoutPanel1.Enabled = False

        Dim altura As Integer = My.Computer.Screen.Bounds.Height 'altura da resolução de tela atual
        Dim largura As Integer = My.Computer.Screen.Bounds.Width 'largura da resolução de tela atual
        ' Converting to Integer rounds the size. For example, on 1920x1080 the width is
        ' 1920-1476.9, which rounds to 443, and the height is 1080-864=216. The top edge then sits
        ' at 1080/2.5=432.
        Me.Size = New Size(largura - (largura / 1.3), altura - (altura / 1.25))
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, altura / 2.5)

        ' Font sizes follow screen width: 1920/100 gives 19.2 points for the text box and 1920/200
        ' gives 9.6 for the button.
        TextBox1.Font = New Font(TableLayoutPanel1.Font.Name, largura / 100)

        Button1.Font = New Font(TableLayoutPanel1.Font.Name, largura / 200)

        ' Stored passwords are loaded here, before any click can compare against them.
        verificakey()
    End Sub

    Private Sub Senha_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' While chgsenha is showing, the main panel is left disabled.
        If chgsenha.Visible = False Then PesoDeBalanca.Form1.TableLayoutPanel1.Enabled = True

        ' Only prosegrecsenha disables Button1, when it displays a recovery code, so this warning
        ' appears only in that state.
        If Button1.Enabled = False Then
            MessageBox.Show("Atenção, se você fechar o programa ou clicar novamente em Esqueceu a Senha? / Alterar Senha, será necessário um novo código de recuperação de senha", "Importante!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Decodes the Base64 text, decrypts it with RijndaelManaged's default CBC mode and PKCS7
    ''' padding, and reads the bytes as UTF-16. Bad Base64, a wrong key or broken padding throws.
    ''' </summary>
    Public Function Decrypt(ByVal encryptedText As String, ByVal key() As Byte, ByVal iv() As Byte) As String
        ' Declare a RijndaelManaged object
        ' Output the decrypted string
        Using rm As RijndaelManaged = New RijndaelManaged, decryptor As ICryptoTransform = rm.CreateDecryptor(key, iv)
            Dim encrypted As Byte() = Convert.FromBase64String(encryptedText)
            Return Encoding.Unicode.GetString(decryptor.TransformFinalBlock(encrypted, 0, encrypted.Length))
        End Using
    End Function

    ''' <summary>
    ''' Mirror of Decrypt: UTF-16 bytes are encrypted and Base64-encoded, so the same key and IV
    ''' round-trip the text.
    ''' </summary>
    Public Function Encrypt(ByVal plainText As String, ByVal key() As Byte, ByVal iv() As Byte) As String
        ' Declare a RijndaelManaged object
        ' Output the encrypted string
        Using rm As RijndaelManaged = New RijndaelManaged, encryptor As ICryptoTransform = rm.CreateEncryptor(key, iv)
            Dim plain As Byte() = Encoding.Unicode.GetBytes(plainText)
            Return Convert.ToBase64String(encryptor.TransformFinalBlock(plain, 0, plain.Length))
        End Using
    End Function

    ''' <summary>
    ''' The prefix before the first space picks which password a line replaces, and the text after
    ''' that space becomes the new value. Unknown prefixes are ignored. An exception ends the whole
    ''' loop silently: lines already applied stay, and the rest keep their defaults.
    ''' </summary>
    Private Sub verificakey()
        Try
            If File.Exists(caminhosenha) Then

                Dim extrassenhas() As String = File.ReadAllLines(caminhosenha)
                For Each extra As String In extrassenhas
                    ' Insira uma Senha KEY aqui, de exatamente 32 caracteres! Será sua senha para gerar um codigo de recuperação de senha
                    Dim senhakey As Byte() = New Byte(31) {}
                    Dim iv() As Byte = New Byte(15) {}

                    Dim linhadecifrada As String = Decrypt(extra, senhakey, iv)

                    If linhadecifrada.StartsWith("senhabasica-") Then

                        Dim posicao As Integer = linhadecifrada.IndexOf(" ")
                        ' Substring starts at the space itself, and Trim drops it. For example,
                        ' "senhabasica- ABC" yields "ABC".
                        senhabasica = linhadecifrada.Substring(posicao).Trim()

                    ElseIf linhadecifrada.StartsWith("senhaavancada-") Then

                        Dim posicao As Integer = linhadecifrada.IndexOf(" ")
                        senhaavancada = linhadecifrada.Substring(posicao).Trim()

                    ElseIf linhadecifrada.StartsWith("senhamaster-") Then

                        Dim posicao As Integer = linhadecifrada.IndexOf(" ")
                        senhamaster = linhadecifrada.Substring(posicao).Trim()

                    Else

                    End If

                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter anywhere on the form acts as a Button1 click and is consumed. Other keys take the
        ' normal path.
        Select Case keyData
            Case Keys.Enter
                ' PerformClick does nothing while Button1 is disabled, so Enter is inert once a
                ' recovery code is shown.
                Button1.PerformClick()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Levels are tested in the order basic, advanced, master, and the first match wins. Only
        ' the MASTER outcome leaves the main form's TextBox1 editable.
        If TextBox1.Text.ToUpper = senhabasica Then

            MessageBox.Show("Você está agora logado com USUÁRIO BASICO!", "USUÁRIO BASICO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PesoDeBalanca.Form1.Label6.Text = "BASICO"
            PesoDeBalanca.Form1.TextBox1.ReadOnly = True

        ElseIf TextBox1.Text.ToUpper = senhaavancada Then
            MessageBox.Show("Você está agora logado com USUÁRIO AVANCADO!", "USUÁRIO AVANCADO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PesoDeBalanca.Form1.Label6.Text = "AVANCADO"
            PesoDeBalanca.Form1.TextBox1.ReadOnly = True

        ElseIf TextBox1.Text.ToUpper = senhamaster Then

            MessageBox.Show("Você está agora logado com USUÁRIO MASTER!", "USUÁRIO MASTER", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PesoDeBalanca.Form1.Label6.Text = "MASTER"
            PesoDeBalanca.Form1.TextBox1.ReadOnly = False

        Else
            ' Any text that is not a level password is treated as a possible recovery reply.
            verificaredefinicao()
        End If
        ' The dialog closes after every outcome, including a wrong password.
        Me.Close()
    End Sub

    Private Sub verificaredefinicao()
        Try
            ' This reverses the digit-to-letter mapping used in prosegrecsenha. Replace is
            ' case-sensitive, so only uppercase letters convert back.
            Dim senhadigitada As String = TextBox1.Text.Replace("T", "0").Replace("K", "1").Replace("X", "2").Replace("C", "3").Replace("W", "4").Replace("Z", "5").Replace("V", "6").Replace("Y", "7").Replace("H", "8").Replace("Q", "9")

            ' The expected reply is twice the shown code, not the code itself. For example, a code
            ' of 1234567 requires 2469134, typed either as digits or as the matching letters.
            If PesoDeBalanca.Form1.numerrecdobro = senhadigitada Then

                MessageBox.Show("Você utilizou a redefinição de senha, agora você está logado como USUÁRIO MASTER e pode visualizar e alterar as senhas normalmente", "Método de redefinição de senhas", MessageBoxButtons.OK, MessageBoxIcon.Information)
                PesoDeBalanca.Form1.Label6.Text = "MASTER"
                PesoDeBalanca.Form1.TextBox1.ReadOnly = False

                ' chgsenha opens, and Button1_Click then closes this dialog.
                chgsenha.Show()

            Else : MessageBox.Show("Senha incorreta, por favor, tente novamente!", "Senha incorreta", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' If a code already exists and the user is not MASTER, confirm first, because a new code
        ' overwrites numerrec and numerrecdobro and the old reply stops working.
        If PesoDeBalanca.Form1.recsenhagerada = True And PesoDeBalanca.Form1.Label6.Text <> "MASTER" Then
            Dim linkclick As Integer = MessageBox.Show("Você já solicitou um código para a recuperação de senha, se você prosseguir será gerado um novo código e será necessária outra senha de recuperação. Deseja prosseguir?", "Atenção!", MessageBoxButtons.YesNo)
            If linkclick = DialogResult.No Then

            ElseIf linkclick = DialogResult.Yes Then
                prosegrecsenha()
            End If
        Else : prosegrecsenha()
        End If

    End Sub
    Private Sub prosegrecsenha()
        ' A MASTER user goes straight to chgsenha. Otherwise the user is asked, and a code is
        ' generated only on No.
        If PesoDeBalanca.Form1.Label6.Text = "MASTER" Then

            chgsenha.Show()
            Me.Close()
        Else
            Dim resp As Integer = MessageBox.Show("Você se lembra da Senha de USUÁRIO MASTER?", "Senha de USUÁRIO MASTER", MessageBoxButtons.YesNo)

            If resp = DialogResult.No Then

                ' The code is shown in clear, read-only text, and Button1 and the link are
                ' disabled so this state cannot be left from the form.
                TextBox1.PasswordChar = ""
                TextBox1.ReadOnly = True
                MessageBox.Show("Copie o código que será mostrado a seguir e use no Redefinidor de Senhas.", "Código de Redefinição de senha", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Text = "Use o Código no Redefinidor de Senhas"
                Button1.Enabled = False
                LinkLabel1.Hide()

                Dim bytesaleatorios(3) As Byte
                Using rng As New RNGCryptoServiceProvider
                    rng.GetBytes(bytesaleatorios)
                End Using
                ' Four random bytes form a UInt32. Mod 3999999 gives 0 to 3999998, so the code
                ' always has seven digits, from 1000000 to 4999998. Its double, from 2000000 to
                ' 9999996, is the value verificaredefinicao accepts.
                PesoDeBalanca.Form1.numerrec = 1000000 + CLng(BitConverter.ToUInt32(bytesaleatorios, 0) Mod 3999999UI)
                PesoDeBalanca.Form1.numerrecdobro = PesoDeBalanca.Form1.numerrec * 2
                PesoDeBalanca.Form1.recsenhagerada = True

                ' Each digit is displayed as a fixed letter, which verificaredefinicao maps back.
                TextBox1.Text = PesoDeBalanca.Form1.numerrec.Replace("0", "T").Replace("1", "K").Replace("2", "X").Replace("3", "C").Replace("4", "W").Replace("5", "Z").Replace("6", "V").Replace("7", "Y").Replace("8", "H").Replace("9", "Q")

            ElseIf resp = DialogResult.Yes Then
                MessageBox.Show("Então, por favor, faça o login como USUÁRIO MASTER antes de clicar na opção Esqueceu a Senha? / Alterar Senha!", "Faça o login", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

            End If
        End If
    End Sub

End Class
