Module inicio
    ' Runs the main window through its default instance, the one that senha and configurations
    ' reach as Form1.
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(Form1)
    End Sub
End Module
