Imports System.IO.Ports

Public Class DialogosTests

    <Fact>
    Sub Serial_OKGuardaOQueOpenPortUsa_CancelarNao()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         Using d As New Dialogos
                             ' The handler picks the Unidade's port, 19200, even parity and two
                             ' stop bits and presses OK, so those four strings must end up in the
                             ' form's fields.
                             d.Quando(Of Global.DalbeRia.frmSerial)(Sub(s)
                                                                        s.cmbPorta.Text = u.Porta
                                                                        s.cmbBaudRate.Text = "19200"
                                                                        s.cmbParidade.Text = "Par"
                                                                        s.cmbStopBits.Text = "2"
                                                                        s.btnOK.PerformClick()
                                                                    End Sub)
                             f.SerialToolStripMenuItem.PerformClick()
                         End Using
                         Assert.Equal({u.Porta, "19200", "Par", "2"}, {f.m_strPortaSerial, f.m_strBaudSerial, f.m_strParity, f.m_strStopbits})
                         ' OpenPort must turn the strings into port settings: "Par" becomes
                         ' Parity.Even and "2" becomes StopBits.Two. ClosePort then releases the
                         ' port.
                         Assert.True(Chama(f, "OpenPort"))
                         Assert.Equal(u.Porta, f.SerialPort1.PortName)
                         Assert.Equal(19200, f.SerialPort1.BaudRate)
                         Assert.Equal(Parity.Even, f.SerialPort1.Parity)
                         Assert.Equal(StopBits.Two, f.SerialPort1.StopBits)
                         Chama(f, "ClosePort")

                         Using d As New Dialogos
                             d.Quando(Of Global.DalbeRia.frmSerial)(Sub(s)
                                                                        ' The second opening must show the stored 19200. The
                                                                        ' port and baud typed before Cancel must reach
                                                                        ' neither the form's fields nor Config.BaudRate.
                                                                        Assert.Equal("19200", s.cmbBaudRate.Text)
                                                                        s.cmbBaudRate.Text = "600"
                                                                        s.cmbPorta.Text = "/dev/null"
                                                                        s.btnCancel.PerformClick()
                                                                    End Sub)
                             ' The toolbar button opens the same serial dialog as the menu item.
                             f.tsbSerial.PerformClick()
                         End Using
                         Assert.Equal({u.Porta, "19200"}, {f.m_strPortaSerial, f.m_strBaudSerial})
                         Assert.Equal(19200, Config.BaudRate)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub Pin_Cancelar_NaoEnviaNada()
        Using u As New Unidade
            NaThread(Sub()
                         Dim f = Principal()
                         Porta(u.Porta)
                         Using d As New Dialogos
                             ' Cancel on the PIN prompt ends Gravar without showing any message
                             ' box.
                             d.Quando(Of Global.DalbeRia.frmPin)(Sub(p) p.btnCancel.PerformClick())
                             f.tsmGravar.PerformClick()
                             Assert.Empty(d.Mensagens)
                         End Using
                     End Sub)
            ' After the form is done, the result of LogCom must hold no "<-", so nothing was sent
            ' to the unit.
            Assert.DoesNotContain("<-", u.LogCom("<-"))
        End Using
    End Sub

End Class
