''' <summary>The message dialog (frmIndices), opened from the message list as the program does.</summary>
Public Class MensagemTests

    <Fact>
    Sub MensagemDe21Caracteres_ERecusadaEODialogoEspera()
        NaThread(Sub()
                     Dim f = Principal()
                     ' Selecting row 0 and calling the double-click handler opens the editor for
                     ' message 1.
                     f.lvwMsg.Items(0).Selected = True
                     ' One entry a time the dialog is found open: a refused one must leave it open.
                     Dim textos As New Queue(Of String)({"ABCDEFGHIJKLMNOPQRSTU", "ABCDEFGHIJKLMNOPQRST"})
                     Using d As New Dialogos
                         d.Quando(Of Global.DalbeRia.frmIndices)(Sub(x)
                                                                     x.txtSMS.Text = textos.Dequeue()
                                                                     x.btnOK.PerformClick()
                                                                 End Sub)
                         Chama(f, "lvwMsg_DoubleClick", f.lvwMsg, EventArgs.Empty)
                         ' The 21-character text gets a single size message and the dialog stays
                         ' open. The 20-character text then goes into both MSG and the list, and
                         ' the empty queue shows that both texts were used.
                         Assert.Equal({"Tamanho maximo para cada SMS é de 20 caracteres."}, d.Mensagens)
                     End Using
                     Assert.Empty(textos)
                     Assert.Equal("ABCDEFGHIJKLMNOPQRST", f.MSG.m_strMsg(1))
                     Assert.Equal("ABCDEFGHIJKLMNOPQRST", f.lvwMsg.Items(0).SubItems(1).Text)
                 End Sub)
    End Sub

    <Fact>
    Sub FrameModbusEscrita_MostraEnderecoRegistroValorECRC()
        NaThread(Sub()
                     Dim f = Principal()
                     ' Unit address 1 and row 1 (message 2) feed the frame, and cboValor index 3
                     ' gives value 3. The frame is read before Cancel, so nothing is stored.
                     f.numAdd.Value = 1
                     f.lvwMsg.Items(1).Selected = True
                     Dim strFrame As String = ""
                     Using d As New Dialogos
                         d.Quando(Of Global.DalbeRia.frmIndices)(Sub(x)
                                                                     x.cboValor.SelectedIndex = 3
                                                                     strFrame = x.txtFrameTx.Text
                                                                     x.btnCancel.PerformClick()
                                                                 End Sub)
                         Chama(f, "lvwMsg_DoubleClick", f.lvwMsg, EventArgs.Empty)
                     End Using
                     ' Address 1, Write Single Register, register 1 (message 2 less one), value 3.
                     Assert.Equal(" 01 06 00 01 00 03 98 0B", strFrame)
                 End Sub)
    End Sub

End Class
