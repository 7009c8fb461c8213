' Stand-in for the part of the Windows host that Mono lacks here: Mono's SerialPort on Linux never
' raises DataReceived. This launcher runs PesoDeBalanca's own start and, for every open SerialPort
' of the open forms, raises DataReceived whenever bytes are waiting, as Windows does. Nothing is
' parsed or shown here.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Module Lancador
    Private programa As Assembly

    <STAThread()>
    Sub Main()
        programa = Assembly.LoadFrom(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PesoDeBalanca.exe"))
        AddHandler Application.Idle, AddressOf Iniciado
        programa.EntryPoint.Invoke(Nothing, Nothing)
    End Sub

    ' Polling begins only once a window of the program is up: touching Windows Forms from the
    ' second thread before that breaks Mono's display start.
    Private Sub Iniciado(sender As Object, e As EventArgs)
        If Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Assembly Is programa) Then Return
        RemoveHandler Application.Idle, AddressOf Iniciado
        Dim vigia As New Thread(AddressOf Vigiar)
        vigia.IsBackground = True
        vigia.Start()
    End Sub

    Friend Sub Vigiar()
        Dim avisa As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim argumentos As ConstructorInfo = GetType(SerialDataReceivedEventArgs).GetConstructor(BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialData)}, Nothing)
        Do
            Thread.Sleep(50)
            Try
                For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    For Each campo As FieldInfo In janela.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                        Dim porta As SerialPort = TryCast(campo.GetValue(janela), SerialPort)
                        If porta IsNot Nothing AndAlso porta.IsOpen AndAlso porta.BytesToRead > 0 Then
                            avisa.Invoke(porta, New Object() {argumentos.Invoke(New Object() {SerialData.Chars})})
                        End If
                    Next
                Next
            Catch ex As Exception
            End Try
        Loop
    End Sub
End Module
