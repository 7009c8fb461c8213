''' <summary>
''' The example config.ini of stubs/start, "key- value" lines in the order that the configuration
''' screen writes them, with some keys replaced; caminho is a new folder under the temp folder.
''' </summary>
Friend Module Exemplo
    Function NovaPasta() As String
        Dim pasta = Path.Combine(Path.GetTempPath(), "pesos-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(pasta)
        Return pasta
    End Function

    Function Config(ParamArray trocas() As String) As String
        Dim linhas As New List(Of String) From {"tipo- ARQUIVAMENTO", "caminho- " & NovaPasta() & "\", "tempofuncao- 100", "tempohistorico- 3", "serialport- " & Escala.Porta, "serialspeed- 9600", "serialdatabits- 8", "serialparity- None", "serialstopbits- 1", "serialhandshake- None", "metodo- Line", "iniciostring- Caractere ASCII", "charascii- P", "posinicial- 0", "casadecimal- 4", "tamanho- 6", "sentido- Esq >>> Dir", "chardecimal- ,", "unmedida- kg", "pesominimo- 10", "tara- 50"}
        For Each troca In trocas
            Dim chave = troca.Substring(0, troca.IndexOf("-") + 1)
            Dim i = linhas.FindIndex(Function(l) l.StartsWith(chave))
            If i < 0 Then linhas.Add(troca) Else linhas(i) = troca
        Next
        Return String.Join("|", linhas)
    End Function

    ''' <summary>The value of a key in a config string.</summary>
    Function Valor(config As String, chave As String) As String
        Return config.Split("|"c).First(Function(l) l.StartsWith(chave & "-")).Substring(chave.Length + 2)
    End Function
End Module
