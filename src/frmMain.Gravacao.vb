' Writes the form's configuration to a CellControl device over the serial port as a fixed sequence
' of text commands, each sent as PIN, command name and parameter separated by spaces and each
' acknowledged by a reply containing the letter O. Grava drives the sequence, reading values from
' the form controls, My.Settings, the MSG object and m_strTelefone, and stops at the first command
' that still fails after its retries. The binary frames for ACK, DXQ, DXA and each MSG entry end
' in a Modbus-style CRC-16 held in the shared cks field, which each builder resets to &HFFFF
' before feeding bytes through calccks. OpenPort only opens a closed port, so callers close it
' first, and the progress window must be opened before UpdateProgressBar or CloseProgressBar is
' used.
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Gravação da configuração na CellControl"

    ''' <summary>
    ''' Sends the configuration items in a fixed order. Any failed command closes the progress
    ''' window and the port, then returns, so earlier items stay written on the device and later
    ''' ones are never sent. The maximum of 175 covers the 155 increments below: 8 single commands,
    ''' 16 in the PER and TEL loops, 4 per message for 32 messages, DXQ, DXA and the final one.
    ''' </summary>
    Private Sub Grava()
        Dim i, j As Byte
        Dim nParametro As Double
        Dim strParametro As String

        ' The stored PIN must be exactly four characters, because it prefixes every command sent
        ' below.
        If Len(My.Settings.PIN) <> 4 Then
            MsgBox("Erro no PIN digitado")
            Exit Sub
        End If

        OpenProgressBar("Gravando configuração...", 175)

        ' OpenPort returns False when the port is already open, so the port is closed first to let
        ' the open below succeed.
        ClosePort()

        If OpenPort() = True Then
            ' PIN
            UpdateProgressBar("Gravando PIN...")
            If EnviaComando(My.Settings.PIN, "PIN", My.Settings.PIN) = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' ADD
            UpdateProgressBar("Gravando ADD...")
            If EnviaComando(My.Settings.PIN, "ADD", numAdd.Text) = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' BAU
            UpdateProgressBar("Gravando BAUDRATE...")
            ' Sends the baud index and the parity index, with a trailing space. When the second
            ' stop-bit option is selected, the value 3 replaces the parity index. For example,
            ' baud index 2 with parity index 1 and stop-bit index 0 gives "2 1 ".
            strParametro = String.Format("{0} {1} ", _
                    cmbBaudRate.SelectedIndex, _
                    IIf(cmbStopBits.SelectedIndex = 1, 3, cmbParidade.SelectedIndex))

            If EnviaComando(My.Settings.PIN, "BAU", strParametro) = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' CSD
            UpdateProgressBar("Gravando CSD...")
            ' CSD, NUM, OTL and PTX are sent with fixed values rather than values from the form.
            If EnviaComando(My.Settings.PIN, "CSD", "000 000 000") = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' NUM
            UpdateProgressBar("Gravando NUM...")
            If EnviaComando(My.Settings.PIN, "NUM", "0") = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' OTL
            UpdateProgressBar("Gravando OTL...")
            If EnviaComando(My.Settings.PIN, "OTL", "222") = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' ACK
            UpdateProgressBar("Gravando ACK...")
            ' The ACK parameter is the binary frame from MontaACK, CRC included.
            If EnviaComando(My.Settings.PIN, "ACK", MontaACK()) = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' PTX
            UpdateProgressBar("Gravando PTX...")
            If EnviaComando(My.Settings.PIN, "PTX", "0") = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            ' Each of the 8 PER words packs 32 check states of row i in MSG into a bit mask, with
            ' check j setting bit j-1. If only checks 1 and 3 are set, the value sent is 1 + 4 =
            ' 5.
            For i = 1 To 8
                nParametro = 0
                For j = 1 To 32
                    ' IIf yields the string "1" or "0", and the multiplication converts it to a
                    ' number before it is scaled by the power of two.
                    nParametro = nParametro + (IIf(MSG.getCheckAt(j, i) = True, "1", "0") * (2 ^ (j - 1)))
                Next j
                UpdateProgressBar("Gravando PER" & Format(i, "00") & "...")
                If EnviaComando(My.Settings.PIN, "PER" & Format(i, "00"), nParametro) = False Then
                    CloseProgressBar()
                    ClosePort()
                    MsgBox("Erro na configuração do CellControl")
                    Exit Sub
                End If
                ' DoEvents lets the form repaint between commands, since the whole sequence runs
                ' on the UI thread.
                Application.DoEvents()
            Next
            For i = 1 To 8
                UpdateProgressBar("Gravando TEL" & Format(i, "00") & "...")
                If EnviaComando(My.Settings.PIN, "TEL" & Format(i, "00"), m_strTelefone(i)) = False Then
                    CloseProgressBar()
                    ClosePort()
                    MsgBox("Erro na configuração do CellControl")
                    Exit Sub
                End If
                Application.DoEvents()
            Next
            ' Gravação das mensagens
            For i = 1 To 32
                UpdateProgressBar("Gravando SMS" & Format(i, "00") & "...")
                ' A message holding a single space is sent as an empty SMS parameter.
                If MSG.m_strMsg(i) = " " Then
                    If EnviaComando(My.Settings.PIN, "SMS" & Format(i, "00"), "") = False Then
                        CloseProgressBar()
                        ClosePort()
                        MsgBox("Erro na configuração do CellControl")
                        Exit Sub
                    End If
                Else
                    If EnviaComando(My.Settings.PIN, "SMS" & Format(i, "00"), MSG.m_strMsg(i)) = False Then
                        CloseProgressBar()
                        ClosePort()
                        MsgBox("Erro na configuração do CellControl")
                        Exit Sub
                    End If
                End If
                Dim nPosX As Byte
                ' InStr is 1-based and returns 0 when there is no '#'. For "Nivel #" it returns 7,
                ' so "06 08" is sent as the zero-based position; a message without '#' sends "00
                ' 00".
                nPosX = InStr(MSG.m_strMsg(i), "#")
                UpdateProgressBar("Gravando POS" & Format(i, "00") & "...")
                If nPosX <> 0 Then
                    If EnviaComando(My.Settings.PIN, "POS" & Format(i, "00"), Format(nPosX - 1, "00") & " 08") = False Then
                        CloseProgressBar()
                        ClosePort()
                        MsgBox("Erro na configuração do CellControl")
                        Exit Sub
                    End If
                Else
                    If EnviaComando(My.Settings.PIN, "POS" & Format(i, "00"), "00 00") = False Then
                        CloseProgressBar()
                        ClosePort()
                        MsgBox("Erro na configuração do CellControl")
                        Exit Sub
                    End If
                End If
                UpdateProgressBar("Gravando LIN" & Format(i, "00") & "...")
                ' Sends three values padded to three digits with a leading sign, plus the
                ' decimal-point code from posPT. For example, 5, 12 and 100 with format "000.0"
                ' give "+005 +012 +100 1".
                If EnviaComando(My.Settings.PIN, "LIN" & Format(i, "00"), Format(MSG.m_nA1(i), "+000") & " " & _
                                                                     Format(MSG.m_nA2(i), "+000") & " " & _
                                                                     Format(MSG.m_nBB(i), "+000") & " " & _
                                                                     posPT(i)) = False Then
                    CloseProgressBar()
                    ClosePort()
                    MsgBox("Erro na configuração do CellControl")
                    Exit Sub
                End If
                UpdateProgressBar("Gravando MSG" & Format(i, "00") & "...")
                ' The frame is stored in MSG.m_strMsgSerial as well as sent, so MSG keeps the last
                ' frame written for each message.
                MSG.m_strMsgSerial(i) = MontaStringTx(i)
                If EnviaComando(My.Settings.PIN, "MSG" & Format(i, "00"), MSG.m_strMsgSerial(i)) = False Then
                    CloseProgressBar()
                    ClosePort()
                    MsgBox("Erro na configuração do CellControl")
                    Exit Sub
                End If
                Application.DoEvents()
            Next
            UpdateProgressBar("Gravando DXQ...")
            If EnviaComando(My.Settings.PIN, "DXQ", MontaDXQ()) = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            UpdateProgressBar("Gravando DXA...")
            If EnviaComando(My.Settings.PIN, "DXA", MontaDXA()) = False Then
                CloseProgressBar()
                ClosePort()
                MsgBox("Erro na configuração do CellControl")
                Exit Sub
            End If
            UpdateProgressBar("Terminado.")
            CloseProgressBar()

            ' Switching to run mode is optional and uses a new progress window sized for its two
            ' increments.
            If MsgBox("Configuracao gravada. Deseja colocar CellControl em Modo Execução?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                OpenProgressBar("Gravando configuração...", 2)
                ' Run
                UpdateProgressBar("Colocando em execução...")
                If EnviaComando(My.Settings.PIN, "RUN", "1") = False Then
                    CloseProgressBar()
                    ClosePort()
                    MsgBox("Erro na configuração do CellControl")
                    Exit Sub
                End If
                UpdateProgressBar("Terminado.")
                CloseProgressBar()
            End If
        Else
            ' Only the progress window needs closing here. OpenPort has already shown a message
            ' when the port name is empty or the open threw.
            frmProgressBar.Close()
        End If
        ClosePort()
    End Sub

    ''' <summary>
    ''' Maps the decimal-point format of message i to the number of decimal places, from "0000"
    ''' giving "0" to ".0000" giving "4". A format not in the list also yields "0".
    ''' </summary>
    Private Function posPT(ByVal i As Object) As String
        Dim strRet As String = "0"
        If MSG.m_strPt(i) = "0000" Then
            strRet = "0"
        ElseIf MSG.m_strPt(i) = "000.0" Then
            strRet = "1"
        ElseIf MSG.m_strPt(i) = "00.00" Then
            strRet = "2"
        ElseIf MSG.m_strPt(i) = "0.000" Then
            strRet = "3"
        ElseIf MSG.m_strPt(i) = ".0000" Then
            strRet = "4"
        End If
        Return strRet
    End Function
    ''' <summary>
    ''' Builds the six-byte DXQ frame: header bytes 1 and 4, the values 0 and 12, then the CRC low
    ''' byte and high byte. The header bytes are not passed to calccks, so the CRC covers only the
    ''' two value bytes.
    ''' </summary>
    Private Function MontaDXQ() As String
        Dim strRet As String
        Dim nValor As Integer

        '--- DX01 Data proxima medida
        cks = &HFFFF
        strRet = ""
        nValor = 0
        strRet = strRet & Chr(&H1) & Chr(&H4)
        strRet = strRet & Chr(nValor)
        calccks(nValor)

        '--- DX01 Indice de medidas
        nValor = 12 '6 Qtd.para 1200 bps, 12 Qtd.para 2400 bps
        strRet = strRet & Chr(nValor)
        calccks(nValor)
        strRet = strRet & Chr(LoByte(cks))
        strRet = strRet & Chr(HiByte(cks))
        MontaDXQ = strRet
    End Function

    ''' <summary>
    ''' Builds the DXA frame from header bytes 2 and 4, then 165 and 254, then the CRC. As in
    ''' MontaDXQ, only the bytes after the header enter the checksum.
    ''' </summary>
    Private Function MontaDXA() As String
        Dim strRet As String

        cks = &HFFFF

        strRet = strRet & Chr(2) & Chr(4)
        strRet = strRet & Chr(165)
        calccks(165)
        strRet = strRet & Chr(254)
        calccks(254)
        strRet = strRet & Chr(LoByte(cks))
        strRet = strRet & Chr(HiByte(cks))
        MontaDXA = strRet

    End Function

    ''' <summary>
    ''' Builds the frame for message i in this order: the MSG.m_nCjDx and MSG.m_nEndDx bytes, a
    ''' 16-bit register number, a properties byte of 1, the 16-bit MSG.m_nValor, and the CRC. The
    ''' two leading bytes are outside the checksum. Both 16-bit fields go high byte first, while the
    ''' CRC is appended low byte first.
    ''' </summary>
    Public Function MontaStringTx(ByVal i As Byte) As String
        Dim strRet As String
        Dim nValor As Integer
        Dim nTotValor As Long

        '--- Código do fabricante
        cks = &HFFFF
        strRet = ""
        nValor = 0
        strRet = strRet & Chr(MSG.m_nCjDx(i))
        strRet = strRet & Chr(MSG.m_nEndDx(i))
        ' The register is offset by 40000. For example, variable 5 gives 40005 = &H9C45, which is
        ' sent as bytes &H9C and &H45.
        nTotValor = 40000 + MSG.m_nVariavel(i)
        strRet = strRet & Chr(HiByte(nTotValor))
        strRet = strRet & Chr(LoByte(nTotValor))
        calccks(HiByte(nTotValor))
        calccks(LoByte(nTotValor))


        '--- DX04 Propriedades
        nValor = 1
        strRet = strRet & Chr(nValor)
        calccks(nValor)

        '--- DX05 Valor Decimal
        nTotValor = MSG.m_nValor(i)
        strRet = strRet & Chr(HiByte(nTotValor))
        strRet = strRet & Chr(LoByte(nTotValor))
        calccks(HiByte(nTotValor))
        calccks(LoByte(nTotValor))


        '--- DX06 CRC
        strRet = strRet & Chr(LoByte(cks))
        strRet = strRet & Chr(HiByte(cks))

        MontaStringTx = strRet
    End Function

#End Region


#Region "Envio de comando serial"

    ''' <summary>
    ''' Sends the command up to three times. An attempt succeeds when the reply contains an 'O'. A
    ''' write error or a read error other than a timeout shows a message and fails at once, with no
    ''' retry.
    ''' </summary>
    Private Function EnviaComando(ByVal strPin As String, ByVal strCmd As String, ByVal strParameter As String) As Boolean
        Dim nTryCount As Integer = 1
        Do
            Try
                SerialPort1.Write(strPin & " " & strCmd & " " & strParameter)
                ' Waits until the driver's output buffer is empty, so the 100 ms pause below
                ' starts only after the whole command has left.
                While SerialPort1.BytesToWrite > 0
                    ' Wait
                    Threading.Thread.Sleep(1)
                End While
            Catch ex As Exception
                MsgBox("Exception. Erro ao enviar comando para o equipamento.")
                Return False
            End Try

            Threading.Thread.Sleep(100)

            Dim strMsgIn As Char()
            ' The buffer holds 256 chars and Read fills at most 255 of them. A timeout is
            ' swallowed, so the buffer stays filled with NUL chars, no 'O' is found, and the loop
            ' tries again.
            strMsgIn = New Char(255) {}
            Try
                SerialPort1.ReadTimeout = 3000
                SerialPort1.Read(strMsgIn, 0, 255)
            Catch ex As TimeoutException
            Catch ex As Exception
                MsgBox("RX: Exception erro ao ler resposta do cellcontrol")
                Return False
            End Try
            ' Any 'O' anywhere in what was read counts as acknowledgement, whatever else the reply
            ' contains.
            If strMsgIn.Contains("O"c) Then
                Return True
            End If
            nTryCount += 1
        Loop Until nTryCount > 3

        MsgBox("Timeout. Não recebeu resposta do equipamento.")
        Return False
    End Function

    ''' <summary>
    ''' Works like EnviaComando, but writes strCmd as it is, with no PIN prefix. It succeeds when
    ''' the reply contains the first character of strAnswer, which CChar takes.
    ''' </summary>
    Private Function EnviaBytes(ByVal strCmd As String, ByVal strAnswer As String) As Boolean
        Dim nTryCount As Integer = 1
        Do
            Try
                SerialPort1.Write(strCmd)
                While SerialPort1.BytesToWrite > 0
                    ' Wait
                    Threading.Thread.Sleep(1)
                End While
            Catch ex As Exception
                MsgBox("Exception. Erro ao enviar comando para o equipamento.")
                Return False
            End Try

            Threading.Thread.Sleep(100)

            Dim strMsgIn As Char()
            strMsgIn = New Char(255) {}
            Try
                SerialPort1.ReadTimeout = 3000
                SerialPort1.Read(strMsgIn, 0, 255)
            Catch ex As TimeoutException
            Catch ex As Exception
                MsgBox("RX: Exception erro ao ler resposta do cellcontrol")
                Return False
            End Try
            If strMsgIn.Contains(CChar(strAnswer)) Then
                Return True
            End If
            nTryCount += 1
        Loop Until nTryCount > 3

        MsgBox("Timeout. Não recebeu resposta do equipamento.")
        Return False
    End Function

#End Region

#Region "Abrir e Fechar porta serial"

    ''' <summary>
    ''' Resets the bar to 0 with the given maximum and shows the window owned by this form. Update
    ''' forces a repaint, because no messages are pumped while Grava runs.
    ''' </summary>
    Private Function OpenProgressBar(ByVal strText As String, ByVal nMax As Integer)
        frmProgressBar.Show(Me)
        frmProgressBar.lb1.Text = strText
        frmProgressBar.lb2.Text = "Abrindo porta serial..."
        frmProgressBar.ProgressBar1.Value = 0
        frmProgressBar.ProgressBar1.Maximum = nMax
        frmProgressBar.Update()
        Threading.Thread.Sleep(50)
        Return True
    End Function

    ''' <summary>
    ''' Each call advances the bar by one. Callers must keep their number of calls within the
    ''' maximum given to OpenProgressBar, because a ProgressBar rejects a Value above its Maximum.
    ''' </summary>
    Private Function UpdateProgressBar(ByVal strText As String)
        frmProgressBar.lb2.Text = strText
        frmProgressBar.ProgressBar1.Value += 1
        frmProgressBar.Update()
        Return True
    End Function

    ''' <summary>
    ''' Fills the bar and holds it briefly on screen before closing the window. The next
    ''' OpenProgressBar call shows it again.
    ''' </summary>
    Private Function CloseProgressBar()
        frmProgressBar.lb2.Text = "Finalizado..."
        frmProgressBar.ProgressBar1.Value = frmProgressBar.ProgressBar1.Maximum
        frmProgressBar.Update()
        Threading.Thread.Sleep(100)
        frmProgressBar.Close()
    End Function

    ''' <summary>
    ''' Configures and opens the port only when it is closed, using 8 data bits, no handshake and
    ''' DTR on. It returns True only when it has just opened the port; an already open port, an
    ''' empty port name or a failed Open all give False.
    ''' </summary>
    Private Function OpenPort()
        If Not SerialPort1.IsOpen Then
            ' Maps the stored parity names to Parity values. Any other stored name is rewritten to
            ' "Nenhuma" and treated as no parity.
            If My.Settings.Parity = "Nenhuma" Then
                SerialPort1.Parity = IO.Ports.Parity.None
            ElseIf My.Settings.Parity = "Par" Then
                SerialPort1.Parity = IO.Ports.Parity.Even
            ElseIf My.Settings.Parity = "Impar" Then
                SerialPort1.Parity = IO.Ports.Parity.Odd
            Else
                My.Settings.Parity = "Nenhuma"
                SerialPort1.Parity = IO.Ports.Parity.None
            End If
            SerialPort1.DataBits = 8
            ' StopBits and BaudRate come straight from the saved settings, while the BAU command
            ' sends the values chosen on the form.
            SerialPort1.StopBits = My.Settings.Stopbits
            SerialPort1.Handshake = IO.Ports.Handshake.None
            SerialPort1.DtrEnable = True
            SerialPort1.ReadTimeout = 3000
            SerialPort1.WriteTimeout = 1000

            If My.Settings.SerialPort = "" Then
                MsgBox("Porta serial nao configurada!")
                Return False
            Else
                SerialPort1.PortName = My.Settings.SerialPort
                SerialPort1.BaudRate = My.Settings.BaudRate
                Try
                    ' Open the serial port.
                    SerialPort1.Open()
                Catch ex As Exception
                    MsgBox("Erro ao abrir Porta Serial!")
                    Return False
                End Try
                Return True
            End If
        End If
        Return False
    End Function

    Private Function ClosePort()
        SerialPort1.Close()
        Return True
    End Function
#End Region

#Region "CRC e Checksum"
    ''' <summary>
    ''' Builds the ACK frame: header bytes 2 and 3, the byte 6, then the CRC of the 6 alone, low
    ''' byte first.
    ''' </summary>
    Public Function MontaACK() As String
        Dim strRet As String


        '--- Código do fabricante
        cks = &HFFFF
        strRet = ""

        strRet = strRet & Chr(2) & Chr(3)
        strRet = strRet & Chr(6)
        calccks(6)

        strRet = strRet & Chr(LoByte(cks))
        strRet = strRet & Chr(HiByte(cks))
        MontaACK = strRet
    End Function
    ''' <summary>
    ''' Keeps the low 8 bits, so 40005 gives 69 (&amp;H45).
    ''' </summary>
    Public Function LoByte(ByVal Val As Long) As Byte
        Return Val And 255
    End Function
    ''' <summary>
    ''' Shifts right by 8 bits and masks the result, so 40005 gives 156 (&amp;H9C). The zero branch
    ''' returns what the formula would give anyway.
    ''' </summary>
    Public Function HiByte(ByVal Val As Long) As Byte
        If Val = 0 Then
            Return 0
        Else
            Return (Val \ 256) And 255
        End If
    End Function
    ''' <summary>
    ''' Folds one byte into cks, least significant bit first. For each bit, cks shifts right one
    ''' place and is XORed with &amp;HA001 whenever the data bit differs from the old low bit of
    ''' cks. From &amp;HFFFF, a zero data bit gives &amp;H7FFF XOR &amp;HA001 = &amp;HDFFE. The byte
    ''' is returned unchanged; the result lives only in cks.
    ''' </summary>
    Public Function calccks(ByVal c As Byte) As Byte
        On Error Resume Next
        Dim b, j As Long
        Dim d As Byte

        d = c
        For j = 0 To 7
            b = d Xor cks
            b = b And 1
            cks = cks \ 2
            If b > 0 Then
                cks = cks Xor &HA001
            End If
            d = d \ 2
        Next j

        calccks = c

    End Function

#End Region

    ''' <summary>
    ''' Asks for the PIN, saves it, and sends RUN 1 with two progress steps. The port and progress
    ''' window are closed whether or not the device acknowledged, because the result of EnviaComando
    ''' is not checked.
    ''' </summary>
    Private Sub tsmRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRun.Click
        ' Rotina para colocar a CellControl em modo Run
        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text
            OpenProgressBar("Gravando configuração...", 2)
            If OpenPort() = True Then
                UpdateProgressBar("Colocando em execução...")
                EnviaComando(My.Settings.PIN, "RUN", "1")

                UpdateProgressBar("Fechando porta serial...")
                CloseProgressBar()
                ClosePort()
            Else
                MsgBox("Porta Serial esta em uso por outro aplicativo.")
                frmProgressBar.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The PIN dialog is prefilled with the stored PIN, and an accepted PIN is saved to the
    ''' settings before Grava checks its length and uses it.
    ''' </summary>
    Private Sub tsbGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGravar.Click
        ' Menu de grava configuração na CellControl
        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text
            Grava()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmIndices.ShowDialog(Me)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmIndices.ShowDialog(Me)
    End Sub

End Class
