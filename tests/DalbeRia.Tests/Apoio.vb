Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program's own forms as the program joins them, one UI thread a test.</summary>
Module Apoio

    Public ReadOnly Property Config As Global.DalbeRia.My.MySettings
        Get
            Return Global.DalbeRia.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Runs the test on a thread of its own. The default form instances (My.Forms) belong to a
    ''' thread, so each test starts from new forms.
    ''' </summary>
    Sub NaThread(ByVal corpo As Action)
        Dim erro As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    corpo()
                                Catch ex As Exception
                                    erro = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If erro IsNot Nothing Then Throw New Exception(erro.ToString(), erro)
    End Sub

    ''' <summary>The main window, made and shown as the program's start makes it.</summary>
    Function Principal() As Global.DalbeRia.frmMain
        Dim f = Forms().frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Function Forms() As Global.DalbeRia.My.MyProject.MyForms
        Return Global.DalbeRia.My.MyProject.Forms
    End Function

    ''' <summary>Points the settings at a port, as Hardware > Serial leaves them.</summary>
    Sub Porta(ByVal strPorta As String, Optional ByVal strPin As String = "1234")
        Config.SerialPort = strPorta
        Config.BaudRate = 9600
        Config.Parity = "Nenhuma"
        Config.Stopbits = 1
        Config.Timeout = 1000
        Config.PIN = strPin
    End Sub

    ''' <summary>Calls a private member of the program's code.</summary>
    Function Chama(ByVal obj As Object, ByVal nome As String, ParamArray args() As Object) As Object
        Return obj.GetType().InvokeMember(nome, BindingFlags.InvokeMethod Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance, Nothing, obj, args)
    End Function

End Module

''' <summary>
''' Answers the modal dialogs that open while a test runs, as a user would: message boxes with
''' Resposta, other forms with the action given for their type. Each tick starts the next timer
''' first, so that a dialog opened from inside an action is answered too.
''' </summary>
Class Dialogos
    Implements IDisposable

    Public ReadOnly Mensagens As New List(Of String)
    Public ReadOnly Erros As New List(Of String)
    Public Resposta As Func(Of String, DialogResult) = Function(s) DialogResult.OK
    Private ReadOnly m_acoes As New Dictionary(Of Type, Action(Of Form))
    Private m_timer As System.Windows.Forms.Timer

    Sub New()
        Proximo()
    End Sub

    Sub Quando(Of T As Form)(ByVal acao As Action(Of T))
        m_acoes(GetType(T)) = Sub(f) acao(DirectCast(f, T))
    End Sub

    ''' <summary>Answers the program's file dialog (Mono's own dialog form) with a path.</summary>
    Sub Arquivo(ByVal dialogo As FileDialog, ByVal strCaminho As String)
        Dim campo = Function(nome As String) GetType(FileDialog).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo)
        m_acoes(GetType(Form).Assembly.GetType("System.Windows.Forms.CommonDialog+DialogForm")) =
            Sub(f)
                campo("fileNameComboBox").Text = strCaminho
                campo("openSaveButton").PerformClick()
            End Sub
    End Sub

    Private Sub Proximo()
        m_timer = New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler m_timer.Tick, AddressOf Tick
        m_timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim atual = DirectCast(sender, System.Windows.Forms.Timer)
        atual.Stop()
        Proximo()
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
        If f Is Nothing Then
        ElseIf f.GetType().Name = "MessageBoxForm" Then
            Dim strTexto As String = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            Mensagens.Add(strTexto)
            f.DialogResult = Resposta(strTexto)
        ElseIf m_acoes.ContainsKey(f.GetType()) Then
            Try
                m_acoes(f.GetType())(f)
            Catch ex As Exception
                Erros.Add(ex.ToString())
                f.DialogResult = DialogResult.Cancel
            End Try
        Else
            Erros.Add("Dialogo sem resposta: " & f.Name)
            f.DialogResult = DialogResult.Cancel
        End If
        atual.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Stop()
        m_timer.Dispose()
        Assert.Empty(Erros)
    End Sub
End Class

''' <summary>The unit stand-in (stubs/Unit) on a pseudo-terminal of its own, for one test.</summary>
Class Unidade
    Implements IDisposable

    Public ReadOnly Porta As String = "/tmp/dalberia-teste-" & Guid.NewGuid().ToString("N")
    Private ReadOnly m_proc As Process
    Private ReadOnly m_log As New Text.StringBuilder

    Sub New(Optional ByVal nSinal As Integer = 18)
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Unit.exe")
        Dim psi As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""FW teste 1.0"" {2}", exe, Porta, nSinal)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        m_proc = Process.Start(psi)
        AddHandler m_proc.OutputDataReceived, Sub(s, e)
                                                  SyncLock m_log
                                                      m_log.AppendLine(e.Data)
                                                  End SyncLock
                                              End Sub
        m_proc.BeginOutputReadLine()
        Dim limite = DateTime.Now.AddSeconds(20)
        Do Until Log.Contains("Unidade simulada") OrElse DateTime.Now > limite
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>What the unit received ("&lt;- ") and answered ("-&gt; "), a line each.</summary>
    ReadOnly Property Log As String
        Get
            SyncLock m_log
                Return m_log.ToString()
            End SyncLock
        End Get
    End Property

    ''' <summary>The log once it holds the text, or after 5 s: a command that gets no answer
    ''' may still be on its way when the program is done.</summary>
    Function LogCom(ByVal strTexto As String) As String
        Dim limite = DateTime.Now.AddSeconds(5)
        Do Until Log.Contains(strTexto) OrElse DateTime.Now > limite
            Thread.Sleep(50)
        Loop
        Return Log
    End Function

    ''' <summary>Stops the unit, so that nothing answers on its port.</summary>
    Sub Pausa()
        Process.Start("kill", "-STOP " & m_proc.Id).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_proc.Kill()
        m_proc.WaitForExit()
        IO.File.Delete(Porta)
    End Sub
End Class
