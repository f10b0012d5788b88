''' <summary>
''' A timer-driven loop that opens the configured serial port, sends the PIN followed by " STA 1",
''' and appends whatever arrives to txtRecv1 on each tick until OK is pressed. After OK it sends "
''' STA 0", closes the port and closes the form with OK. Load resets est_estado to 0 and starts
''' Timer1. Each tick turns the timer off and turns it back on only while the loop continues. bStop
''' is the only link between the OK button and the loop.
''' </summary>
Public Class frmDebug

#Region "VARIAVEIS"
    ''' <summary>
    ''' Step of Timer1_Tick: 0 opens the port and starts, 1 polls for data, and 2 stops and closes.
    ''' Any other value does nothing and leaves the timer off.
    ''' </summary>
    Private est_estado As Integer
    Private bStop As Boolean
#End Region

#Region "FUNCOES E ROTINAS"

#Region "Conexao com Porta Serial"
    ''' <summary>
    ''' Returns True only when this call opened the port, so an already open port also returns False
    ''' and makes Timer1_Tick close the form.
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
                ' An unrecognised parity value is overwritten in My.Settings, so later reads see
                ' "Nenhuma".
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

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only raises the flag; the next tick in state 1 moves to state 2.
        bStop = True
    End Sub
    Private Sub btnCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiar.Click
        'Clear previous content
        Clipboard.Clear()
        'Set new content
        If txtRecv1.Text <> "" Then
            Clipboard.SetText(txtRecv1.Text)
        End If
    End Sub

#End Region
    Private Sub frmDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtRecv1.Text = ""
        bStop = False
        Timer1.Interval = 200
        Timer1.Enabled = True
        est_estado = 0
    End Sub

    Private Sub frmDebug_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim sRotina As String = "mnuDepurar_Click"
        ' On any error a message box names sRotina, then Resume Next continues after the failing
        ' statement. For example, a failed write in state 0 still sets state 1 and restarts the
        ' timer.
        On Error GoTo Trata_Erro
        ' Indexes run 0..256, so a read of at most 255 leaves room for the terminator at index
        ' BytesRead.
        Dim buffer(256) As Char
        Dim BytesRead As Integer

        Timer1.Enabled = False
        ' Load gives 200 ms before the first tick, and every later tick waits 300 ms.
        Timer1.Interval = 300

        Select Case est_estado
            Case 0

                txtRecv1.Text = ""
                If OpenPort() = False Then
                    ' OpenPort has said why; the form closes instead of failing on every tick.
                    Me.Close()
                    Exit Sub
                End If
                SerialPort1.Write(My.Settings.PIN + " STA 1")
                est_estado = 1
                Timer1.Enabled = True

            Case 1

                ' Verifica se algum byte foi recebido
                If SerialPort1.BytesToRead > 0 Then

                    ' Inclui a temporizacao
                    SerialPort1.ReadTimeout = My.Settings.Timeout

                    ' Le da porta serial
                    BytesRead = SerialPort1.Read(buffer, 0, 255)

                    ' Coloca a NullTerminatedString
                    buffer(BytesRead) = ChrW(0)

                    ' Escreve o resultado da Leitura
                    txtRecv1.AppendText(New String(buffer, 0, BytesRead))

                End If

                ' The stop check comes after the read, so data already waiting on that tick is
                ' still shown.
                If bStop = True Then
                    est_estado = 2
                End If

                Timer1.Enabled = True


            Case 2

                ' Para de mandar informações
                SerialPort1.Write(My.Settings.PIN + " STA 0")
                Timer1.Enabled = False
                ClosePort()
                est_estado = 0

                ' DialogResult is set before Close so the caller sees OK.
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            Case Else

        End Select

        Exit Sub

Trata_Erro:

        MsgBox(sRotina & ": " & Err.Number & " " & Err.Description, , sRotina)
        Resume Next

    End Sub
End Class
