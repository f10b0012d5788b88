''' <summary>Hardware > Lista de Telefones and its edit dialog.</summary>
Public Class TelefonesTests

    <Fact>
    Sub Edita_RecusaOQueNaoSaoDigitosEGuardaONumero()
        NaThread(Sub()
                     Dim f = Principal()
                     ' The phone count is set to 8 before the phone list is opened.
                     Config.totalTelefones = 8
                     Dim strNaLista As String = "", strDuploClique As String = ""
                     ' One entry a time the dialog is found open: a refused one must leave it open.
                     Dim numeros As New Queue(Of String)({"12a4", "", "5551234", "5552222"})
                     Using d As New Dialogos
                         ' Each opening of the edit dialog takes the next number: "12a4" is
                         ' refused as not digits, "" is refused as empty, "5551234" is kept for
                         ' phone 1, and "5552222" is taken by the double click on row 1.
                         d.Quando(Of Global.DalbeRia.frmEditaTelefone)(Sub(x)
                                                                           x.txtTelefone.Text = numeros.Dequeue()
                                                                           x.btnOK.PerformClick()
                                                                       End Sub)
                         d.Quando(Of Global.DalbeRia.frmTelefones)(Sub(x)
                                                                       x.lvwTelefones.Items(0).Selected = True
                                                                       x.btnEdita.PerformClick()
                                                                       ' Column 1 of the first row is read right after
                                                                       ' Edita, to show that the list changes along with
                                                                       ' m_strTelefone(1).
                                                                       strNaLista = x.lvwTelefones.Items(0).SubItems(1).Text
                                                                       ' A double click edits a phone as Edita does.
                                                                       x.lvwTelefones.Items(0).Selected = False
                                                                       x.lvwTelefones.Items(1).Selected = True
                                                                       Chama(x, "lvwTelefones_DoubleClick", x.lvwTelefones, EventArgs.Empty)
                                                                       ' Phone 2 already holds the new number before OK on
                                                                       ' the phone list, so the edit goes straight into the
                                                                       ' form's field.
                                                                       strDuploClique = f.m_strTelefone(2)
                                                                       x.btnOK.PerformClick()
                                                                   End Sub)
                         f.tsbTelefones.PerformClick()
                         Assert.Equal({"Telefone deve conter apenas numeros", "Preencha o numero do telefone"}, d.Mensagens)
                     End Using
                     Assert.Empty(numeros)
                     Assert.Equal("5551234", strNaLista)
                     Assert.Equal("5551234", f.m_strTelefone(1))
                     Assert.Equal("5552222", strDuploClique)
                 End Sub)
    End Sub

End Class
