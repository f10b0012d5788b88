''' <summary>
''' Hardware > Serial: mostra e edita a porta, a velocidade, a paridade e os stop bits de
''' My.Settings, de onde OpenPort os lê. Só o OK grava os valores.
''' </summary>
Public Class frmSerial

    ' O mesmo formulário volta a cada ShowDialog, por isso os valores são lidos cada vez que aparece.
    Private Sub frmSerial_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        cmbPorta.Items.Clear()
        cmbPorta.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        ' Aceita também um nome digitado, que não esteja na lista.
        cmbPorta.Text = My.Settings.SerialPort

        Dim i As Integer = cmbBaudRate.Items.IndexOf(CStr(My.Settings.BaudRate))
        cmbBaudRate.SelectedIndex = IIf(i < 0, cmbBaudRate.Items.IndexOf("9600"), i)
        cmbParidade.SelectedIndex = Math.Max(0, cmbParidade.Items.IndexOf(My.Settings.Parity))
        cmbStopBits.SelectedIndex = Math.Max(0, cmbStopBits.Items.IndexOf(CStr(My.Settings.Stopbits)))
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.SerialPort = Trim(cmbPorta.Text)
        My.Settings.BaudRate = cmbBaudRate.Text
        My.Settings.Parity = cmbParidade.Text
        My.Settings.Stopbits = cmbStopBits.Text
    End Sub

End Class
