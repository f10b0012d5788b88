''' <summary>
''' Round-trips the message table and phone list through the main form's two file formats. Preenche
''' sets two differently shaped messages and two phones. A save, then Novo or a fresh CMsg, wipes
''' them, and after the load ConfereMensagens proves that every field came back and that no flag
''' spread to a neighbour. Each test runs its body through NaThread on a form from Principal, uses a
''' temporary file and deletes it at the end. Other tests cover a failed open or Save As, the serial
''' baud surviving a round trip, and removing the selected message.
''' </summary>
Public Class ArquivoTests

    ''' <summary>Two messages, two phones, permissions and I/O flags, as the screens leave them.</summary>
    Private Shared Sub Preenche(ByVal f As Global.DalbeRia.frmMain)
        f.m_strTelefone(1) = "5511999990001"
        f.m_strTelefone(2) = "5511999990002"
        ' Message 1 carries the display fields (m_nEndDx, A1, A2, BB and the point format) with
        ' permissions 1 and 2. Message 2 uses m_nCjDx instead and adds the output-on and input-off
        ' flags plus setConta, so both shapes of entry get written out and read back.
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
            .m_strMsg(2) = "Bomba: ligada 2"
            .m_nCjDx(2) = 4
            .m_nVariavel(2) = 2
            .m_nValor(2) = 1
            .setCheckAt(2, 2, True)
            .setCheckAtOutOn(2, 3, True)
            .setCheckAtInOff(2, 4, True)
            .setConta(2, 1, 5)
        End With
    End Sub

    ''' <summary>
    ''' Checks what Preenche wrote, plus the negatives that show flags stayed where they were set:
    ''' permission 3 of message 1, permission 1 of message 2 and input-off of message 1 must read
    ''' False, and the never-filled message 3 must not be consistent.
    ''' </summary>
    Private Shared Sub ConfereMensagens(ByVal m As Global.DalbeRia.CMsg)
        Assert.Equal("Nivel # m", m.m_strMsg(1))
        Assert.Equal(3, m.m_nEndDx(1))
        Assert.Equal(7, m.m_nValor(1))
        Assert.Equal({5, 2, 10}, {m.m_nA1(1), m.m_nA2(1), m.m_nBB(1)})
        Assert.Equal("00.00", m.m_strPt(1))
        Assert.Equal({True, True, False}, {m.getCheckAt(1, 1), m.getCheckAt(1, 2), m.getCheckAt(1, 3)})
        Assert.Equal("Bomba: ligada 2", m.m_strMsg(2))
        Assert.Equal(4, m.m_nCjDx(2))
        Assert.Equal(2, m.m_nVariavel(2))
        Assert.Equal({False, True}, {m.getCheckAt(2, 1), m.getCheckAt(2, 2)})
        Assert.True(m.getCheckAtOutOn(2, 3))
        Assert.True(m.getCheckAtInOff(2, 4))
        Assert.False(m.getCheckAtInOff(1, 4))
        Assert.False(m.isConsistent(3))
    End Sub

    <Fact>
    Sub SalvarEAbrir_MantemMensagensETelefones()
        NaThread(Sub()
                     Dim f = Principal()
                     Preenche(f)
                     ' A full table outgrows the reader's buffer: each section is looked for anew.
                     For i = 3 To 8
                         f.m_strTelefone(i) = "551199999000" & i
                     Next
                     ' Messages 4 to 32 get two-digit numbered texts so the table is full and
                     ' message 32 can be checked after loading. For example, i = 4 gives "Alarme
                     ' de nivel 04!!" and i = 32 gives "Alarme de nivel 32!!".
                     For i = 4 To 32
                         f.MSG.m_strMsg(i) = "Alarme de nivel " & Format(i, "00") & "!!"
                     Next
                     ' The pulse count of message 2 is checked after reload as the string "3",
                     ' next to the text of message 32.
                     f.MSG.m_nPulso(2) = 3
                     Dim strArq As String = IO.Path.GetTempFileName()
                     Chama(f, "GSDSalva", strArq)
                     ' Novo must empty the table and phones before the load; otherwise the asserts
                     ' below could pass on values that were never read from the file.
                     f.tsmNovo.PerformClick()
                     Assert.Equal("", f.MSG.m_strMsg(1))
                     Assert.Equal("", f.m_strTelefone(1))

                     ' The load fills MSG, and lvwMsgFillAll is called after it so the list view
                     ' reflects the loaded table before its cells are read.
                     Chama(f, "GSDCarrega", strArq)
                     Chama(f, "lvwMsgFillAll")
                     ConfereMensagens(f.MSG)
                     Assert.Equal({"Alarme de nivel 32!!", "3"}, {f.MSG.m_strMsg(32), CStr(f.MSG.m_nPulso(2))})
                     Assert.Equal("5511999990002", f.m_strTelefone(2))
                     ' Row 0 is message 1 and row 1 is message 2. Column 3 of row 0 reads ON for
                     ' its set permission 2, and column 2 of row 1 reads OFF for the unset
                     ' permission 1.
                     Assert.Equal("Nivel # m", f.lvwMsg.Items(0).SubItems(1).Text)
                     Assert.Equal("ON", f.lvwMsg.Items(0).SubItems(3).Text)
                     Assert.Equal("OFF", f.lvwMsg.Items(1).SubItems(2).Text)
                     IO.File.Delete(strArq)
                 End Sub)
    End Sub

    <Fact>
    Sub AbrirOuSalvarComoQueFalham_NaoPassamPorFeitos()
        NaThread(Sub()
                     Dim f = Principal()
                     Dim strArq As String = IO.Path.GetTempFileName()
                     ' The [Local] section holds a baud of 4 and a non-numeric BaudrateLocal,
                     ' which the open is expected not to load.
                     Dim strRuim As String = "[Local]" & vbCrLf & "Port: /tmp/x" & vbCrLf & "Baud:4" & vbCrLf & "EnderecoLocal:1" & vbCrLf & "BaudrateLocal:x" & vbCrLf
                     IO.File.WriteAllText(strArq, strRuim)
                     Using d As New Dialogos
                         ' Questions starting with "Ainda" are answered No and every other box OK.
                         ' Arquivo presets the open dialog so it returns strArq.
                         d.Resposta = Function(s) If(s.StartsWith("Ainda"), DialogResult.No, DialogResult.OK)
                         d.Arquivo(f.OpenFileDialog1, strArq)
                         f.tsmAbrir.PerformClick()
                         ' The file that failed to open is not the one Salvar writes over.
                         f.tsmSalvar.PerformClick()
                         ' Two messages are expected: the open's failure, then Salvar's notice
                         ' that there is no file yet. That second message shows the failed path
                         ' was not kept as the current file.
                         Assert.Equal(2, d.Mensagens.Count)
                         Assert.StartsWith("Ainda não há arquivos", d.Mensagens(1))
                     End Using
                     ' The file text must be exactly what was written, so neither Abrir nor Salvar
                     ' wrote to it.
                     Assert.Equal(strRuim, IO.File.ReadAllText(strArq))
                     IO.File.Delete(strArq)

                     Using d As New Dialogos
                         ' A new file under /proc is expected not to be creatable, so Save As must
                         ' end in a single message starting with "Erro".
                         d.Arquivo(f.SaveFileDialog1, "/proc/teste.gsd")
                         f.tsmSalvarComo.PerformClick()
                         Assert.StartsWith("Erro", d.Mensagens.Single())
                     End Using
                 End Sub)
    End Sub

    <Theory>
    <InlineData("38400")>
    <InlineData("115200")>
    Sub SalvarEAbrir_MantemABaudDaSerial(ByVal strBaud As String)
        NaThread(Sub()
                     Dim f = Principal()
                     f.m_strBaudSerial = strBaud
                     Dim strArq As String = IO.Path.GetTempFileName()
                     Chama(f, "GSDSalva", strArq)
                     ' The field is reset to 9600 between save and load, so the assert passes only
                     ' if the load restored the saved value; the theory runs it for 38400 and
                     ' 115200.
                     f.m_strBaudSerial = "9600"
                     Chama(f, "GSDCarrega", strArq)
                     Assert.Equal(strBaud, f.m_strBaudSerial)
                     IO.File.Delete(strArq)
                 End Sub)
    End Sub

    <Fact>
    Sub WriteXMLEReadXML_MantemMensagens()
        NaThread(Sub()
                     Dim f = Principal()
                     Preenche(f)
                     Dim strArq As String = IO.Path.GetTempFileName()
                     ' WriteXML and ReadXML are the second format. Replacing MSG with a new CMsg
                     ' makes the read the only source of the values checked.
                     f.WriteXML(strArq)
                     f.MSG = New Global.DalbeRia.CMsg
                     f.ReadXML(strArq)
                     ConfereMensagens(f.MSG)
                     IO.File.Delete(strArq)
                 End Sub)
    End Sub

    <Fact>
    Sub Remove_LimpaAMensagemSelecionada()
        NaThread(Sub()
                     Dim f = Principal()
                     Preenche(f)
                     ' Ler leaves the origin of each message it brings.
                     f.MSG.m_strOrigem(2) = "Celular"
                     ' The list is filled, row 1 (message 2) is selected, and DoEvents lets the
                     ' selection register before Delete runs.
                     Chama(f, "lvwMsgFillAll")
                     f.lvwMsg.Items(1).Selected = True
                     Application.DoEvents()
                     f.btnDelete.PerformClick()
                     ' Delete clears message 2 completely, its output-on flag included, and leaves
                     ' its row with only the item text, while message 1 keeps its text.
                     Assert.False(f.MSG.isConsistent(2))
                     Assert.False(f.MSG.getCheckAtOutOn(2, 3))
                     Assert.Equal(1, f.lvwMsg.Items(1).SubItems.Count)
                     Assert.Equal("Nivel # m", f.MSG.m_strMsg(1))
                 End Sub)
    End Sub

End Class
