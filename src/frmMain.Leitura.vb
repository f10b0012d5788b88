' Reads the configuration from the unit over the serial port, decodes it into form state, and
' handles the Save As, Run, change PIN, reset PIN and list selection actions. Ler sends the PIN
' followed by LTA and copies each reply chunk into rxcellcontrol.txt under My Documents until a
' read times out. It then calls ler_temp to parse that file, DesmontaStringDx to decode the
' fixed-width records ler_temp stored, and lvwMsgFillAll to refresh the list. ler_temp finds most
' sections by rewinding the reader and scanning for a header line, so their order in the file does
' not matter; the parity line and the closing OK marker are read in sequence after the BAU: value
' instead. The three device commands share a pattern: confirm the PIN, store it in the settings,
' open the progress bar and the port, send, then close both.
Imports System.IO
Imports System.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns False when the command cannot be sent or a read fails with anything other than a
    ''' timeout; each of these paths closes the port and the progress form first.
    ''' </summary>
    Private Function Ler()
        Dim bytTemp() As Char
        Dim strWriter As StreamWriter
        Dim bytLeidos As Integer

        ' Closes any open session so that OpenPort starts from a closed port.
        ClosePort()
        OpenProgressBar("Lendo configuração...", 15)

        If OpenPort() Then

            Try
                SerialPort1.Write(My.Settings.PIN & " LTA")
                ' Write only queues the data; polling BytesToWrite until it reaches zero makes
                ' sure the whole command has left the output buffer before the reply is read.
                Do While SerialPort1.BytesToWrite > 0
                    System.Threading.Thread.Sleep(1)
                Loop
            Catch exc As Exception
                ClosePort()
                frmProgressBar.Close()
                MsgBox("Exception. Erro ao enviar comando para o equipamento.")
                Return False
            End Try

            ' False overwrites rather than appends, so each read starts from an empty capture.
            strWriter = My.Computer.FileSystem.OpenTextFileWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\rxcellcontrol.txt", False)


            ' Gives the unit time to start replying before the first read.
            System.Threading.Thread.Sleep(1000)


            Do
                ' Each pass restores the buffer to 256 slots because the previous pass shrank it
                ' to the number of chars read.
                ReDim Preserve bytTemp(0 To 255)
                System.Array.Clear(bytTemp, 0, 255)

                Try
                    System.Threading.Thread.Sleep(1000)
                    SerialPort1.ReadTimeout = 3000
                    ' Read returns as soon as some chars are available, up to 255; three seconds
                    ' with no data raises TimeoutException. The one-second sleep before each read
                    ' lets more of the reply collect into each chunk.
                    bytLeidos = SerialPort1.Read(bytTemp, 0, 255)
                    ' Trimming to the count read keeps the cleared tail out of the file, e.g. a
                    ' 40-char chunk writes indices 0 to 39 only.
                    ReDim Preserve bytTemp(0 To bytLeidos - 1)
                    strWriter.Write(bytTemp)
                    UpdateProgressBar("Lendo porta serial...")
                Catch exc As System.TimeoutException
                    ' A timeout is the normal end of the transfer: zero ends the loop and parsing
                    ' goes ahead.
                    bytLeidos = 0
                Catch exc As System.ObjectDisposedException
                    ClosePort()
                    strWriter.Close()
                    frmProgressBar.Close()
                    MsgBox("RX: Object Disposed Exception")
                    Return False
                Catch exc As System.IO.IOException
                    ClosePort()
                    strWriter.Close()
                    frmProgressBar.Close()
                    MsgBox("RX: IO Exception")
                    Return False
                Catch exc As Exception
                    ClosePort()
                    strWriter.Close()
                    frmProgressBar.Close()
                    MsgBox("RX: Exception")
                    Return False
                End Try
            Loop While bytLeidos > 0

            ' The writer must be closed before ler_temp opens the same file for reading.
            ClosePort()
            strWriter.Close()
            CloseProgressBar()

            OpenProgressBar("Lendo arquivo...", 300)
            ' Order matters: DesmontaStringDx decodes the MSG records that ler_temp stores, and
            ' lvwMsgFillAll then shows the result.
            ler_temp()
            DesmontaStringDx()

            lvwMsgFillAll()
        Else
            ' OpenPort failed, so only the progress form opened above is closed.
            frmProgressBar.Close()
        End If

    End Function

    Private Sub ler_temp()

        ' Any error jumps to err_handler, which closes the reader and progress bar and deletes the
        ' capture file.
        On Error GoTo err_handler

        Dim strLine As String
        Dim strA1 As String
        Dim strVariavel As String
        Dim bytCarac As Byte
        Dim int As Integer
        Dim int_1 As Integer


        ' Checklist
        Dim lngChk As ULong
        Dim chk As Byte
        Dim chk_1 As Byte

        Dim file As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\rxcellcontrol.txt"
        ' The reader is UTF-8 with a 4096-char buffer; later sections rewind its underlying
        ' stream.
        Dim FileReader As StreamReader = New StreamReader(file, System.Text.Encoding.UTF8, False, 4096)

        ' contMsg is reset here and counted again in the SMS section.
        contMsg = 0

        UpdateProgressBar("Lendo arquivo...")

        ' Lê telefones
        Do

            ' Each header scan reads line by line until a line contains the header or the stream
            ' ends; the loop after it reads the lines that follow the header.
            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "Fones:") > 0

        UpdateProgressBar("Preenchendo telefones...")

        chk = 1
        ' Up to 8 phone lines fill m_strTelefone(1) to (8); blank lines are skipped without
        ' advancing the index unless they are the last line, and Permissoes: ends the list early.
        Do
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "Permissoes:" Then
                Exit Do
            Else
                m_strTelefone(chk) = strLine
            End If

            chk = chk + 1
            If chk > 8 Then
                Exit Do
            End If
        Loop

        ' Rewinding the base stream alone would leave already buffered text in the StreamReader,
        ' so DiscardBufferedData is needed for ReadLine to restart at the top.
        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        UpdateProgressBar("Lendo arquivo...")


        ' Lê Permissoes
        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "Permissoes:") > 0


        UpdateProgressBar("Lendo arquivo...")

        chk = 1
        ' Each of up to 8 permission lines is a decimal number whose 32 low bits become the check
        ' marks of row chk; SMS: ends the list early.
        Do
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "SMS:" Then
                Exit Do
            Else
                lngChk = Convert.ToUInt64(CDec(strLine))
                chk_1 = 1
                ' Bits are taken from least significant upward into columns 1 to 32, with n -
                ' 2*Fix(n/2) as the remainder and Fix(n/2) as the shift; for example 5 checks
                ' columns 1 and 3 and clears the rest.
                Do

                    ' A value of exactly 4294967295 is never shifted, so all 32 columns are
                    ' checked.
                    If lngChk = UInteger.MaxValue Then  ' Retirado pois numeros maiores que 2147483648 retornavam negativos.
                        int = 1

                    Else
                        int = lngChk - (2 * Fix(lngChk / 2))
                        lngChk = Fix(lngChk / 2)

                    End If

                    If int = 1 Then
                        MSG.setCheckAt(chk_1, chk, True)
                    Else
                        MSG.setCheckAt(chk_1, chk, False)
                    End If
                    chk_1 = chk_1 + 1

                Loop While chk_1 <= 32

            End If

            chk = chk + 1
            If chk > 8 Then
                Exit Do
            End If

        Loop

        UpdateProgressBar("Lendo SMS...")

        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        ''' Lê SMS
        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "SMS:") > 0


        chk = 1

        ' Up to 32 SMS lines go into MSG.m_strMsg(1) to (32), stopping at MSG:; contMsg counts
        ' only entries that are neither empty nor a single space.
        Do
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "MSG:" Then
                Exit Do
            Else
                If strLine <> "" And strLine <> " " Then
                    contMsg = contMsg + 1
                End If
                MSG.m_strMsg(chk) = strLine
            End If

            chk = chk + 1
            If chk > 32 Then
                Exit Do
            End If

        Loop

        UpdateProgressBar("Lendo MSG...")

        '--------------------------------------------------------------------------------------
        'Leitura das Msg Serial
        Dim ind_blank_line As Byte = 0
        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()
        Do
            strLine = FileReader.ReadLine
        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "MSG:") > 0
        ' MSG records are fixed 13-char blocks read with Read instead of ReadLine, so a CR inside
        ' a record does not split it.
        Dim count_msg As Byte = 13

        UpdateProgressBar("Lendo nodos...")

        chk = 1
        Do
            strLine = ""
            For chk_1 = 1 To count_msg
                bytCarac = 0
                bytCarac = FileReader.Read()

                ' A CR as the first char of a block is checked with the next char: CR LF is a line
                ' break between records, so nothing is stored and chk is decremented to reuse the
                ' slot; CR then space becomes a single Chr(12); any other pair keeps both chars.
                ' Both pairs take two chars in one iteration, so such a block consumes 14 input
                ' chars.
                If bytCarac = 13 And chk_1 = 1 Then
                    bytCarac = FileReader.Read()
                    If bytCarac = 10 And chk_1 = 1 Then
                        chk = chk - 1
                        ind_blank_line = 1
                        Exit For
                    ElseIf bytCarac = 32 Then
                        strLine = strLine & Chr(12)
                    Else
                        strLine = strLine & Chr(13) & Chr(bytCarac)
                    End If
                Else
                    strLine = strLine & Chr(bytCarac)
                End If
            Next
            ' Blocks ended by CR LF are not stored; the flag is reset below so it covers only this
            ' block.
            If ind_blank_line <> 1 Then
                MSG.m_strMsgSerial(chk) = strLine

            End If
            ind_blank_line = 0
            chk = chk + 1
            If chk > 32 Then
                Exit Do
            End If
        Loop

        '-----------------------------------------------------------------------------------------------------

        ''' Lê NUM
        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()
        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "NUM:") > 0

        UpdateProgressBar("Lendo NUM...")

        Do
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "OTL:" Then
                Exit Do
            ElseIf strLine = "1" Then
            End If
        Loop Until FileReader.EndOfStream = True

        UpdateProgressBar("Lendo OTL...")

        ''' Lê Operadora

        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        ' FindBin leaves the reader just after the OTL: header line, the same as the inline header
        ' scans.
        FileReader = FindBin(FileReader, "OTL:")

        Do

            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "CSD:" Then
                Exit Do
            End If
            ' Every line up to CSD: overwrites m_strOperadora, so the last one before CSD: is
            ' kept.
            m_strOperadora = strLine
        Loop Until FileReader.EndOfStream = True

        UpdateProgressBar("Lendo CSD...")

        ''' Lê CSD
        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()
        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "CSD:") > 0

        Do
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "POS:" Then
                Exit Do
            Else
                strVariavel = Mid(strLine, 1, 3)
                int = CInt(strVariavel)
                int_1 = int And 1
                int_1 = int And 2
                int_1 = int And 4
                int_1 = int And 8
                strVariavel = Mid(strLine, 5, 3)
                strVariavel = Mid(strLine, 9, 3)
            End If
        Loop

        ''' Lê LIN
        UpdateProgressBar("Lendo LIN...")

        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "LIN:") > 0

        chk = 1
        ' Up to 32 LIN lines fill the A1, A2, BB and decimal mask entries of slots 1 to 32; either
        ' MSG: or Fones: ends the section.
        Do

            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            End If
            If strLine = "MSG:" Then
                Exit Do
            ElseIf strLine = "Fones:" Then
                Exit Do

            Else

                strLine = removenull(strLine)

                strA1 = Mid(strLine, 1, 4)
                MSG.m_nA1(chk) = Val(strA1)
                strA1 = Mid(strLine, 6, 4)
                MSG.m_nA2(chk) = Val(strA1)
                strA1 = Mid(strLine, 11, 4)
                MSG.m_nBB(chk) = Val(strA1)

                ' Column 16 gives the decimal position, so "2" yields "00.00". Digits other than 0
                ' to 4 leave the previous mask in place.
                If Mid(strLine, 16, 1) = "0" Then
                    MSG.m_strPt(chk) = "0000"
                ElseIf Mid(strLine, 16, 1) = "1" Then
                    MSG.m_strPt(chk) = "000.0"
                ElseIf Mid(strLine, 16, 1) = "2" Then
                    MSG.m_strPt(chk) = "00.00"
                ElseIf Mid(strLine, 16, 1) = "3" Then
                    MSG.m_strPt(chk) = "0.000"
                ElseIf Mid(strLine, 16, 1) = "4" Then
                    MSG.m_strPt(chk) = ".0000"
                End If

            End If

            chk = chk + 1
            If chk > 32 Then
                Exit Do
            End If

        Loop

        ''' Lê DXQ
        UpdateProgressBar("Lendo DXQ...")


        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        ' The DXQ: block is passed over by reading chars up to code 4 or the stream end, then one
        ' more char.
        FileReader = FindBin(FileReader, "DXQ:")

        Do
            bytCarac = FileReader.Read
            If FileReader.EndOfStream = True Or bytCarac = 4 Then
                Exit Do
            End If
        Loop

        bytCarac = FileReader.Read

        ''' Lê DXA
        UpdateProgressBar("Lendo DXA...")

        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "DXA:") > 0
        ' DXA: content is consumed up to the OK marker (OK followed by chars 2 and 1, with or
        ' without a trailing space) or the stream end.
        Do
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            ElseIf (strLine = "OK" & Chr(2) & Chr(1) Or FileReader.EndOfStream = True Or strLine = "OK" & Chr(2) & Chr(1) & " ") Then
                Exit Do
            End If
        Loop


        ''' Lê ADD
        UpdateProgressBar("Lendo ADD...")

        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "ADD:") > 0
        ' The ADD: value is the single line after its header, shown as-is in numAdd.
        strLine = FileReader.ReadLine

        Me.numAdd.Text = strLine

        ''' Lê BAUD e Paridade
        UpdateProgressBar("Lendo BAU...")

        FileReader.BaseStream.Seek(0, SeekOrigin.Begin)
        FileReader.DiscardBufferedData()

        Do

            strLine = FileReader.ReadLine

        Loop Until FileReader.EndOfStream = True Or InStr(strLine, "BAU:") > 0
        ' The baud line after BAU: is shown directly unless it is 255, which selects 9600.
        strLine = FileReader.ReadLine
        If strLine <> 255 Then
            Me.cmbBaudRate.Text = strLine
        Else
            Me.cmbBaudRate.Text = "9600"
        End If

        strLine = FileReader.ReadLine
        ' The parity line is the text of a parity entry, so it is compared as text; 255 falls back
        ' to the first parity entry.
        If strLine <> "255" Then
            Me.cmbParidade.Text = strLine
        Else
            Me.cmbParidade.SelectedIndex = 0
        End If


        ''' Leitura dos Dx
        Do
            ' This pass continues from the parity line without rewinding, reading up to the OK
            ' marker or the stream end.
            strLine = FileReader.ReadLine
            If FileReader.EndOfStream = False And strLine = "" Then
                Continue Do
            ElseIf (strLine = "OK" & Chr(2) & Chr(1) Or FileReader.EndOfStream = True Or strLine = "OK" & Chr(2) & Chr(1) & " ") Then
                Exit Do
            End If
        Loop

        UpdateProgressBar("Concluido...")

        ' The capture file is removed after a full parse; err_handler below removes it too.
        FileReader.Close()
        CloseProgressBar()

        If IO.File.Exists(file) Then
            IO.File.Delete(file)
        End If
        Exit Sub
err_handler:
        Dim res As Microsoft.VisualBasic.MsgBoxResult
        ' Shows the error number and description; the reader and progress bar are then closed and
        ' the capture deleted.
        res = MsgBox("Erro " & Err.Number & ", " & Err.Description, , "Erro")
        If res = vbIgnore Then
            Resume Next
        End If

        FileReader.Close()
        CloseProgressBar()

        If IO.File.Exists(file) Then
            IO.File.Delete(file)
        End If
    End Sub


    ''' <summary>
    ''' Decodes positions 4, 5 and 8 to 11 of each stored MSG record into numeric and text fields,
    ''' treating a space in a numeric position as zero, and zeroes m_nCjDx for each record. An error
    ''' such as a record too short for Asc goes to err_handler and leaves the later records
    ''' undecoded.
    ''' </summary>
    Private Sub DesmontaStringDx()

        On Error GoTo err_handler

        Dim strDx As String
        Dim nCont As Byte
        Dim nVar1 As Integer
        Dim nVar2 As Integer
        Dim lngAux As Long

        ' Every one of the 32 MSG records that ler_temp read is decoded.
        For nCont = 1 To 32

            strDx = MSG.m_strMsgSerial(nCont)
            MSG.m_nCjDx(nCont) = 0
            ' Char 4 is the Dx end value: a space means 0, otherwise its code is used when it is
            ' at most 256.
            If Asc(Mid(strDx, 4, 1)) = 32 Then 'end dx = 32
                MSG.m_nEndDx(nCont) = 0
            ElseIf Asc(Mid(strDx, 4, 1)) <= 256 Then 'end dx <= 256
                MSG.m_nEndDx(nCont) = Asc(Mid(strDx, 4, 1))
            Else
                MSG.m_nEndDx(nCont) = 0
            End If

            ' Char 5 gives the origin: space or NUL means Celular, Chr(12) means DxNet, anything
            ' else clears it. An existing IO origin is kept in the first two cases but cleared in
            ' the third.
            If Asc(Mid(strDx, 5, 1)) = 32 Or Asc(Mid(strDx, 5, 1)) = 0 Then
                If MSG.m_strOrigem(nCont) <> "IO" Then
                    MSG.m_strOrigem(nCont) = "Celular"
                End If
            ElseIf Asc(Mid(strDx, 5, 1)) = 12 Then
                If MSG.m_strOrigem(nCont) <> "IO" Then
                    MSG.m_strOrigem(nCont) = "DxNet"
                End If
            Else
                MSG.m_strOrigem(nCont) = ""
            End If

            ' The destination is set to the side opposite the origin unless it is IO; an empty or
            ' IO origin leaves the destination unchanged.
            If MSG.m_strOrigem(nCont) = "DxNet" Then
                If MSG.m_strDestino(nCont) <> "IO" Then
                    MSG.m_strDestino(nCont) = "Celular"
                End If
            ElseIf MSG.m_strOrigem(nCont) = "Celular" Then
                If MSG.m_strDestino(nCont) <> "IO" Then
                    MSG.m_strDestino(nCont) = "DxNet"
                End If
            End If

            If Asc(Mid(strDx, 8, 1)) = 32 Then
                nVar1 = 0
            Else
                nVar1 = Asc(Mid(strDx, 8, 1))
            End If

            If Asc(Mid(strDx, 9, 1)) = 32 Then
                nVar2 = 0
            Else
                nVar2 = Asc(Mid(strDx, 9, 1))
            End If

            ' Chars 8 and 9 form a 16-bit value, low byte first: codes 5 and 0 give 5, 0 and 1
            ' give 256, and 1 and 1 give 257, which is over the limit and stored as 0. A space
            ' counts as 0, so a byte of 32 reads as 0.
            lngAux = nVar1 + (nVar2 * 256)
            If lngAux <= 256 Then
                MSG.m_nVariavel(nCont) = lngAux
            Else
                MSG.m_nVariavel(nCont) = 0
            End If

            If Asc(Mid(strDx, 10, 1)) = 32 Then
                nVar1 = 0
            Else
                nVar1 = Asc(Mid(strDx, 10, 1))
            End If
            If Asc(Mid(strDx, 11, 1)) = 32 Then
                nVar2 = 0
            Else
                nVar2 = Asc(Mid(strDx, 11, 1))
            End If

            ' Chars 10 and 11 are combined the same way into m_nValor, with the same limit of 256.
            lngAux = nVar1 + (nVar2 * 256)
            If lngAux <= 256 Then
                MSG.m_nValor(nCont) = lngAux
            Else
                MSG.m_nValor(nCont) = 0
            End If

        Next

        Exit Sub

err_handler:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, vbCritical, "Erro")

    End Sub

    ''' <summary>
    ''' Reads lines until one contains str or the stream ends and returns the same reader, now just
    ''' after that line; if str is not found the reader is left at the end.
    ''' </summary>
    Private Function FindBin(ByVal file As StreamReader, ByVal str As String) As StreamReader
        Dim strLine As String

        Do

            strLine = file.ReadLine

        Loop Until file.EndOfStream = True Or InStr(strLine, str) > 0
        Return file
    End Function

    Private Sub tsmSalvarComo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSalvarComo.Click

        ' With Resume Next, an error in any step falls through to the Err check at the end instead
        ' of leaving the handler.
        On Error Resume Next

        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If m_strPath <> "" Then
            ' Only the file name part of the current path is proposed: C:\x\a.gsd gives a.gsd, and
            ' a path with no backslash is used whole because InStrRev returns 0.
            SaveFileDialog1.FileName = Mid(m_strPath, (InStrRev(m_strPath, "\") + 1))
        Else
            SaveFileDialog1.FileName = "*.gsd"
        End If
        SaveFileDialog1.Filter = "CellControlSoft Files (*.gsd)|*.gsd"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' m_strPath is updated before GSDSalva runs, so it holds the new name even if saving
            ' fails.
            m_strPath = SaveFileDialog1.FileName
            GSDSalva(m_strPath)
            ' A save without error returns here; an error from the dialog or GSDSalva reaches the
            ' message below.
            If Err.Number = 0 Then Exit Sub
        End If

        If Err.Number <> 0 Then
            MsgBox("Erro " & Err.Number & ", " & Err.Description, vbCritical, "Erro")
        End If
    End Sub

    Private Sub tsmStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmStop.Click
        ' The stored PIN pre-fills the prompt, and the PIN the user confirms is stored before the
        ' RUN command is sent.
        frmPin.txtPin.Text = My.Settings.PIN

        If frmPin.ShowDialog(Me) = DialogResult.OK Then

            My.Settings.PIN = frmPin.txtPin.Text

            OpenProgressBar("Gravando configuração...", 2)
            If OpenPort() Then
                UpdateProgressBar("Colocando em execução...")
                ' The result of EnviaComando is not checked here, unlike in the PIN change.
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


    Private Sub tsmAlteraSenha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAlteraSenha.Click
        frmNewPin.txtSenhaAtual.Text = My.Settings.PIN
        If frmNewPin.ShowDialog(Me) = DialogResult.OK Then

            ' The current PIN is stored and used to authenticate the command. The new PIN is sent
            ' only when both entries match, and stored once the unit takes it.
            My.Settings.PIN = frmNewPin.txtSenhaAtual.Text
            Dim strNewPin As String = frmNewPin.txtNovaSenha1.Text
            Dim strNewPin1 As String = frmNewPin.txtNovaSenha2.Text
            If strNewPin = strNewPin1 Then
                OpenProgressBar("Gravando configuração...", 2)
                If OpenPort() Then
                    UpdateProgressBar("Alterando senha...")
                    If EnviaComando(My.Settings.PIN, "PIN", strNewPin) Then
                        My.Settings.PIN = strNewPin
                        MsgBox("Senha alterada com sucesso!")
                    Else
                        ' On failure the stored PIN stays as the current PIN entered in the
                        ' dialog.
                        MsgBox("Falha no comando. Senha náo foi alterada.")
                    End If

                    UpdateProgressBar("Fechando porta serial...")
                    CloseProgressBar()
                    ClosePort()
                Else
                    MsgBox("Porta Serial esta em uso por outro aplicativo.")
                    frmProgressBar.Close()
                End If
            Else
                ' When the two new entries differ, the port is not opened and nothing is sent.
                MsgBox("Nova senha nao confere. Digite novamente.")
            End If
        End If
    End Sub

    Private Sub tsmReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmReset.Click
        ' Only Yes continues; the entered PIN is stored and is then written back as the unit's PIN
        ' after the reset.
        If MsgBox("Tem certeza que quer resetar sua senha? ", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            frmPin.txtPin.Text = My.Settings.PIN

            If frmPin.ShowDialog(Me) = DialogResult.OK Then

                My.Settings.PIN = frmPin.txtPin.Text

                OpenProgressBar("Gravando configuração...", 3)
                If OpenPort() Then
                    UpdateProgressBar("Apagando senha anterior...")
                    ' RESET_1112 is written directly with SerialPort1.Write rather than through
                    ' EnviaComando, followed by a one-second pause before the PIN command.
                    Me.SerialPort1.Write("RESET_1112")
                    System.Threading.Thread.Sleep(1000)
                    UpdateProgressBar("Gravando nova senha...")
                    ' The entered PIN serves both as the authenticating PIN and as the new value.
                    EnviaComando(My.Settings.PIN, "PIN", My.Settings.PIN)

                    UpdateProgressBar("Fechando porta serial...")
                    CloseProgressBar()
                    ClosePort()
                Else
                    MsgBox("Porta Serial esta em uso por outro aplicativo.")
                    frmProgressBar.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A selection change only refreshes the button states.
    ''' </summary>
    Private Sub lvwMsg_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwMsg.SelectedIndexChanged
        UpdateButtons()
    End Sub
End Class
