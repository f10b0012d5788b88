''' <summary>The Hardware jobs against the unit stand-in, through the main form's own code.</summary>
Public Class UnidadeTests

    ''' <summary>
    ''' Exact texts the form shows; the tests compare whole messages against them.
    ''' </summary>
    Private Const MODO_EXECUCAO As String = "Configuracao gravada. Deseja colocar CellControl em Modo Execução?"
    Private Const TIMEOUT As String = "Timeout. Não recebeu resposta do equipamento."

    ''' <summary>Answers the PIN prompt with the PIN given, or with the one stored.</summary>
    Private Shared Function ComPin(ByVal d As Dialogos, Optional ByVal strPin As String = Nothing) As Dialogos
        ' Returning the same Dialogos allows Using d = ComPin(New Dialogos). Without a PIN
        ' argument, the prompt is confirmed with whatever it already shows.
        d.Quando(Of Global.DalbeRia.frmPin)(Sub(p)
                                                If strPin IsNot Nothing Then p.txtPin.Text = strPin
                                                p.btnOK.PerformClick()
                                            End Sub)
        Return d
    End Function

    ''' <summary>Answers Altera Senha with the new PIN given in both fields.</summary>
    Private Shared Function ComNovoPin(ByVal d As Dialogos, ByVal strNovo As String) As Dialogos
        ' Both new-PIN fields get the same text before OK.
        d.Quando(Of Global.DalbeRia.frmNewPin)(Sub(p)
                                                   p.txtNovaSenha1.Text = strNovo
                                                   p.txtNovaSenha2.Text = strNovo
                                                   p.btnOK.PerformClick()
                                               End Sub)
        Return d
    End Function

    <Fact>
    Sub GravarNovoELer_TrazAConfiguracaoDeVolta()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         ' Porta is given the Unidade's port, and Novo clears the table so that
                         ' only the values set below are written.
                         Porta(u.Porta)
                         f.tsmNovo.PerformClick()
                         ' Unit address 5 must come back from Ler as the text "5" in numAdd.
                         f.numAdd.Value = 5
                         f.m_strTelefone(1) = "5511999990001"
                         f.m_strTelefone(2) = "5511999990002"
                         With f.MSG
                             .m_strMsg(1) = "Nivel # m"
                             .m_nEndDx(1) = 3
                             .m_nVariavel(1) = 1
                             .m_nValor(1) = 7
                             .m_nA1(1) = 5
                             .m_nA2(1) = 2
                             .m_nBB(1) = 10
                             .m_strPt(1) = "00.00"
                             .setCheckAt(1, 1, True)
                             .setCheckAt(1, 2, True)
                             .m_strMsg(2) = "Bomba ligada"
                             .m_nVariavel(2) = 2
                             .m_nValor(2) = 1
                             .setCheckAt(2, 2, True)
                             ' Message 5 is checked for its display address, variable and value
                             ' 100, which shows that entries past the first two are transferred
                             ' too.
                             .m_strMsg(5) = "Alarme"
                             .m_nEndDx(5) = 2
                             .m_nVariavel(5) = 9
                             .m_nValor(5) = 100
                         End With
                         Using d = ComPin(New Dialogos)
                             ' Answering No to the run-mode question leaves MODO_EXECUCAO as the
                             ' only message.
                             d.Resposta = Function(s) DialogResult.No
                             f.tsmGravar.PerformClick()
                             Assert.Equal({MODO_EXECUCAO}, d.Mensagens)
                         End Using

                         ' Novo between Gravar and Ler empties the table, so every value checked
                         ' after Ler was read from the unit.
                         f.tsmNovo.PerformClick()
                         Assert.Equal("", f.MSG.m_strMsg(1))
                         Using d = ComPin(New Dialogos)
                             f.tsmLer.PerformClick()
                             Assert.Empty(d.Mensagens)
                         End Using
                         Assert.Equal({"5511999990001", "5511999990002"}, {f.m_strTelefone(1), f.m_strTelefone(2)})
                         Assert.Equal("5", f.numAdd.Text)
                         With f.MSG
                             Assert.Equal({"Nivel # m", "Bomba ligada"}, {.m_strMsg(1), .m_strMsg(2)})
                             Assert.Equal({True, True, False, True}, {.getCheckAt(1, 1), .getCheckAt(1, 2), .getCheckAt(2, 1), .getCheckAt(2, 2)})
                             Assert.Equal({5, 2, 10}, {.m_nA1(1), .m_nA2(1), .m_nBB(1)})
                             Assert.Equal("00.00", .m_strPt(1))
                             Assert.Equal({3, 1, 7}, {.m_nEndDx(1), .m_nVariavel(1), .m_nValor(1)})
                             Assert.Equal({2, 1}, {.m_nVariavel(2), .m_nValor(2)})
                             Assert.Equal({2, 9, 100}, {.m_nEndDx(5), .m_nVariavel(5), .m_nValor(5)})
                             ' Ler marks the origin of message 1 as "Celular".
                             Assert.Equal("Celular", .m_strOrigem(1))
                         End With
                         Assert.Equal("Bomba ligada", f.lvwMsg.Items(1).SubItems(1).Text)

                         ' What Ler brought goes out again as it came: two decimals are position 2.
                         Dim nAntes As Integer = u.Log.Length
                         Using d = ComPin(New Dialogos)
                             d.Resposta = Function(s) DialogResult.No
                             f.tsmGravar.PerformClick()
                         End Using
                         ' Only log text after nAntes counts, so the line must come from this
                         ' second Gravar. A1, A2 and BB go out signed and padded to three digits,
                         ' so 5, 2 and 10 become +005 +002 +010.
                         Assert.Contains("<- 1234 LIN01 +005 +002 +010 2", u.Log.Substring(nAntes))
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub Ler_RespostaCortadaAntesDeOTL_AvisaSemTravar()
        NaThread(Sub()
                     Dim f = Principal()
                     ' ler_temp reads this file from MyDocuments. It holds the phones, permissions
                     ' and SMS sections, 32 lines of 13 spaces under MSG, then NUM, and ends with
                     ' no OTL section.
                     Dim strArq As String = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments & "/rxcellcontrol.txt"
                     IO.File.WriteAllText(strArq, "Fones:" & vbCrLf & "5551234" & vbCrLf & "Permissoes:" & vbCrLf & "1" & vbCrLf &
                                          "SMS:" & vbCrLf & "Alarme" & vbCrLf & "MSG:" & vbCrLf &
                                          String.Concat(Enumerable.Repeat(Space(13) & vbCrLf, 32)) & "NUM:" & vbCrLf & "0" & vbCrLf)
                     Using d As New Dialogos
                         Chama(f, "ler_temp")
                         ' The cut text gives exactly one message, and the phone read before the
                         ' cut is kept. Afterwards the file no longer exists.
                         Assert.Single(d.Mensagens)
                     End Using
                     Assert.Equal("5551234", f.m_strTelefone(1))
                     Assert.False(IO.File.Exists(strArq))
                 End Sub)
    End Sub

    <Fact>
    Sub AlteraSenha_AUnidadePassaAAceitarSoONovoPin()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         ' The stored PIN is set to 1234, which the new-PIN dialog must show as
                         ' the current one.
                         Porta(u.Porta, "1234")
                         Using d As New Dialogos
                             d.Quando(Of Global.DalbeRia.frmNewPin)(Sub(p)
                                                                        Assert.Equal("1234", p.txtSenhaAtual.Text)
                                                                        p.txtNovaSenha1.Text = "4321"
                                                                        p.txtNovaSenha2.Text = "4321"
                                                                        p.btnOK.PerformClick()
                                                                    End Sub)
                             f.tsmAlteraSenha.PerformClick()
                             Assert.Equal({"Senha alterada com sucesso!"}, d.Mensagens)
                         End Using
                         Assert.Equal("4321", Config.PIN)

                         ' Gravar with the old PIN ends in the program's error and changes nothing.
                         Dim nAntes As Integer = u.Log.Length
                         Using d = ComPin(New Dialogos, "1234")
                             f.tsmGravar.PerformClick()
                             ' Gravar with the old PIN gets no answer, so the timeout is followed
                             ' by the configuration error, and no OK appears in the log after
                             ' nAntes.
                             Assert.Equal({TIMEOUT, "Erro na configuração do CellControl"}, d.Mensagens)
                         End Using
                         Assert.DoesNotContain("-> OK", u.Log.Substring(nAntes))

                         ' With 4321 typed, Run goes through without a message, and the log after
                         ' NaThread shows RUN 1 sent with the new PIN and answered OK.
                         Using d = ComPin(New Dialogos, "4321")
                             f.tsmRun.PerformClick()
                             Assert.Empty(d.Mensagens)
                         End Using
                     End Sub)
            Assert.Contains("<- 4321 RUN 1" & vbLf & "-> OK", u.Log.Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Sub RunEStop_LigamEDesligamOModoExecucao()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         Porta(u.Porta)
                         Using d = ComPin(New Dialogos)
                             ' Toolbar Run then menu Stop send RUN 1 and RUN 0 with the stored
                             ' PIN, and each must be answered OK with no message box.
                             f.tsbRun.PerformClick()
                             f.tsmStop.PerformClick()
                             Assert.Empty(d.Mensagens)
                         End Using
                     End Sub)
            ' The log is read after NaThread returns, and CRs are removed so each sent line and
            ' its reply are joined by a bare line feed.
            Dim strLog As String = u.Log.Replace(vbCr, "")
            Assert.Contains("<- 1234 RUN 1" & vbLf & "-> OK", strLog)
            Assert.Contains("<- 1234 RUN 0" & vbLf & "-> OK", strLog)
        End Using
    End Sub

    <Fact>
    Sub ResetDaSenha_ApagaOPinEGravaOInformado()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         Porta(u.Porta)
                         ' Run with 1234, then the PIN is changed to 1111, so the unit holds a PIN
                         ' other than the 5678 typed for Reset.
                         Using d = ComPin(New Dialogos, "1234")
                             f.tsmRun.PerformClick()
                         End Using
                         Using d = ComNovoPin(New Dialogos, "1111")
                             f.tsmAlteraSenha.PerformClick()
                         End Using
                         Using d = ComPin(New Dialogos, "5678")
                             ' Yes confirms the reset question, which must be the only message.
                             d.Resposta = Function(s) DialogResult.Yes
                             f.tsmReset.PerformClick()
                             Assert.Equal({"Tem certeza que quer resetar sua senha? "}, d.Mensagens)
                         End Using
                     End Sub)
            ' The reset line, then the PIN line carrying 5678 twice, then OK must appear in that
            ' order.
            Assert.Contains("<- RESET_1112" & vbLf & "<- 5678 PIN 5678" & vbLf & "-> OK", u.Log.Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Sub VersaoDoFirmware_DuasVezesComParidade_MostraAVersaoDaUnidade()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         Porta(u.Porta)
                         ' Even parity is set in Config. Both version requests must show the
                         ' unit's version text, so the second request works after the first.
                         Config.Parity = "Par"
                         Using d As New Dialogos
                             f.tsmVersao.PerformClick()
                             f.tsmVersao.PerformClick()
                             Assert.Equal(2, d.Mensagens.Count)
                             Assert.All(d.Mensagens, Sub(m) Assert.StartsWith("FW teste 1.0", m))
                         End Using
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub Debug_MostraOEstadoDaUnidadeAteOOK()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         ' Without a port it says so once and closes.
                         Porta("")
                         Using d = ComPin(New Dialogos)
                             f.tsmDebug.PerformClick()
                             ' Events are pumped for two seconds, giving a repeated warning time
                             ' to show; exactly one warning is expected, and the debug form must
                             ' be hidden.
                             Dim fim = DateTime.Now.AddSeconds(2)
                             Do While DateTime.Now < fim
                                 Application.DoEvents()
                                 Threading.Thread.Sleep(20)
                             Loop
                             Assert.Equal({"Porta serial nao configurada!"}, d.Mensagens)
                         End Using
                         Assert.False(Forms.frmDebug.Visible)

                         Porta(u.Porta)
                         Using d = ComPin(New Dialogos)
                             f.tsmDebug.PerformClick()
                         End Using
                         ' With the port set, the loop pumps events for up to ten seconds until
                         ' the unit's status text reaches txtRecv1.
                         Dim dbg = Forms.frmDebug
                         Dim limite = DateTime.Now.AddSeconds(10)
                         Do Until dbg.txtRecv1.Text.Contains("RUN:0 ADD:0 CSQ:18") OrElse DateTime.Now > limite
                             Application.DoEvents()
                             Threading.Thread.Sleep(20)
                         Loop
                         Assert.Contains("RUN:0 ADD:0 CSQ:18", dbg.txtRecv1.Text)
                         ' OK must hide the debug form within five seconds.
                         dbg.btnOK.PerformClick()
                         limite = DateTime.Now.AddSeconds(5)
                         Do While dbg.Visible AndAlso DateTime.Now < limite
                             Application.DoEvents()
                             Threading.Thread.Sleep(20)
                         Loop
                         Assert.False(dbg.Visible)
                     End Sub)
            ' The status request with PIN 1234 must have reached the unit.
            Assert.Contains("<- 1234 STA 0", u.LogCom("<- 1234 STA 0"))
        End Using
    End Sub

    <Fact>
    Sub EnviarSMS_RecebeOEcoEAvisa()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         Porta(u.Porta)
                         f.lvwMsg.Items(0).Selected = True
                         Using d = ComPin(New Dialogos)
                             d.Quando(Of Global.DalbeRia.frmIndices)(Sub(x)
                                                                         ' Enviar sends the message's frame, and Cancel
                                                                         ' closes the dialog without storing anything.
                                                                         x.btnEnviar.PerformClick()
                                                                         x.btnCancel.PerformClick()
                                                                     End Sub)
                             Chama(f, "lvwMsg_DoubleClick", f.lvwMsg, EventArgs.Empty)
                             Assert.Equal({"Mensagem Enviada!"}, d.Mensagens)
                             ' A unit that does not answer is a failure.
                             u.Pausa()
                             d.Mensagens.Clear()
                             Chama(f, "lvwMsg_DoubleClick", f.lvwMsg, EventArgs.Empty)
                             Assert.Equal({TIMEOUT, "Falha no comando! Mensagem não foi enviada."}, d.Mensagens)
                         End Using
                     End Sub)
            ' Address 0, Write Single Register, register 0 (variable 1 less one), value 0, CRC.
            Assert.Contains("<- .......", u.Log)
            Assert.Contains("-> ......", u.Log)
        End Using
    End Sub

    <Fact>
    Sub NivelDoSinal_ComOPinDigitado_MostraONivelDaUnidade()
        ' The 18 given here is the level the form must show, both as the label text and as the
        ' progress bar value.
        Using u As New Unidade(18)
            NaThread(Sub()
                         Dim f = Principal()
                         Porta(u.Porta, "1111")
                         Using d = ComNovoPin(New Dialogos, "2468")
                             f.tsmAlteraSenha.PerformClick()
                         End Using
                         ' The PIN stored is another than the unit's: the one typed counts.
                         Config.PIN = "1111"
                         ' Config.PIN is 1111 but the unit holds 2468. The typed 2468 is the PIN
                         ' sent, as the CSQ log line shows.
                         Using d = ComPin(New Dialogos, "2468")
                             f.tsmSinal.PerformClick()
                             Assert.Empty(d.Mensagens)
                         End Using
                         Dim n = Forms.frmNivelSinal
                         Assert.Equal("18", n.lbNivel.Text)
                         Assert.Equal(18, n.ProgressBar1.Value)
                         n.btnOK.PerformClick()
                     End Sub)
            Assert.Contains("<- 2468 CSQ", u.Log)
        End Using
    End Sub

    <Fact>
    Sub NivelDoSinal_SemPortaOuSemResposta_Avisa()
        Using u As New Unidade
            ' The unit is paused before the form opens, so once the port is set the signal request
            ' gets no reply.
            u.Pausa()
            NaThread(Sub()
                         Dim f = Principal()
                         Porta("")
                         Using d = ComPin(New Dialogos)
                             f.tsmSinal.PerformClick()
                             ' frmNivelSinal is closed after the request without a port, before
                             ' the port is set for the second request.
                             Forms.frmNivelSinal.Close()
                             Porta(u.Porta)
                             f.tsmSinal.PerformClick()
                             Assert.Equal({"Porta serial nao configurada!", TIMEOUT}, d.Mensagens)
                         End Using
                         ' After the timeout the level label shows "-".
                         Assert.Equal("-", Forms.frmNivelSinal.lbNivel.Text)
                     End Sub)
        End Using
    End Sub

End Class
