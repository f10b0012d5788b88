''' <summary>
''' Checks the main window after Novo from both the menu and the toolbar: 32 message rows numbered
''' up to 32, ten baud rates with 9600 chosen, and the fixed parity and stop bit entries. It also
''' checks that parity and two stop bits exclude each other. Choosing Par or Impar resets the stop
''' bits to index 0, and choosing two stop bits resets the parity to Nenhum, whichever is set first.
''' </summary>
Public Class JanelaPrincipalTests

    <Fact>
    Sub InicioENovo_Carregam32MensagensEListasDaSerial()
        NaThread(Sub()
                     Dim f = Principal()
                     f.tsmNovo.PerformClick()
                     f.tsbNovo.PerformClick()
                     Assert.Equal(32, f.lvwMsg.Items.Count)
                     Assert.Equal("32", f.lvwMsg.Items(31).Text)
                     Assert.Equal(10, f.cmbBaudRate.Items.Count)
                     Assert.Equal("9600", f.cmbBaudRate.Text)
                     Assert.Equal({"Nenhum", "Par", "Impar"}, f.cmbParidade.Items.Cast(Of String)())
                     Assert.Equal({"1", "2"}, f.cmbStopBits.Items.Cast(Of String)())
                     f.cmbParidade.SelectedIndex = 1
                     f.cmbStopBits.SelectedIndex = f.cmbStopBits.Items.Count - 1
                     Assert.Equal(0, f.cmbParidade.SelectedIndex)
                 End Sub)
    End Sub

    <Fact>
    Sub ParidadeEDoisStopBits_SeExcluem()
        NaThread(Sub()
                     Dim f = Principal()
                     f.cmbStopBits.SelectedIndex = 1
                     f.cmbParidade.SelectedIndex = 2
                     Assert.Equal(0, f.cmbStopBits.SelectedIndex)
                     f.cmbStopBits.SelectedIndex = 1
                     Assert.Equal(0, f.cmbParidade.SelectedIndex)
                 End Sub)
    End Sub

End Class
