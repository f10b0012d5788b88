Imports System.Net

''' <summary>The Ajuda menu: Sobre and Verifica Atualizações.</summary>
Public Class AjudaTests

    ''' <summary>
    ''' Path on the server under which the update check asks for its files; Responde matches each
    ''' request's path against these dictionary keys exactly, so the keys below are built from it.
    ''' </summary>
    Private Const PASTA As String = "/downloads/softwares/CellControlSoft/"

    <Fact>
    Sub Sobre_MostraTituloEVersao()
        ' NaThread gives the test its own STA thread and so a new set of default forms, including
        ' a new frmMain.
        NaThread(Sub()
                     Dim f = Principal()
                     Dim strTitulo As String = "", strVersao As String = ""
                     Using d As New Dialogos
                         ' The about box is handled from a Dialogos timer tick while it is open
                         ' modally: the labels are read first, then OK closes it so that
                         ' PerformClick below can return.
                         d.Quando(Of Global.DalbeRia.AboutBox1)(Sub(a)
                                                                    strTitulo = a.LabelProductName.Text
                                                                    strVersao = a.LabelVersion.Text
                                                                    a.OKButton.PerformClick()
                                                                End Sub)
                         f.SobreCellControlSoftToolStripMenuItem.PerformClick()
                     End Using
                     Assert.Equal("DalbeRia", strTitulo)
                     Assert.Contains(GetType(Global.DalbeRia.frmMain).Assembly.GetName().Version.ToString(), strVersao)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Builds the version file that LeVersao and LeNomeArquivoRemoto read: Versao is the version
    ''' offered, and Arquivo names the file that is fetched next from the same folder.
    ''' </summary>
    Private Shared Function ArquivoVersao(ByVal strVersao As String) As String
        Return "<DalbeRia><Versao>" & strVersao & "</Versao><Arquivo>instalador.exe</Arquivo></DalbeRia>"
    End Function

    <Fact>
    Sub BaixaVersao_LeVersaoENomeDoArquivo()
        NaThread(Sub()
                     Dim f = Principal()
                     ' GetTempFileName creates both files; the remote one is passed as a file URI,
                     ' so Baixa_Versao copies it without any server.
                     Dim strRemoto As String = IO.Path.GetTempFileName()
                     Dim strLocal As String = IO.Path.GetTempFileName()
                     IO.File.WriteAllText(strRemoto, ArquivoVersao("2.5.0.0"))
                     Assert.True(f.Baixa_Versao(strLocal, New Uri(strRemoto).AbsoluteUri))
                     Assert.Equal("2.5.0.0", Chama(f, "LeVersao", strLocal))
                     Assert.Equal("instalador.exe", Chama(f, "LeNomeArquivoRemoto", strLocal))
                     Using d As New Dialogos
                         ' A source that does not exist makes Baixa_Versao return False and show
                         ' exactly one message box, which Dialogos answers and records.
                         Assert.False(f.Baixa_Versao(strLocal, New Uri(strRemoto & ".nada").AbsoluteUri))
                         Assert.Single(d.Mensagens)
                     End Using
                     IO.File.Delete(strRemoto)
                     IO.File.Delete(strLocal)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The handler keeps its server address: the test serves it as a proxy on this machine, the
    ''' way the program's WebClient reaches a server through WebRequest.DefaultWebProxy.
    ''' </summary>
    <Fact>
    Sub VerificaAtualizacoes_OfereceSoVersaoMaisNova()
        Dim servidor As New HttpListener
        Dim nPorta As Integer = New Random().Next(20000, 40000)
        ' The wildcard host accepts the request whatever host name the program put in its URL,
        ' since the proxy below sends it here unchanged.
        servidor.Prefixes.Add("http://*:" & nPorta & "/")
        servidor.Start()
        Dim arquivos As New Dictionary(Of String, String)
        servidor.BeginGetContext(AddressOf Responde, Tuple.Create(servidor, arquivos))
        Dim proxyAnterior = WebRequest.DefaultWebProxy
        ' DefaultWebProxy is shared by the whole process, so every request goes to this listener
        ' until the Finally block puts the old proxy back.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & nPorta)
        Dim strInstalador As String = IO.Path.Combine(IO.Path.GetTempPath(), "instalador.exe")
        ' Deleting first means that the ReadAllText check below can only pass if this run wrote
        ' the installer.
        IO.File.Delete(strInstalador)
        Try
            NaThread(Sub()
                         Dim f = Principal()
                         arquivos(PASTA & "versao_dalberia.xml") = ArquivoVersao("9.9.9.9")
                         arquivos(PASTA & "instalador.exe") = "instalador"
                         Using d As New Dialogos
                             ' Yes accepts the offered update and No declines closing the program.
                             ' The installer is still found on disk afterwards, so the download
                             ' happens before that second question.
                             d.Resposta = Function(s) If(s.StartsWith("Existe"), DialogResult.Yes, DialogResult.No)
                             f.VerificaAtualizaçõesToolStripMenuItem.PerformClick()
                             Assert.Equal({"Existe uma versao mais recente para download. Voce deseja atualizar seu programa?",
                                           "O programa precisa ser fechado para completar a instalação. Voce deseja continuar?"}, d.Mensagens)
                         End Using
                         Assert.Equal("instalador", IO.File.ReadAllText(strInstalador))

                         ' With the same version as the running assembly, the only message
                         ' expected is the one saying it is already up to date.
                         arquivos(PASTA & "versao_dalberia.xml") = ArquivoVersao(GetType(Global.DalbeRia.frmMain).Assembly.GetName().Version.ToString())
                         Using d As New Dialogos
                             f.VerificaAtualizaçõesToolStripMenuItem.PerformClick()
                             Assert.Equal({"Voce ja tem a ultima versao do aplicativo instalada."}, d.Mensagens)
                         End Using

                         ' With the listener stopped, the request fails, and only the last message
                         ' is checked for the network error text.
                         servidor.Stop()
                         Using d As New Dialogos
                             f.VerificaAtualizaçõesToolStripMenuItem.PerformClick()
                             Assert.Equal("Nao foi possivel obter informaçoes da rede. Tente mas tarde.", d.Mensagens.Last())
                         End Using
                     End Sub)
        Finally
            WebRequest.DefaultWebProxy = proxyAnterior
            servidor.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Answers one request per callback. EndGetContext throws once the listener is stopped or
    ''' closed, and that ends the chain of callbacks.
    ''' </summary>
    Private Shared Sub Responde(ByVal ar As IAsyncResult)
        Dim estado = DirectCast(ar.AsyncState, Tuple(Of HttpListener, Dictionary(Of String, String)))
        Dim ctx As HttpListenerContext
        Try
            ctx = estado.Item1.EndGetContext(ar)
        Catch ex As Exception
            Return
        End Try
        ' The listener is set to wait for the next request before this one is answered, so a
        ' second request made right after the first is still accepted.
        estado.Item1.BeginGetContext(AddressOf Responde, estado)
        Dim strConteudo As String = Nothing
        If estado.Item2.TryGetValue(ctx.Request.Url.AbsolutePath, strConteudo) Then
            Dim bytes = Text.Encoding.UTF8.GetBytes(strConteudo)
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        Else
            ' Any path not in the dictionary, such as a file name the version file did not set,
            ' gets 404.
            ctx.Response.StatusCode = 404
        End If
        ctx.Response.Close()
    End Sub

End Class
