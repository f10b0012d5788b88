''' <summary>
''' Hardware > Nível do Sinal da Antena: pede o nível (0 a 31) com o comando CSQ e o mostra.
''' </summary>
Public Class frmNivelSinal

#Region "Conexao com Porta Serial"
    ''' <summary>
    ''' Returns True only when this call opened the port; if the port is already open it returns
    ''' False, so the Load handler sends nothing.
    ''' </summary>
    Public Function OpenPort() As Boolean

        If SerialPort1.IsOpen = False Then

            ' Checar o tipo de Parity
            If My.Settings.Parity = "Nenhuma" Then
                SerialPort1.Parity = IO.Ports.Parity.None
            ElseIf My.Settings.Parity = "Par" Then
                SerialPort1.Parity = IO.Ports.Parity.Even
            ElseIf My.Settings.Parity = "Impar" Then
                SerialPort1.Parity = IO.Ports.Parity.Odd
            Else
                ' Any parity text other than the three known ones is written back to the settings
                ' as "Nenhuma", and the port runs without parity.
                My.Settings.Parity = "Nenhuma"
                SerialPort1.Parity = IO.Ports.Parity.None
            End If

            SerialPort1.DataBits = 8
            SerialPort1.StopBits = My.Settings.Stopbits
            SerialPort1.Handshake = IO.Ports.Handshake.None
            SerialPort1.DtrEnable = True

            ' Ajustando o TimeOut
            SerialPort1.ReadTimeout = 3000
            SerialPort1.WriteTimeout = 1000

            ' Verificar se esta configurado a porta COM
            If My.Settings.SerialPort = "" Then
                MsgBox("Porta serial nao configurada!")
                ' Returns before PortName is set, so no open is attempted.
                Return False
            End If

            ' Ajustando porta COM
            SerialPort1.PortName = My.Settings.SerialPort
            SerialPort1.BaudRate = My.Settings.BaudRate

            Try
                ' Abrindo Porta COM
                SerialPort1.Open()
            Catch ex As Exception
                MsgBox("Erro ao abrir Porta Serial!")
                Return False
            End Try

            Return True
        Else
            Return False
        End If

    End Function

    Private Function ClosePort()
        SerialPort1.Close()
        Return True
    End Function

#End Region

    Private Sub frmNivelSinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim buffer(255) As Char
        Dim strResp As String

        lbNivel.Text = "-"
        ProgressBar1.Value = 0
        ' On failure the label stays "-" and the bar stays at 0.
        If OpenPort() = False Then Exit Sub

        Try
            ' The command is the stored PIN, a space and CSQ, with no terminator.
            SerialPort1.Write(My.Settings.PIN + " CSQ")
            ' Replaces the 3000 ms set in OpenPort for this read.
            SerialPort1.ReadTimeout = My.Settings.Timeout
            ' One Read takes whatever has arrived, up to 255 characters; only the count it returns
            ' is used, and Trim drops the padding, so "18" followed by spaces becomes "18".
            strResp = Trim(New String(buffer, 0, SerialPort1.Read(buffer, 0, 255)))
            ' A reply of "18" is shown, while "ERR" or "99" gives "Falha no comando."
            If IsNumeric(strResp) AndAlso CInt(strResp) >= 0 AndAlso CInt(strResp) <= 31 Then
                lbNivel.Text = strResp
                ProgressBar1.Value = CInt(strResp)
            Else
                MsgBox("Falha no comando.")
            End If
        Catch ex As TimeoutException
            MsgBox("Timeout. Não recebeu resposta do equipamento.")
        Catch ex As Exception
            MsgBox("RX: Exception")
        End Try
        ' Runs after every outcome of the Try, so a port opened here is always closed again.
        ClosePort()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
