' Edits one indexed message entry: an SMS text of up to 20 characters, a list of phones to check,
' and a serial command built as a Modbus RTU frame. When the address, register or value combos
' change, UpdateButons rebuilds a Write Single Register frame and a Read Holding Registers frame
' with MontaStringTx and MontaStringRx and shows both in hex. Both builders share the cks field,
' which calccks updates as a CRC-16 one byte at a time, so each frame resets it before its first
' byte. Sending asks for the PIN, reopens the serial port and writes the Tx frame through
' EnviaBytes, retrying up to three times.
Imports System.IO.Ports
Imports System.Text


Public Class frmIndices

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The 20-character limit is checked only on OK; the dialog stays open with focus on the
        ' SMS box until the text fits.
        If txtSMS.Text.Length > 20 Then
            MsgBox("Tamanho maximo para cada SMS é de 20 caracteres.")
            txtSMS.Focus()
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
        ' Any runtime error in this handler, such as an index above 255 overflowing the Byte two
        ' lines below, jumps to error1, which reports it and closes the port.
        On Error GoTo error1
        Dim Index As Byte
        Index = Val(txtIndice.Text)
        Dim strHexStr As String = ""
        Dim strAns As String = ""

        Dim strCmd As String
        Dim intPos As Byte

        intPos = 0

        ' The Tx frame is built once, from the combos as they are now, before any PIN prompt or
        ' port work.
        strCmd = MontaStringTx()

CheckPin:
        ' intPos drives the steps in order: 0 prompts for the PIN and opens the port, 1 and 2
        ' advance to sending, and 4 closes the port and leaves.
        Select Case intPos
            Case 0
                GoTo GetPin
            Case 1
                GoTo PinOK
            Case 2
                GoTo SendCmd
            Case 3
                GoTo CheckPin
            Case 4
                GoTo FimEnvia
        End Select
        GoTo CheckPin
GetPin:
        frmPin.txtPin.Text = My.Settings.PIN
        ' The saved PIN prefills the prompt; only OK stores the edited PIN back to settings, and
        ' Cancel ends without sending.
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text
        Else
            Call ClosePort()
            Exit Sub
        End If

        Dim lngPIN As Integer
        lngPIN = My.Settings.PIN

        ' The port is closed first because OpenPort returns False when the port is already open.
        Call ClosePort()
        If OpenPort() = False Then
            MsgBox("Não foi possível abrir a porta de comunicação. Verifique se ela esta corretamente configurada ou se esta em uso por outro aplicativo")
            Call ClosePort()
            Exit Sub
        End If

        intPos = 1
        GoTo CheckPin
PinOK:
        intPos = 2
        GoTo CheckPin
SendCmd:
        ' strHexStr is empty, so EnviaBytes counts any non-empty reply as success.
        strAns = strHexStr

        If EnviaBytes(strCmd, strAns) = True Then
            MsgBox("Mensagem Enviada!")
            intPos = 4
        Else
            If MsgBox("Falha no comando! Mensagem não foi enviada.", vbCritical, "Erro") Then

            End If
            intPos = 4
        End If
        GoTo CheckPin
FimEnvia:
        ClosePort()
        Exit Sub

error1:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, vbCritical, "Erro")
        ClosePort()
    End Sub


    ''' <summary>
    ''' Applies the saved parity, stop bits, port name and baud rate, plus fixed 8 data bits, no
    ''' handshake, DTR on, a 3 s read timeout and a 1 s write timeout, then opens the port. Returns
    ''' False when the port is already open, when no port name is saved, or when Open throws.
    ''' </summary>
    Private Function OpenPort()
        If SerialPort1.IsOpen = False Then
            If My.Settings.Parity = "Nenhuma" Then
                SerialPort1.Parity = Parity.None
            ElseIf My.Settings.Parity = "Par" Then
                SerialPort1.Parity = Parity.Even
            ElseIf My.Settings.Parity = "Impar" Then
                SerialPort1.Parity = Parity.Odd
            Else
                ' An unrecognised parity name is replaced in settings by "Nenhuma" and no parity
                ' is used.
                My.Settings.Parity = "Nenhuma"
                SerialPort1.Parity = Parity.None
            End If

            SerialPort1.DataBits = 8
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
                    SerialPort1.Open()
                Catch ex As Exception
                    MsgBox("Erro ao abrir Porta Serial!")
                    Return False
                End Try
                Return True
            End If
        Else
            Return False
        End If
    End Function

    Private Function ClosePort()
        SerialPort1.Close()
        Return True
    End Function

    ''' <summary>
    ''' Sends PIN, command and parameter as one space-separated string and counts the attempt as
    ''' answered when any received character is "O"; each of up to three attempts waits for the
    ''' output buffer to drain, pauses 100 ms, then reads up to 255 characters.
    ''' </summary>
    Private Function EnviaComando(ByVal strPin As String, ByVal strCmd As String, ByVal strParameter As String) As Boolean
        Dim SC As Integer

        For SC = 1 To 3
            Try
                SerialPort1.Write(strPin & " " & strCmd & " " & strParameter)

                Do While SerialPort1.BytesToWrite > 0
                    Threading.Thread.Sleep(1)
                Loop
            Catch ex As Exception
                MsgBox("Exception. Erro ao enviar comando para o equipamento.")
                Return False
            End Try

            Threading.Thread.Sleep(100)

            Dim ins(255) As Char

            Try
                SerialPort1.ReadTimeout = 3000
                ' A read that times out after 3 s is ignored and the loop moves on to the next
                ' attempt.
                SerialPort1.Read(ins, 0, 255)
            Catch ex1 As TimeoutException

            Catch ex As Exception
                MsgBox("RX: Exception erro ao ler resposta do cellcontrol")
                Return False
            End Try

            If ins.Contains("O") Then
                Return True
            End If
        Next

        MsgBox("Timeout. Não recebeu resposta do equipamento.")
        Return False
    End Function

    ''' <summary>
    ''' Returns the raw UTF-16 bytes of str, but only the first str.Length + 1 of them, because VB
    ''' sizes the array by its upper bound; "AB" gives the 3 bytes 41 00 42.
    ''' </summary>
    Private Function GetBytes(ByVal str As String) As Byte()
        Dim bytStr(str.Length) As Byte
        Buffer.BlockCopy(str.ToCharArray(), 0, bytStr, 0, bytStr.Length)
        Return bytStr
    End Function

    ''' <summary>
    ''' Writes strCmd one byte per character and reports success when a reply of at least one
    ''' character contains strAnswer; after three failed attempts it shows a timeout message.
    ''' </summary>
    Private Function EnviaBytes(ByVal strCmd As String, ByVal strAnswer As String) As Boolean
        Dim SC As Integer
        Dim resp As Integer


        For SC = 1 To 3
            Try
                Dim txb() As Byte

                ' UTF-16 stores each character's low byte at even offsets, so stepping by 2 sends
                ' only the low byte of every character; only characters below 256 go out
                ' unchanged.
                txb = System.Text.UnicodeEncoding.Unicode.GetBytes(strCmd)

                For i = 0 To txb.Length - 1 Step 2
                    SerialPort1.Write(txb, i, 1)

                    ' Each byte is waited out of the output buffer before the next one is written,
                    ' so bytes go out one at a time.
                    Do While SerialPort1.BytesToWrite > 0
                        Threading.Thread.Sleep(1)
                    Loop
                Next

            Catch ex As Exception
                MsgBox("Exception. Erro ao enviar comando para o equipamento.")
                Return False
            End Try

            ' Gives the device 100 ms to answer before reading.
            Threading.Thread.Sleep(100)


            Dim ins(255) As Char

            Try
                SerialPort1.ReadTimeout = 3000
                resp = SerialPort1.Read(ins, 0, 255)
            Catch ex1 As TimeoutException

            Catch ex As Exception
                MsgBox("RX: Exception erro ao ler resposta do cellcontrol")
                Return False
            End Try

            If resp > 0 Then
                ' The buffer is trimmed to the count actually read so trailing null characters
                ' don't become part of the reply string.
                ReDim Preserve ins(resp - 1)
            End If

            If resp > 0 AndAlso New String(ins).Contains(strAnswer) Then
                Return True
            End If
        Next

        MsgBox("Timeout. Não recebeu resposta do equipamento.")
        Return False
    End Function

    Private Sub btnReceber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceber.Click

    End Sub

    Private Sub frmIndices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateButons()
    End Sub

    Private Sub chkCelDestino_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateButons()
    End Sub

    Private Sub chkCelOrigem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateButons()
    End Sub

    ''' <summary>
    ''' Runs only while the form is visible; it enables the controls, keeps the address and register
    ''' combos disabled, and refreshes both hex frame boxes from the current combo values.
    ''' </summary>
    Private Sub UpdateButons()
        If Me.Visible Then

            frCelular.Enabled = True
            lbSMS.Enabled = True
            txtSMS.Enabled = True

            frSerial.Enabled = True
            lbCjDxNet.Enabled = True
            cboCjDxNet.Enabled = False
            lbVariavel.Enabled = True
            cboVariavel.Enabled = False
            lbValor.Enabled = True
            cboValor.Enabled = True

            frLinearizacao.Enabled = True
            lbA1.Enabled = True
            txtA1.Enabled = True
            lbA2.Enabled = True
            txtA2.Enabled = True
            lbBB.Enabled = True
            txtBB.Enabled = True
            cboPt.Enabled = True
            lbPt.Enabled = True

            lbFrame.Enabled = True
            txtFrameRx.Enabled = True

            txtFrameRx.Text = MostraHex(MontaStringRx())
            txtFrameTx.Text = MostraHex(MontaStringTx())
        End If
    End Sub

    ''' <summary>
    ''' Builds a Modbus RTU Write Single Register request: address, 0x06, register hi/lo, value
    ''' hi/lo, CRC lo/hi. cks must be reset to 65535 first because calccks accumulates into it, and
    ''' each byte must pass through calccks in the order it is appended.
    ''' </summary>
    Public Function MontaStringTx() As String
        Dim strBuffer As String = ""

        cks = 65535

        'Byte 1 - Endereço do Dispositivo
        strBuffer &= ChrW(cboCjDxNet.Text)
        calccks(Val(cboCjDxNet.Text))

        'Byte 2 - Função Write Single Register (0x06)
        strBuffer &= Chr(6)
        calccks(6)

        'Byte 3 - Starting Address Hi
        'Byte 4 - Starting Address Lo
        ' identificação do comando - 40001 a 40999

        Dim lvar As Long
        ' The register number is entered 1-based and sent 0-based, so 5 becomes 0x00 0x04; for 0
        ' or non-numeric text lvar is negative and the frame stops after the function code, with
        ' no CRC.
        lvar = Val(cboVariavel.Text) - 1

        If lvar >= 0 Then
            strBuffer &= ChrW(HiByte(lvar))
            strBuffer &= ChrW(LoByte(lvar))
            calccks(HiByte(lvar))
            calccks(LoByte(lvar))

            'Byte 5 - Value Hi
            'Byte 6 - Value Lo

            Dim vl As Long
            ' A value of 300 is sent as hi 0x01, lo 0x2C; text that doesn't convert to a number
            ' raises a conversion error here.
            vl = cboValor.Text

            strBuffer &= ChrW(HiByte(vl))
            strBuffer &= ChrW(LoByte(vl))
            calccks(HiByte(vl))
            calccks(LoByte(vl))

            'Byte 7 - CKS Lo
            'Byte 8 - CKS Hi

            strBuffer &= ChrW(LoByte(cks))
            ' Modbus RTU sends the CRC low byte first, unlike the big-endian register and value
            ' fields.
            strBuffer &= ChrW(HiByte(cks))
        End If
        Return strBuffer
    End Function

    ''' <summary>
    ''' Builds the matching Read Holding Registers request for one register (quantity 0x0001) with
    ''' the same address and register; unlike MontaStringTx it always appends the register bytes and
    ''' the CRC.
    ''' </summary>
    Private Function MontaStringRx() As String
        Dim strBuffer As String = ""

        cks = 65535

        'Byte 1 - Endereço do Dispositivo
        strBuffer &= "" & ChrW(cboCjDxNet.Text)
        calccks(Val(cboCjDxNet.Text))

        'Byte 2 - Função Read Holding Registers (0x03)
        strBuffer &= Chr(3)
        calccks(3)

        'Byte 3 - Starting Address Hi
        'Byte 4 - Starting Address Lo

        ' identificação do comando - 40001 a 40999

        Dim lvar As Long
        lvar = Val(cboVariavel.Text) - 1

        strBuffer &= ChrW(HiByte(lvar))
        strBuffer &= ChrW(LoByte(lvar))
        calccks(HiByte(lvar))
        calccks(LoByte(lvar))

        ''Byte 5 - No. of Points Hi
        ''Byte 6 - No. of Points Lo
        strBuffer &= Chr(0)
        strBuffer &= Chr(1)

        calccks(0)
        calccks(1)

        'Byte 7 - CKS Lo
        'Byte 8 - CKS Hi   
        strBuffer &= ChrW(LoByte(cks))
        strBuffer &= ChrW(HiByte(cks))

        Return strBuffer
    End Function


    ''' <summary>
    ''' Shows each character's low byte as two upper-case hex digits right-aligned in a three-wide
    ''' field, so bytes 1 and 6 read " 01 06".
    ''' </summary>
    Private Function MostraHex(ByVal strBuffer As String) As String
        Dim temp As String = ""


        Dim txb() As Byte

        txb = System.Text.UnicodeEncoding.Unicode.GetBytes(strBuffer)

        For i = 0 To txb.Length - 1 Step 2
            temp = String.Format("{0}{1,3:X2}", temp, txb(i))
        Next
        MostraHex = temp
    End Function

    Private Sub chkSerDestino_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateButons()
    End Sub

    Private Sub chkSerOrigem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateButons()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' On OK, frmMain.frmTelefonesEnd runs first, then the list is rebuilt from the eight numbers
    ''' in frmMain.m_strTelefone(1 to 8), each checked according to frmMain.MSG.getCheckAt for this
    ''' entry's index.
    ''' </summary>
    Private Sub btnTelefones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelefones.Click
        If frmTelefones.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            frmMain.frmTelefonesEnd()

            lvwTelefones.Items.Clear()
            For i As Integer = 1 To 8
                Dim objLvitem As New ListViewItem
                ' Str(i) adds a leading space, so the first column reads " 1" to " 8"; the phone
                ' passed second is the item's image key, and the visible number comes from the
                ' subitem.
                objLvitem = New ListViewItem(Str(i), frmMain.m_strTelefone(i))
                objLvitem.SubItems.Add(frmMain.m_strTelefone(i)) 'add a item in the subitems array of the listview
                lvwTelefones.Items.Add(objLvitem)
                lvwTelefones.Items(i - 1).Checked = frmMain.MSG.getCheckAt(txtIndice.Text, i)
            Next

        End If
    End Sub

    Private Sub cboCjDxNet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCjDxNet.SelectedIndexChanged
        UpdateButons()
    End Sub

    Private Sub cboEndDxNet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateButons()
    End Sub

    Private Sub cboVariavel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVariavel.SelectedIndexChanged
        UpdateButons()
    End Sub

    Private Sub cboValor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboValor.SelectedIndexChanged
        UpdateButons()
    End Sub

    Private Sub txtSMS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMS.TextChanged
        ' A leading "#" wipes the whole text; setting Text raises TextChanged again, so the rest
        ' of this handler also runs on the new value.
        If InStr(txtSMS.Text, "#") = 1 Then
            txtSMS.Text = ""
            MsgBox("Não é possivel colocar '#' no inicio da menssagem", MsgBoxStyle.Exclamation)
        End If

        Const LIMITE_FLAGS = 5
        Dim TextoSMS As String = ""
        Dim i As Integer
        Dim cont_flags As Integer
        Dim n_flag As Integer

        TextoSMS = txtSMS.Text

        i = Len(TextoSMS)

        ' A leading space is dropped while the text doesn't also end in a space.
        If (Mid(TextoSMS, 1, 1) = " ") AndAlso (Mid(TextoSMS, i, 1) <> " ") Then

            txtSMS.Text = Mid(TextoSMS, 2)
            txtSMS.SelectionStart = 2

        End If


        ' Once a "#" is present the text is held at exactly five characters after it: each
        ' appended "#" re-enters this handler with cont_flags starting at 0, so "AB#" grows to
        ' "AB######", and any longer text has its last character cut by the trim below.
        n_flag = InStr(txtSMS.Text, "#")

        If (cont_flags < LIMITE_FLAGS) AndAlso ((n_flag > 0) And (Len(txtSMS.Text) < (n_flag + 5))) Then
            cont_flags = cont_flags + 1
            txtSMS.Text = txtSMS.Text + "#"
        End If
        If cont_flags = LIMITE_FLAGS Then
            cont_flags = 0
        End If

        If (n_flag <> 0) And (Len(txtSMS.Text) > (n_flag + 5)) Then
            txtSMS.Text = Mid(txtSMS.Text, 1, Len(txtSMS.Text) - 1)

        End If
    End Sub

    Private Sub frmIndices_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        UpdateButons()
    End Sub

    ''' <summary>
    ''' Restores defaults and unchecks every phone; setting each SelectedIndex to 0 needs at least
    ''' one item in the combo, and when the index changes the combo handlers rebuild the frames.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        Dim i As Byte
        txtSMS.Text = ""
        cboCjDxNet.SelectedIndex = 0
        cboVariavel.SelectedIndex = 0
        cboValor.SelectedIndex = 0
        txtA1.Text = "1"
        txtA2.Text = "1"
        txtBB.Text = "0"
        cboPt.SelectedIndex = 0

        For i = 1 To lvwTelefones.Items.Count
            lvwTelefones.Items(i - 1).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Running CRC-16 state shared by both frame builders; it holds the CRC of every byte fed to
    ''' calccks since the last reset to 65535.
    ''' </summary>
    Dim cks As Long

    ''' <summary>
    ''' Folds one byte into cks bit by bit, least significant first: when the low bit of byte XOR
    ''' cks is 1, cks is shifted right and XORed with 0xA001, otherwise only shifted, which is the
    ''' Modbus CRC-16 step. Returns the byte unchanged.
    ''' </summary>
    Private Function calccks(ByVal c As Byte) As Byte
        On Error Resume Next
        Dim oldbyte As Byte
        Dim lsb As Long
        Dim loops As Long

        oldbyte = c

        For loops = 0 To 7
            lsb = c Xor cks
            lsb = lsb And 1
            cks = cks \ 2
            If (lsb > 0) Then
                cks = cks Xor &HA001&
            End If
            c = c \ 2
        Next loops

        Return oldbyte
    End Function

    Function LoByte(ByVal Val As Long) As Byte
        LoByte = Val And &HFF
    End Function

    ''' <summary>
    ''' Takes bits 8 to 15, so 0x1234 gives 0x12 while LoByte gives 0x34.
    ''' </summary>
    Function HiByte(ByVal Val As Long) As Byte
        If Val = 0 Then
            HiByte = 0
        Else
            HiByte = (Val \ &H100) And &HFF
        End If
    End Function

End Class
