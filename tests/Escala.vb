Imports System.Threading

''' <summary>
''' The stand-in scale of stubs/scale for the tests: a pseudo-terminal pair made by socat (the
''' program's end is Porta), fed by Balanca's own loop; the launcher's Vigiar raises DataReceived,
''' as the start command has it. The modem-line preload comes from tests/run.
''' </summary>
Friend Class Escala
    Implements IDisposable

    Public Const Porta As String = "/dev/ttyUSB91"
    Private Const Fim As String = "/tmp/balanca-testes"
    Private Shared vigia As Thread
    Private ReadOnly socat As Process
    Private envio As Thread

    Sub New()
        Apagar()
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Porta & " pty,raw,echo=0,link=" & Fim)
        Dim ate = DateTime.Now.AddSeconds(5)
        While Not (File.Exists(Porta) And File.Exists(Fim)) And DateTime.Now < ate
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>The scale sends quadro, ended by CR LF, four times a second until told otherwise.</summary>
    Sub Enviar(quadro As String)
        Parar()
        Vigiar()
        envio = New Thread(Sub() Balanca.Balanca.Main(New String() {Fim, quadro}))
        envio.IsBackground = True
        envio.Start()
    End Sub

    ''' <summary>The scale sends quadro, ended by CR LF, once.</summary>
    Sub EnviarUmaVez(quadro As String)
        Parar()
        Vigiar()
        Dim bytes = Text.Encoding.ASCII.GetBytes(quadro & vbCrLf)
        Using porta As New FileStream(Fim, FileMode.Open, FileAccess.Write)
            porta.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Private Shared Sub Vigiar()
        If vigia Is Nothing Then
            vigia = New Thread(AddressOf Lancador.Lancador.Vigiar)
            vigia.IsBackground = True
            vigia.Start()
        End If
    End Sub

    Sub Parar()
        If envio IsNot Nothing Then envio.Abort()
    End Sub

    Private Shared Sub Apagar()
        For Each elo In {Porta, Fim}
            File.Delete(elo)
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Parar()
        Process.Start("kill", socat.Id.ToString()).WaitForExit()
        socat.WaitForExit()
        Apagar()
    End Sub
End Class
