' Stand-in for the scale: writes the frame it is given, ended by CR LF as many scales end a frame,
' four times a second into the scale's end of the pseudo-terminal pair, until it is stopped.
' Usage: Balanca.exe <scale's end> <frame>
Module Balanca
    Sub Main(ByVal args() As String)
        Dim quadro As Byte() = Text.Encoding.ASCII.GetBytes(args(1) & vbCrLf)
        Using porta As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write)
            Do
                porta.Write(quadro, 0, quadro.Length)
                porta.Flush()
                Threading.Thread.Sleep(250)
            Loop
        End Using
    End Sub
End Module
