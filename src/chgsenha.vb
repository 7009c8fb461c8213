Public Class chgsenha

    ''' <summary>
    ''' Shows the three passwords as senha holds them; senha is still open when it opens this form.
    ''' </summary>
    Private Sub chgsenha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PesoDeBalanca.Form1.TableLayoutPanel1.Enabled = False
        TextBox1.Text = senha.senhabasica
        TextBox2.Text = senha.senhaavancada
        TextBox3.Text = senha.senhamaster
    End Sub

    Private Sub chgsenha_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        PesoDeBalanca.Form1.TableLayoutPanel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes rkd.dll, one encrypted "name- password" line each, which senha.verificakey reads at
    ''' its next opening.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The same 32-byte key and 16-byte IV that senha.verificakey builds.
        Dim senhakey As Byte() = New Byte(31) {}
        Dim iv() As Byte = New Byte(15) {}
        Try
            IO.File.WriteAllLines(senha.caminhosenha, New String() {senha.Encrypt("senhabasica- " & TextBox1.Text, senhakey, iv), senha.Encrypt("senhaavancada- " & TextBox2.Text, senhakey, iv), senha.Encrypt("senhamaster- " & TextBox3.Text, senhakey, iv)})
            MessageBox.Show("As senhas foram alteradas!", "Senhas alteradas", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Não foi possível gravar as senhas!" & Environment.NewLine & Environment.NewLine & senha.caminhosenha, "Erro ao gravar", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
