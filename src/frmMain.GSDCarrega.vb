' Reads a text configuration file, section by section, into the form's serial fields, combo boxes,
' phone list and the MSG tables, and handles the toolbar and menu commands that open, reset, print
' or send that configuration. GSDCarrega finds most sections by rewinding the stream and scanning
' for a heading. The message, output, input and counter blocks are read in one forward pass, so
' their order in the file matters. Opening a file runs GSDCarrega and then lvwMsgFillAll, while
' starting a new file clears the same tables instead. The run, stop, read, debug and signal
' commands first confirm a PIN, which is kept in My.Settings.
Imports System.IO
Imports System.Text
Imports System.IO.Ports
Imports Microsoft.Win32


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True once every step has run. An exception from a read or a conversion propagates to
    ''' the caller, and any fields and tables already filled keep their new values.
    ''' </summary>
    Private Function GSDCarrega(ByVal pathaux As String) As Boolean
        Dim sr As StreamReader
        Dim strAux As String
        Dim s As Integer
        Dim cb As Byte
        Dim pos As Integer
        Dim x As Byte
        Dim y As Byte

        ' The reader decodes the file as UTF-8 through a 4096-byte buffer.
        sr = New StreamReader(pathaux, System.Text.Encoding.UTF8, False, 4096)
        sr.BaseStream.Seek(0, SeekOrigin.Begin)

        'le a porta serial
        Do
            ' Scans forward to the "[Local]" heading. The next two lines, the serial port and the
            ' baud code, are taken by position, so they must come first in that section.
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "[Local]") > 0
        strAux = sr.ReadLine()
        pos = InStrRev(strAux, ":")
        ' A port that is already set takes precedence over the file. Only an empty field takes the
        ' file's value, which is the text after the last colon with spaces trimmed.
        If m_strPortaSerial = "" Then
            m_strPortaSerial = Trim(Mid$(strAux, pos + 1))
        End If
        'le o baud rate
        strAux = sr.ReadLine()
        ' The baud rate is coded by the number after the colon, with GSDSalva's table. For example,
        ' "Baud:6" gives 19200. Codes other than 0 to 10 fall back to 9600.
        s = Val(Mid$(strAux, InStrRev(strAux, ":") + 1))
        Select Case s
            Case 0
                strAux = "600"
            Case 1
                strAux = "1200"
            Case 2
                strAux = "2400"
            Case 3
                strAux = "4800"
            Case 4
                strAux = "9600"
            Case 5
                strAux = "14400"
            Case 6
                strAux = "19200"
            Case 7
                strAux = "38400"
            Case 8
                strAux = "56000"
            Case 9
                strAux = "57600"
            Case 10
                strAux = "115200"
            Case Else
                strAux = "9600"
        End Select
        m_strBaudSerial = strAux

        'le o endereco
        strAux = sr.ReadLine()
        ' "EnderecoLocal:" is 14 characters long, so pos + 14 is the first character after the
        ' label. For example, "EnderecoLocal:5" gives pos 1 and the text from position 15, which
        ' is "5".
        pos = InStrRev(strAux, "EnderecoLocal:")

        numAdd.Text = Mid$(strAux, pos + 14)

        strAux = sr.ReadLine()
        pos = InStrRev(strAux, "BaudrateLocal:")
        ' The same 14-character offset applies to the baud, parity and stop-bit labels. Their
        ' numbers are used directly as list indexes of the three combo boxes, so each must lie
        ' within that box's item range.
        cmbBaudRate.SelectedIndex = Mid$(strAux, pos + 14)

        strAux = sr.ReadLine()
        pos = InStrRev(strAux, "ParidadeLocal:")
        cmbParidade.SelectedIndex = Val(Mid$(strAux, pos + 14))

        strAux = sr.ReadLine()
        pos = InStrRev(strAux, "StopbitsLocal:")
        cmbStopBits.SelectedIndex = Val(Mid$(strAux, pos + 14))

        'Le as posições ainda não utilizadas.
        strAux = sr.ReadLine()
        ' The first five of these six lines are passed over. Only the sixth line's text after its
        ' last colon is kept, in m_strOperadora.
        pos = InStrRev(strAux, ":")
        strAux = sr.ReadLine()
        pos = InStrRev(strAux, ":")
        strAux = sr.ReadLine()
        pos = InStrRev(strAux, ":")
        strAux = sr.ReadLine()
        pos = InStrRev(strAux, ":")
        strAux = sr.ReadLine()
        pos = InStrRev(strAux, ":")
        strAux = sr.ReadLine()
        pos = InStrRev(strAux, ":")
        m_strOperadora = Mid$(strAux, pos + 1)

        'Le o hardware
        sr.BaseStream.Seek(0, SeekOrigin.Begin)
        ' Seek moves only the underlying stream, while StreamReader still holds text buffered from
        ' the old position. Discarding that buffer makes the next ReadLine start at the top of the
        ' file. Every later section search relies on this pair of calls.
        sr.DiscardBufferedData()
        Do
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "[Hardware]") > 0
        ' If the heading is absent, the scan stops at the end of the file and "1" takes the place
        ' of the section's line.
        If sr.EndOfStream() Then
            strAux = "1"
        Else
            strAux = sr.ReadLine()
        End If

        'Le nome do protocolo
        sr.BaseStream.Seek(0, SeekOrigin.Begin)
        sr.DiscardBufferedData()
        Do
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "[Protocolo]") > 0
        If sr.EndOfStream() Then
            strAux = "1"
        Else
            strAux = sr.ReadLine()
        End If

        'Le os telefones
        sr.BaseStream.Seek(0, SeekOrigin.Begin)
        sr.DiscardBufferedData()
        Do
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "[ListaTelefones]") > 0
        ' Up to eight numbers fill m_strTelefone(1) to (8). A blank line, "[Nodos]" or the end of
        ' the file ends the list early, because ReadLine returns Nothing there and VB compares
        ' Nothing equal to "". Slots after that point are left unchanged.
        x = 1
        Do
            strAux = sr.ReadLine
            If strAux = "" Or strAux = "[Nodos]" Then
                Exit Do
            End If
            m_strTelefone(x) = strAux
            x += 1
        Loop Until x > 8

        'Le as mensagens
        'pula linhas vazias
        Do
            ' Reading continues from where the phone list stopped, with no rewind, so the message
            ' records must follow the list in the file.
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or strAux <> ""

        x = 0
        ' x counts message records and keeps its value after the loop, because the final clearing
        ' step starts from it; nothing between here and that step may reuse x. Each record is a
        ' fixed block of 13 lines. The loop ends after 32 records, at the end of the file, or when
        ' a record's last (check) line is empty.
        Do While sr.EndOfStream() = False And strAux <> "" And x < 32
            x += 1

            'le o endereco local, destino e IO
            strAux = sr.ReadLine()
            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            MSG.m_strOrigem(x) = Mid$(strAux, pos + 1)

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            ' The two address fields are clamped to 0..15, the variable to 0..63 and the value to
            ' 0..255. For example, a line ending ":20" stores 15 here, and a value line ending
            ' ":-3" stores 0.
            If Val(Mid$(strAux, pos + 1)) < 0 Then
                MSG.m_nCjDx(x) = 0
            ElseIf Val(Mid$(strAux, pos + 1)) > 15 Then
                MSG.m_nCjDx(x) = 15
            Else
                MSG.m_nCjDx(x) = Val(Mid$(strAux, pos + 1))
            End If

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            If Val(Mid$(strAux, pos + 1)) < 0 Then
                MSG.m_nEndDx(x) = 0
            ElseIf Val(Mid$(strAux, pos + 1)) > 15 Then
                MSG.m_nEndDx(x) = 15
            Else
                MSG.m_nEndDx(x) = Val(Mid$(strAux, pos + 1))
            End If

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            If Val(Mid$(strAux, pos + 1)) < 0 Then
                MSG.m_nVariavel(x) = 0
            ElseIf Val(Mid$(strAux, pos + 1)) > 63 Then
                MSG.m_nVariavel(x) = 63
            Else
                MSG.m_nVariavel(x) = Val(Mid$(strAux, pos + 1))
            End If

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            If Val(Mid$(strAux, pos + 1)) < 0 Then
                MSG.m_nValor(x) = 0
            ElseIf Val(Mid$(strAux, pos + 1)) > 255 Then
                MSG.m_nValor(x) = 255
            Else
                MSG.m_nValor(x) = Val(Mid$(strAux, pos + 1))
            End If

            ' One more unread line sits between the value and A1.
            strAux = sr.ReadLine()
            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            MSG.m_nA1(x) = Val(Mid$(strAux, pos + 1))

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            MSG.m_nA2(x) = Val(Mid$(strAux, pos + 1))

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            MSG.m_nBB(x) = Val(Mid$(strAux, pos + 1))

            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            MSG.m_strPt(x) = Mid$(strAux, pos + 1)

            strAux = sr.ReadLine()
            ' Only the message text is split at the first colon, so text that itself contains
            ' colons stays whole. For example, "M:Alarm: high" stores "Alarm: high".
            pos = InStr(strAux, ":")
            MSG.m_strMsg(x) = Mid$(strAux, pos + 1)

            strAux = sr.ReadLine()
            pos = 1

            For y = 1 To 8
                ' Each flag is the single character just before a comma, with the search starting
                ' at position 2. For "1,0,1,", the commas at 2, 4 and 6 give the flags "1", "0"
                ' and "1". A value with no comma after it is not read, and the flags past the last
                ' comma are left unchanged.
                pos = InStr(pos + 1, strAux, ",")
                If pos = 0 Then
                    Exit For
                End If
                MSG.setCheckAt(x, y, Mid$(strAux, pos - 1, 1))
            Next y
        Loop

        ' The IO block is found by its heading. The output loop then starts with strAux holding
        ' that heading line, so its empty-line test passes on entry.
        sr.BaseStream.Seek(0, SeekOrigin.Begin)
        sr.DiscardBufferedData()
        Do
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "[IO]") > 0

        cb = 0
        Do While sr.EndOfStream() = False And strAux <> "" And cb < 32
            cb += 1

            ' Each output record has three lines: the destination after the last colon, then four
            ' on-flags and four off-flags in the same comma format as the message checks.
            strAux = sr.ReadLine()
            pos = InStrRev(strAux, ":")
            MSG.m_strDestino(cb) = Mid$(strAux, pos + 1)

            strAux = sr.ReadLine()
            pos = 1

            For y = 1 To 4
                pos = InStr(pos + 1, strAux, ",")
                If pos = 0 Then
                    Exit For
                End If
                MSG.setCheckAtOutOn(cb, y, Mid$(strAux, pos - 1, 1))
            Next y

            strAux = sr.ReadLine()
            pos = 1

            For y = 1 To 4
                pos = InStr(pos + 1, strAux, ",")
                If pos = 0 Then
                    Exit For
                End If
                MSG.setCheckAtOutOff(cb, y, Mid$(strAux, pos - 1, 1))
            Next y
        Loop

        cb = 0
        ' Input lines follow the output records directly, with no search. Each of the four inputs
        ' has one line of 32 on-flags and one of 32 off-flags. The setters take the 32-position
        ' index first and the input number second, the reverse of the loop order here.
        Do While sr.EndOfStream() = False And strAux <> "" And cb < 4
            cb += 1

            strAux = sr.ReadLine()
            pos = 1

            For y = 1 To 32
                pos = InStr(pos + 1, strAux, ",")
                If pos = 0 Then
                    Exit For
                End If
                MSG.setCheckAtInOn(y, cb, Mid$(strAux, pos - 1, 1))
            Next y

            strAux = sr.ReadLine()
            pos = 1

            For y = 1 To 32
                pos = InStr(pos + 1, strAux, ",")
                If pos = 0 Then
                    Exit For
                End If
                MSG.setCheckAtInOff(y, cb, Mid$(strAux, pos - 1, 1))
            Next y
        Loop

        ' bfCntAux has indices 0 to 4, but only 1 to 4 are set, one per counter line.
        Dim bfCntAux(4) As Boolean
        Dim lXPos As Integer

        'configuração de contador
        cb = 0
        Do While sr.EndOfStream() = False And strAux <> "" And cb < 4
            cb += 1

            strAux = sr.ReadLine()
            pos = 1

            ' The first value follows the colon and each later one follows a comma; the value is
            ' the text up to the next comma. For "C:3,0,12,", y=1 gives pos 2, lXPos 4 and "3",
            ' and y=3 gives pos 6, lXPos 9 and "12". All 32 values need a comma after them,
            ' because a missing one makes the length negative and Mid then throws.
            For y = 1 To 32
                If y = 1 Then
                    pos = InStr(pos + 1, strAux, ":")
                Else
                    pos = InStr(pos + 1, strAux, ",")
                End If
                lXPos = InStr(pos + 1, strAux, ",")
                MSG.setConta(y, cb, Mid$(strAux, pos + 1, lXPos - 1 - pos))
                ' A counter value above 1 marks that input as used.
                If CLng(Mid$(strAux, pos + 1, lXPos - 1 - pos)) > 1 Then
                    bfCntAux(cb) = True
                End If
            Next y
        Loop
        ' The used flags are copied to entradaUsada1..4 only when more than one counter line was
        ' read. Otherwise those fields keep their previous values.
        If cb > 1 Then
            entradaUsada1 = bfCntAux(1)
            entradaUsada2 = bfCntAux(2)
            entradaUsada3 = bfCntAux(3)
            entradaUsada4 = bfCntAux(4)
        End If

        'variáveis CTR
        sr.BaseStream.Seek(0, SeekOrigin.Begin)
        sr.DiscardBufferedData()
        Do
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "Ctr:") > 0

        ' The Ctr line is parsed only when more lines follow it. Only the first value above 0 is
        ' stored, at its own position in m_nCtr, and that value also marks input 1 as used. The
        ' other positions in m_nCtr are not touched.
        If Not sr.EndOfStream() Then
            pos = 1

            For y = 1 To 32
                If y = 1 Then
                    pos = InStr(pos + 1, strAux, ":")
                Else
                    pos = InStr(pos + 1, strAux, ",")
                End If
                lXPos = InStr(pos + 1, strAux, ",")
                If CLng(Mid$(strAux, pos + 1, lXPos - 1 - pos)) > 0 Then
                    MSG.m_nCtr(y) = Mid$(strAux, pos + 1, lXPos - 1 - pos)
                    entradaUsada1 = True
                    Exit For
                End If
            Next y
        End If

        'Pulso
        sr.BaseStream.Seek(0, SeekOrigin.Begin)
        sr.DiscardBufferedData()
        Do
            strAux = sr.ReadLine()
        Loop Until sr.EndOfStream() Or InStr(strAux, "Pulso:") > 0

        ' "Pulso:" is the last line GSDSalva writes, so it is read whenever it was found.
        If InStr(strAux, "Pulso:") > 0 Then
            pos = 1

            For y = 1 To 32
                If y = 1 Then
                    pos = InStr(pos + 1, strAux, ":")
                Else
                    pos = InStr(pos + 1, strAux, ",")
                End If
                lXPos = InStr(pos + 1, strAux, ",")
                ' All 32 Pulso values are stored as text, using the same comma rule as the counter
                ' line.
                MSG.m_nPulso(y) = Mid$(strAux, pos + 1, lXPos - 1 - pos)
            Next y
        End If

        'limpa o resto da tabela
        While x < 32
            x += 1
            MSG.Clear(x)
        End While

        sr.Close()
        Return True
    End Function


    Private Sub frmSerialInit()
        ' Copies the four serial fields into My.Settings, and frmSerialEnd copies them the other
        ' way. Neither method calls My.Settings.Save.
        My.Settings.SerialPort = m_strPortaSerial
        My.Settings.BaudRate = m_strBaudSerial
        My.Settings.Parity = m_strParity
        My.Settings.Stopbits = m_strStopbits
    End Sub

    Private Sub frmSerialEnd()
        m_strPortaSerial = My.Settings.SerialPort
        m_strBaudSerial = My.Settings.BaudRate
        m_strParity = My.Settings.Parity
        m_strStopbits = My.Settings.Stopbits
    End Sub

    Private Sub tsbAbrir_Click(sender As Object, e As EventArgs) Handles tsbAbrir.Click
        ' An error shows its number and text, then execution resumes at the next statement. Fields
        ' already read from the file keep their new values, but no file is current, so the next
        ' save asks where to write.
        On Error GoTo trata

        ' When a file is already open the user must confirm, and No is the default button. The
        ' dialog then starts on the current file's name, the text after the last backslash.
        If m_strPath <> "" Then
            Dim wResp As MsgBoxResult
            wResp = MsgBox("Certifique-se se o arquivo corrente foi salvo." + vbCrLf + "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Atenção")
            If wResp = vbNo Then
                Return
            End If

            OpenFileDialog1.FileName = Mid$(m_strPath, InStrRev(m_strPath, "\") + 1)
        Else
            ' When no file is open, the name box shows the pattern so that only matching files are
            ' listed.
            OpenFileDialog1.FileName = "*.gsd"
        End If

        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "CellControlSoft Files (*.gsd)|*.gsd"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_strPath = OpenFileDialog1.FileName

            ' If the name box still holds the pattern, nothing is loaded, although m_strPath now
            ' holds "*.gsd".
            If m_strPath = "*.gsd" Then

            Else
                If GSDCarrega(m_strPath) = True Then
                    ' The list view is refilled only after a successful load.
                    lvwMsgFillAll()
                End If
            End If
        End If

        Exit Sub
trata:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
        m_strPath = ""
        Resume Next

    End Sub

    Private Sub tsmTelefones_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTelefones.Click

        ' frmTelefonesEnd runs only when the phone dialog closes with OK.
        If frmTelefones.ShowDialog(Me) = DialogResult.OK Then
            frmTelefonesEnd()
        End If
    End Sub


    Private Sub tsbNovo_Click(sender As Object, e As EventArgs) Handles tsbNovo.Click
        Dim c As Byte
        Dim sResp As String

        ' Yes saves to the current path and persists the settings, Cancel abandons the reset, and
        ' No discards the changes. When no file is open, the reset goes ahead without asking.
        If m_strPath <> "" Then
            sResp = MsgBox("Deseja salvar as alterações?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, "Atenção")
            If sResp = vbYes Then
                GSDSalva(m_strPath)
                My.Settings.Save()
            ElseIf sResp = vbCancel Then
                Return
            End If
        End If

        frmMainInit()

        lvwMsg.Items.Clear()

        For c = 1 To 8
            m_strTelefone(c) = ""
        Next c

        For c = 1 To 32
            MSG.Clear(c)
            ' Each of the 32 slots is added again with its number as the key, the text and the
            ' image key.
            lvwMsg.Items.Add(c.ToString, CStr(c), CStr(c))
        Next c

    End Sub

    Private Sub tsbLer_Click(sender As Object, e As EventArgs) Handles tsbLer.Click
        On Error GoTo trata

        ' The PIN dialog is prefilled with the stored PIN. On OK, the entered PIN replaces the
        ' stored one before Ler runs, and any error is shown before execution carries on.
        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text

            Ler()
        End If

        Exit Sub
trata:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
        Resume Next
    End Sub

    Private Sub tsbRun_Click(sender As Object, e As EventArgs) Handles tsbRun.Click

        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text

            ' The progress bar has two steps, matching the two UpdateProgressBar calls. If
            ' OpenPort fails, the progress form is closed directly rather than through
            ' CloseProgressBar.
            OpenProgressBar("Gravando configuração...", 2)

            If OpenPort() Then
                UpdateProgressBar("Colocando em execução...")

                ' Sends "RUN" with the argument "1", while tsbStop_Click sends "0".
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

    Private Sub tsbStop_Click(sender As Object, e As EventArgs) Handles tsbStop.Click

        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text

            OpenProgressBar("Gravando configuração...", 2)

            If OpenPort() Then
                UpdateProgressBar("Colocando em execução...")

                ' Follows the same sequence as tsbRun_Click, sending "0" as the RUN argument.
                EnviaComando(My.Settings.PIN, "RUN", "0")

                UpdateProgressBar("Fechando porta serial...")

                CloseProgressBar()

                ClosePort()
            Else
                MsgBox("Porta Serial esta em uso por outro aplicativo.")

                frmProgressBar.Close()
            End If

        End If
    End Sub

    Private Sub tsmDebug_Click(sender As Object, e As EventArgs) Handles tsmDebug.Click

        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text
            ' The window is modeless, so the main form stays usable while it is open. The PIN is
            ' stored in My.Settings before the window is shown.
            frmDebug.Show()
        End If
    End Sub

    Private Sub tsmSinal_Click(sender As Object, e As EventArgs) Handles tsmSinal.Click

        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text
            ' Follows the same pattern as the debug window: the PIN is stored first, then the
            ' window opens modelessly.
            frmNivelSinal.Show()
        End If
    End Sub


    Private Sub tsmUpdate_Click(sender As Object, e As EventArgs) Handles tsmUpdate.Click


    End Sub

    Private Sub tsbImprimir_Click(sender As Object, e As EventArgs) Handles tsbImprimir.Click
        PrintDoc()
    End Sub


End Class
