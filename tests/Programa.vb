Imports System.Reflection
Imports System.Threading
Imports PesoDeBalanca

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs PesoDeBalanca's own start (its Sub Main) on a thread of its own, with config.ini written
''' beside the executable, and hands the tests that thread's default instances. Message boxes and
''' dialogs are recorded and answered from Respostas (OK when it is empty).
''' </summary>
Friend Class Programa
    Implements IDisposable

    Public Shared ReadOnly Pasta As String = Application.StartupPath
    Public Janela As Form1
    Public ReadOnly Mensagens As New List(Of String)
    Public ReadOnly Respostas As New Queue(Of DialogResult)
    Private ReadOnly fio As Thread
    Private ReadOnly pronto As New ManualResetEvent(False)

    Sub New(Optional config As String = Nothing)
        Limpar(False)
        If config IsNot Nothing Then File.WriteAllText(Path.Combine(Pasta, "config.ini"), config.Replace("|", Environment.NewLine))
        fio = New Thread(AddressOf Rodar)
        fio.SetApartmentState(ApartmentState.STA)
        fio.Start()
        If Not pronto.WaitOne(30000) Then Throw New TimeoutException("Form1 não apareceu")
    End Sub

    Private Sub Rodar()
        Janela = Global.PesoDeBalanca.My.MyProject.Forms.Form1
        AddHandler Janela.Shown, Sub() pronto.Set()
        Dim vigia As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler vigia.Tick, AddressOf Responder
        vigia.Start()
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        vigia.Stop()
    End Sub

    ''' <summary>Every form that isn't the program's own is a box or a dialog: record it and answer.</summary>
    Private Sub Responder(sender As Object, e As EventArgs)
        For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            Try
                If janela.IsDisposed OrElse janela.InvokeRequired OrElse janela.GetType().Assembly Is GetType(Form1).Assembly OrElse Not janela.Visible OrElse janela.Tag IsNot Nothing Then Continue For
                Dim texto = janela.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                SyncLock Mensagens
                    Mensagens.Add(janela.Text & "|" & If(texto Is Nothing, "", CStr(texto.GetValue(janela))))
                End SyncLock
                janela.Tag = "respondida"
                janela.DialogResult = If(Respostas.Count > 0, Respostas.Dequeue(), DialogResult.OK)
            Catch ex As Exception
                ' A form of an ended run, or one closing meanwhile: nothing to answer.
            End Try
        Next
    End Sub

    ''' <summary>Runs f on the program's thread, where its default instances live.</summary>
    Function Na(Of T)(f As Func(Of T)) As T
        Return DirectCast(Janela.Invoke(f), T)
    End Function

    Sub Fazer(a As Action)
        Janela.Invoke(a)
    End Sub

    ReadOnly Property Telas As Object
        Get
            Return Global.PesoDeBalanca.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Raises a control's event as a click or a key does, through its protected On... method.</summary>
    Shared Sub Disparar(controle As Object, metodo As String, args As EventArgs)
        controle.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing).Invoke(controle, New Object() {args})
    End Sub

    Function Esperar(condicao As Func(Of Boolean), Optional ms As Integer = 8000) As Boolean
        Dim fim = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < fim
            Try
                If Not fio.IsAlive OrElse Na(condicao) Then Return True
            Catch ex As InvalidOperationException
                ' The window is closing: its handle is gone while the thread ends.
            End Try
            Thread.Sleep(100)
        End While
        Return False
    End Function

    ''' <summary>Waits for what the program leaves behind once it has ended.</summary>
    Shared Function Depois(condicao As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim fim = DateTime.Now.AddMilliseconds(ms)
        While Not condicao() And DateTime.Now < fim
            Thread.Sleep(100)
        End While
        Return condicao()
    End Function

    Function Mensagem(trecho As String) As Boolean
        SyncLock Mensagens
            Return Mensagens.Any(Function(m) m.Contains(trecho))
        End SyncLock
    End Function

    ReadOnly Property Rodando As Boolean
        Get
            Return fio.IsAlive
        End Get
    End Property

    Shared Sub Limpar(Optional pastas As Boolean = True)
        For Each arquivo In {"config.ini", "rkd.dll"}
            File.Delete(Path.Combine(Pasta, arquivo))
        Next
        For Each pastinha In If(pastas, {"logo", "cmds"}, {})
            If Directory.Exists(Path.Combine(Pasta, pastinha)) Then Directory.Delete(Path.Combine(Pasta, pastinha), True)
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        If fio.IsAlive Then
            Try
                Fazer(Sub() Application.ExitThread())
            Catch ex As Exception
            End Try
            fio.Join(10000)
        End If
        Limpar()
    End Sub
End Class
