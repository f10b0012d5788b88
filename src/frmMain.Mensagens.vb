' Saves, opens and creates files of 32 indexed messages, shows them in the lvwMsg list, and moves
' a single message between the shared MSG object and the frmIndices dialog. Data comes into MSG
' through GSDCarrega or ReadXML, and lvwMsgFillAll and lvwMsgFill draw it. A double click runs
' frmIndicesInit, shows the dialog, and on OK runs frmIndicesEnd and then lvwMsgFill for that row.
' m_strPath is the shared file state: when it is empty there is no current file, so saving asks
' for a name. Message slots are numbered 1 to 32, list rows 0 to 31, and phone slots 1 to 8.
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Arquivo de onde esta sendo carregado os dados
    'Instância de mensagens

    'Nome da operadora
    'Lista de telefones
    'Porta Serial
    'Baud Rate da porta serial
    'Paridade da porta serial
    'Stopbits

    '''<summary>Salva as configurações no arquivo</summary>
    Private Sub tsbSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalvar.Click
        ' Settings are saved before the error handler is armed, so a failure here is not caught by
        ' Erro, and the settings are kept even when the file save is cancelled afterwards.
        My.Settings.Save()
        ' From here on, any runtime error jumps to Erro, which shows its number and description
        ' and then leaves the Sub.
        On Error GoTo Erro
        ' When no file is open, answering Yes leaves m_strPath empty, which sends control to the
        ' Else branch below and its save dialog.
        If m_strPath = "" Then
            If MsgBox("Ainda não há arquivos selecionados, deseja criar um novo?", MsgBoxStyle.YesNo, "Salvar") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' A file that is already open is overwritten in place, with no dialog.
        If m_strPath <> "" Then
            'Salva no arquivo aberto
            GSDSalva(m_strPath)
        Else
            If m_strPath <> "" Then
                SaveFileDialog1.FileName = Mid$(m_strPath, InStrRev(m_strPath, "/"))
            Else
                ' Setting the file name to the pattern "*.gsd" makes the dialog open with no
                ' preset name.
                SaveFileDialog1.FileName = "*.gsd"
            End If
            SaveFileDialog1.InitialDirectory = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments
            SaveFileDialog1.Filter = "CellControlSoft Files (*.gsd)|*.gsd"
            ' The chosen path becomes the current file only on OK, so later saves go straight to
            ' it. Cancelling leaves m_strPath empty.
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_strPath = SaveFileDialog1.FileName
                GSDSalva(m_strPath)
            End If
        End If
        ' Keeps the normal path from falling through into the error handler.
        Exit Sub
Erro:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
    End Sub

    '''<summary>Abre uma determinada mensagem</summary>
    '''<param name="nIndice">Mensagem a ser aberta</param>
    Private Function AbreMensagem(ByVal nIndice As Integer)
        ' Indices outside 1 to 32 return False and show nothing. The function has no As clause, so
        ' its Boolean result comes back as Object.
        If nIndice > 0 And nIndice <= 32 Then

            ' The index is stored as text, and the branches below compare that text, so 1 is
            ' matched as "1".
            frmIndices.txtIndice.Text = nIndice
            ' Only index 1 rebuilds the phone list: eight rows numbered 1 to 8, each holding TELnn
            ' and checked from PERnn. Indices 2 to 8 load only their SMS text, and 9 to 32 match
            ' no branch.
            If frmIndices.txtIndice.Text = "1" Then
                frmIndices.txtSMS.Text = My.Settings.SMS01
                frmIndices.lvwTelefones.Items.Clear()
                frmIndices.lvwTelefones.Items.Add("1")
                frmIndices.lvwTelefones.Items(0).SubItems.Add(My.Settings.TEL01)
                ' "And 1" keeps bit 0, so for example PER01 = 3 gives 1, which converts to True,
                ' and PER01 = 2 gives False.
                frmIndices.lvwTelefones.Items(0).Checked = (My.Settings.PER01 And 1)
                frmIndices.lvwTelefones.Items.Add("2")
                frmIndices.lvwTelefones.Items(1).SubItems.Add(My.Settings.TEL02)
                frmIndices.lvwTelefones.Items(1).Checked = (My.Settings.PER02 And 1)
                frmIndices.lvwTelefones.Items.Add("3")
                frmIndices.lvwTelefones.Items(2).SubItems.Add(My.Settings.TEL03)
                frmIndices.lvwTelefones.Items(2).Checked = (My.Settings.PER03 And 1)
                frmIndices.lvwTelefones.Items.Add("4")
                frmIndices.lvwTelefones.Items(3).SubItems.Add(My.Settings.TEL04)
                frmIndices.lvwTelefones.Items(3).Checked = (My.Settings.PER04 And 1)
                frmIndices.lvwTelefones.Items.Add("5")
                frmIndices.lvwTelefones.Items(4).SubItems.Add(My.Settings.TEL05)
                frmIndices.lvwTelefones.Items(4).Checked = (My.Settings.PER05 And 1)
                frmIndices.lvwTelefones.Items.Add("6")
                frmIndices.lvwTelefones.Items(5).SubItems.Add(My.Settings.TEL06)
                frmIndices.lvwTelefones.Items(5).Checked = (My.Settings.PER06 And 1)
                frmIndices.lvwTelefones.Items.Add("7")
                frmIndices.lvwTelefones.Items(6).SubItems.Add(My.Settings.TEL07)
                frmIndices.lvwTelefones.Items(6).Checked = (My.Settings.PER07 And 1)
                frmIndices.lvwTelefones.Items.Add("8")
                frmIndices.lvwTelefones.Items(7).SubItems.Add(My.Settings.TEL08)
                frmIndices.lvwTelefones.Items(7).Checked = (My.Settings.PER08 And 1)

            ElseIf frmIndices.txtIndice.Text = "2" Then
                frmIndices.txtSMS.Text = My.Settings.SMS02
            ElseIf frmIndices.txtIndice.Text = "3" Then
                frmIndices.txtSMS.Text = My.Settings.SMS03
            ElseIf frmIndices.txtIndice.Text = "4" Then
                frmIndices.txtSMS.Text = My.Settings.SMS04
            ElseIf frmIndices.txtIndice.Text = "5" Then
                frmIndices.txtSMS.Text = My.Settings.SMS05
            ElseIf frmIndices.txtIndice.Text = "6" Then
                frmIndices.txtSMS.Text = My.Settings.SMS06
            ElseIf frmIndices.txtIndice.Text = "7" Then
                frmIndices.txtSMS.Text = My.Settings.SMS07
            ElseIf frmIndices.txtIndice.Text = "8" Then
                frmIndices.txtSMS.Text = My.Settings.SMS08
            End If

            ' The dialog shown here is frmEditaTelefone, and its own txtIndice picks which TELnn
            ' setting takes txtTelefone on OK. Nothing is written to disk here; the values persist
            ' only when My.Settings.Save runs.
            If frmEditaTelefone.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                If frmEditaTelefone.txtIndice.Text = "1" Then
                    My.Settings.TEL01 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "2" Then
                    My.Settings.TEL02 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "3" Then
                    My.Settings.TEL03 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "4" Then
                    My.Settings.TEL04 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "5" Then
                    My.Settings.TEL05 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "6" Then
                    My.Settings.TEL06 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "7" Then
                    My.Settings.TEL07 = frmEditaTelefone.txtTelefone.Text
                ElseIf frmEditaTelefone.txtIndice.Text = "8" Then
                    My.Settings.TEL08 = frmEditaTelefone.txtTelefone.Text
                End If
                ' True only when the edit dialog is confirmed; cancelling it returns False.
                AbreMensagem = True

            Else
                AbreMensagem = False
            End If
        Else
            AbreMensagem = False
        End If
    End Function

    '''<summary>Abre a lista de telefones</summary>
    Private Sub btnTelefones1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shown modally with this form as owner, so the main form waits until it closes.
        frmTelefones.ShowDialog(Me)
    End Sub

    '''<summary>Atualiza a tela de mensagens</summary>
    Private Sub lvwMsgFillAll()
        Dim i As Byte
        ' Rebuilds all 32 rows. Each row's key, text and image key are its number, so row i-1
        ' always holds message i, and lvwMsgFill and the double-click handler rely on that.
        lvwMsg.Items.Clear()
        For i = 1 To 32
            lvwMsg.Items.Add(i.ToString, CStr(i), CStr(i))
            ' Only messages that MSG.isConsistent accepts get columns. The others stay as bare
            ' numbered rows.
            If MSG.isConsistent(i) Then
                Call lvwMsgFill(i)

            End If
        Next
    End Sub

    '''<summary>Atualiza a tela das mensagens com as informações de uma 
    '''determinada msg
    '''</summary>
    '''<param name="Index">Posição a ser atualizada</param>
    Private Sub lvwMsgFill(ByVal Index As Byte)
        ' Index is 1-based, so the row is Index - 1. Clearing first makes a repeated call replace
        ' the columns instead of adding another set, and the text is set again after the clear.
        lvwMsg.Items(Index - 1).SubItems.Clear()
        lvwMsg.Items(Index - 1).Text = Index.ToString

        ' Column order is the message text, then ON or OFF for phones 1 to 8, in the same order as
        ' lvwTelefones in the dialog.
        lvwMsg.Items(Index - 1).SubItems.Add(MSG.m_strMsg(Index))

        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 1))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 2))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 3))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 4))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 5))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 6))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 7))
        lvwMsg.Items(Index - 1).SubItems.Add(EstadoFone(Index, 8))
    End Sub

    '''<summary>Obtém o estado de um IO conforme o parâmetro porta</summary>
    '''<param name="porta">String com o formato E2, significando o estado da
    '''entrada digital 2</param>
    '''<returns>String ON ou OFF</returns>
    Private Function EstadoIO(ByVal Index As Byte, ByVal porta As String) As String
        ' Only the first and last characters of porta are read: "E2" gives entrada "E" and num 2,
        ' and "E12" also gives num 2. ON is tested before OFF, so a slot with both flags set shows
        ' ON, and one with neither shows "-". A first letter other than E or S assigns nothing, so
        ' the function returns Nothing.
        Dim entrada As String
        Dim num As Byte
        entrada = Microsoft.VisualBasic.Left$(porta, 1)
        num = Val(Microsoft.VisualBasic.Right$(porta, 1))
        If entrada = "E" Then
            If MSG.getCheckAtInOn(Index, num) Then
                EstadoIO = "ON"
            ElseIf MSG.getCheckAtInOff(Index, num) Then
                EstadoIO = "OFF"
            Else
                EstadoIO = "-"
            End If
        ElseIf entrada = "S" Then
            If MSG.getCheckAtOutOn(Index, num) Then
                EstadoIO = "ON"
            ElseIf MSG.getCheckAtOutOff(Index, num) Then
                EstadoIO = "OFF"
            Else
                EstadoIO = "-"
            End If
        End If
    End Function

    '''<summary>Obtém o estado de um telefone em uma determinada
    '''mensagem</summary>
    '''<param name="Index">Mensagem a ser obtido o estado</param>
    '''<param name="index2">Indice do telefone</param>
    '''<returns>Uma string indicando ON/OFF</returns>
    Private Function EstadoFone(ByVal Index As Byte, ByVal index2 As Byte) As String
        ' Reads the per-message phone flag from MSG.m_bCheck; True gives "ON" and anything else
        ' gives "OFF".
        If MSG.m_bCheck(Index, index2) Then
            EstadoFone = "ON"
        Else
            EstadoFone = "OFF"
        End If
    End Function
    '''<summary>Um duplo click na lista abre a mensagem para editar</summary>
    Private Sub lvwMsg_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwMsg.DoubleClick
        Dim nIndice As Byte
        ' Uses the first selected row's text, which lvwMsgFill keeps equal to the message number,
        ' to map the row back to its MSG slot.
        nIndice = CInt(lvwMsg.SelectedItems(0).Text)
        Call frmIndicesInit(nIndice)
        ' Changes are written back only on OK. frmIndicesEnd runs before lvwMsgFill so that the
        ' redrawn row shows the new values. Cancelling leaves MSG and the row unchanged.
        If frmIndices.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Call frmIndicesEnd(nIndice)
            Call lvwMsgFill(nIndice)
        End If
    End Sub

    '''<summary>
    '''Configura a tela das mensagens
    '''</summary>
    '''<param name="Index">Posição a ser atualizada</param>
    Private Sub frmIndicesInit(ByVal Index As Byte)
        ' ShowDialog raises an error on a form that is already visible, so the dialog is hidden
        ' before it is reused.
        frmIndices.Visible = False
        With frmIndices

            'Preenche a lista com canal dig
            .cboCjDxNet.Items.Clear()
            Dim i As Integer
            ' All three numeric combos offer 0 to 255, the range of a byte.
            For i = 0 To 255
                .cboCjDxNet.Items.Add(i)
            Next

            ' The disabled cboCjDxNet copies numAdd, so frmIndicesEnd stores the main form's
            ' numAdd value in m_nCjDx, whatever the message held before.
            .cboCjDxNet.Text = numAdd.Text
            .cboCjDxNet.Enabled = False

            'Preenche a lista com a variável
            .cboVariavel.Items.Clear()
            For i = 0 To 255
                .cboVariavel.Items.Add(i)
            Next
            .cboVariavel.Enabled = False

            'Preenche a lista com o valor
            .cboValor.Items.Clear()
            For i = 0 To 255
                .cboValor.Items.Add(i)
            Next

            'Preenche a lista com a posição do ponto
            .cboPt.Items.Clear()
            ' The cboPt entries are matched below by exact string against m_strPt; a stored value
            ' not in this list leaves nothing selected.
            .cboPt.Items.Add("0000")
            .cboPt.Items.Add("000.0")
            .cboPt.Items.Add("00.00")
            .cboPt.Items.Add("0.000")
            .cboPt.Items.Add(".0000")

            ' Pads the index to two digits: 5 gives "ÍNDICE - 05", and 12 gives "ÍNDICE - 12".
            .Text = "ÍNDICE - " & Microsoft.VisualBasic.Right("00" & Index, 2)
            .txtIndice.Text = Index.ToString

            'Posiciona na variável de saída
            For i = 0 To .cboVariavel.Items.Count - 1
                ' Selects the item equal to the stored value and stops at the first match. With no
                ' match, the selection is left as it was.
                If .cboVariavel.Items(i) = MSG.m_nVariavel(Index) Then
                    .cboVariavel.SelectedIndex = i
                    Exit For
                End If
            Next

            ' After the search, the combo text is set to the message index. For message 7, the
            ' combo shows 7, and frmIndicesEnd then saves 7 as m_nVariavel.
            .cboVariavel.Text = Index.ToString

            'Posiciona na variável valor
            For i = 0 To .cboValor.Items.Count - 1
                If .cboValor.Items(i) = MSG.m_nValor(Index) Then
                    .cboValor.SelectedIndex = i
                    Exit For
                End If
            Next

            ' The SMS text and the A1, A2 and BB boxes show the stored slot values unchanged; they
            ' are read back by frmIndicesEnd.
            .txtSMS.Text = MSG.m_strMsg(Index)

            .txtA1.Text = MSG.m_nA1(Index)

            .txtA2.Text = MSG.m_nA2(Index)

            .txtBB.Text = MSG.m_nBB(Index)
            'Posiciona no ponto
            For i = 0 To .cboPt.Items.Count - 1
                If .cboPt.Items(i) = MSG.m_strPt(Index) Then
                    .cboPt.SelectedIndex = i
                    Exit For
                End If
            Next

            .lvwTelefones.Items.Clear()

            For i = 1 To 8
                Dim itm As New ListViewItem

                ' Str$ gives a leading space for positive numbers, so the row text is " 1". The
                ' second constructor argument is the image key, and the phone number goes into the
                ' second column.
                itm = New ListViewItem(Str$(i), m_strTelefone(i))
                itm.SubItems.Add(m_strTelefone(i))
                .lvwTelefones.Items.Add(itm)

                ' The check mark comes from MSG.getCheckAt and is written back by frmIndicesEnd
                ' through setCheckAt.
                .lvwTelefones.Items(i - 1).Checked = MSG.getCheckAt(Index, i)
            Next
        End With
    End Sub
    '''<summary>
    '''Obtém os dados da tela de mensagens
    '''</summary>
    '''<param name="Index">Posição a ser obtida</param>
    Private Sub frmIndicesEnd(ByVal Index As Byte)
        With frmIndices
            ' Copies the dialog back into slot Index. CInt raises an error if a combo's text is
            ' not numeric, for example when it is empty.
            MSG.m_strPt(Index) = .cboPt.Text
            MSG.m_strMsg(Index) = .txtSMS.Text
            MSG.m_nCjDx(Index) = CInt(.cboCjDxNet.Text)
            MSG.m_nVariavel(Index) = CInt(.cboVariavel.Text)
            MSG.m_nValor(Index) = CInt(.cboValor.Text)
            MSG.m_nA1(Index) = .txtA1.Text
            MSG.m_nA2(Index) = .txtA2.Text
            MSG.m_nBB(Index) = .txtBB.Text
            Dim i As Integer

            Dim check As Boolean
            For i = 1 To 8
                ' Phone numbers live in m_strTelefone, which has no message index, so editing a
                ' number here changes it for every message. The check marks are stored per
                ' message.
                m_strTelefone(i) = .lvwTelefones.Items(i - 1).SubItems(1).Text
                check = .lvwTelefones.Items(i - 1).Checked
                MSG.setCheckAt(Index, i, check)
            Next
            ' Each save of a message clears the input and output ON/OFF flags for ports 1 to 4,
            ' the four setConta counters, m_nCtr and m_nPulso. After that, EstadoIO reports "-"
            ' for all four ports of this message.
            MSG.setCheckAtInOn(Index, 1, False)
            MSG.setCheckAtInOn(Index, 2, False)
            MSG.setCheckAtInOn(Index, 3, False)
            MSG.setCheckAtInOn(Index, 4, False)
            MSG.setCheckAtInOff(Index, 1, False)
            MSG.setCheckAtInOff(Index, 2, False)
            MSG.setCheckAtInOff(Index, 3, False)
            MSG.setCheckAtInOff(Index, 4, False)
            MSG.setCheckAtOutOn(Index, 1, False)
            MSG.setCheckAtOutOn(Index, 2, False)
            MSG.setCheckAtOutOn(Index, 3, False)
            MSG.setCheckAtOutOn(Index, 4, False)
            MSG.setCheckAtOutOff(Index, 1, False)
            MSG.setCheckAtOutOff(Index, 2, False)
            MSG.setCheckAtOutOff(Index, 3, False)
            MSG.setCheckAtOutOff(Index, 4, False)
            MSG.setConta(Index, 1, 0)
            MSG.setConta(Index, 2, 0)
            MSG.setConta(Index, 3, 0)
            MSG.setConta(Index, 4, 0)
            MSG.m_nCtr(Index) = 0
            MSG.m_nPulso(Index) = 0
        End With
    End Sub

    '''<summary>Cria um arquivo GSD em branco</summary>
    Private Sub tsmNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmNovo.Click
        Dim key As String
        ' The prompt appears only when a file is open.
        If m_strPath <> "" Then
            key = MsgBox("Deseja salvar as alte" & "rações?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "Atenção")
            ' A Yes result saves the file and the settings. Cancel leaves everything as it was.
            ' Any other result goes on to clear without saving.
            If key = MsgBoxResult.Yes Then
                Call GSDSalva(m_strPath)
                Call My.Settings.Save()
            ElseIf key = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' frmMainInit empties m_strPath, so the next save asks for a new file name.
        Call frmMainInit()
        lvwMsg.Items.Clear()
        Dim i As Byte

        ' Empties the eight shared phone slots. The 32 messages are then cleared and their rows
        ' added back with the same key, text and image scheme as lvwMsgFillAll, but with no
        ' columns.
        For i = 1 To 8
            m_strTelefone(i) = ""
        Next

        'Mensagens
        For i = 1 To 32
            MSG.Clear(i)
            lvwMsg.Items.Add(i.ToString, CStr(i), CStr(i))
        Next i

    End Sub

    '''<summary>Inicializa a tela principal e algumas variaveis como porta
    '''serial e numeros telefones</summary>
    Private Sub frmMainInit()
        ' The serial fields take values from the settings only when they are empty, so values
        ' chosen earlier in this session survive a New.
        m_strOperadora = ""
        m_strPath = ""

        If m_strPortaSerial = "" Then
            m_strPortaSerial = My.Settings.SerialPort
        End If

        If m_strBaudSerial = "" Then
            m_strBaudSerial = My.Settings.BaudRate
        End If

        cmbBaudRate.Items.Clear()
        cmbBaudRate.Items.Add("600")
        cmbBaudRate.Items.Add("1200")
        cmbBaudRate.Items.Add("2400")
        cmbBaudRate.Items.Add("4800")
        cmbBaudRate.Items.Add("9600")
        cmbBaudRate.Items.Add("14400")
        cmbBaudRate.Items.Add("19200")
        cmbBaudRate.Items.Add("38400")
        cmbBaudRate.Items.Add("57600")
        cmbBaudRate.Items.Add("115200")

        ' The combos are reset to 9600, "Nenhum" and 1, whatever m_strBaudSerial, m_strParity and
        ' m_strStopbits hold. This method does not link the combos to those fields.
        cmbBaudRate.Text = "9600"

        cmbParidade.Items.Clear()
        cmbParidade.Items.Add("Nenhum")
        cmbParidade.Items.Add("Par")
        cmbParidade.Items.Add("Impar")
        cmbParidade.Text = "Nenhum"

        cmbStopBits.Items.Clear()
        cmbStopBits.Items.Add("1")
        cmbStopBits.Items.Add("2")

        cmbStopBits.Text = "1"

        If m_strParity = "" Then
            m_strParity = My.Settings.Parity
        End If

        If m_strStopbits = "" Then
            m_strStopbits = My.Settings.Stopbits
        End If
    End Sub
    '''<summary>Abre um dialógo para informação de PIN e caso o usuário
    '''confirme lê os dados dos controladores</summary>
    Private Sub tsmLer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLer.Click
        On Error GoTo Erro
        ' The PIN is filled in from the settings and written back only on OK, before Ler runs.
        frmPin.txtPin.Text = My.Settings.PIN
        If frmPin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.PIN = frmPin.txtPin.Text
            Ler()
        End If
        Exit Sub
Erro:

        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
        ' Resume Next continues after the statement that failed. An error raised inside Ler
        ' resumes after the call and reaches Exit Sub.
        Resume Next
    End Sub
    '''<summary>Abre um arquivo já existente</summary>
    Private Sub tsmAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAbrir.Click
        Dim key As MsgBoxResult
        On Error GoTo Erro

        If m_strPath <> "" Then
            ' No is the default button, so pressing Enter cancels the open.
            key = MsgBox("Certifique-se se o arquivo corrente foi salvo." & vbCrLf & "Deseja continuar?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Atenção")
            If key = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Suggests the part after the last backslash: "C:\Docs\a.gsd" gives "a.gsd".
            OpenFileDialog1.FileName = Mid$(m_strPath, InStrRev(m_strPath, "\") + 1)
        Else
            OpenFileDialog1.FileName = "*.gsd"
        End If
        OpenFileDialog1.InitialDirectory = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "CellControlSoft MB Files (*.gsd)|*.gsd"

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The path is set before loading. If loading fails, the handler clears it, so the next
            ' save asks where to write, and Resume Next goes on to redraw the list.
            m_strPath = OpenFileDialog1.FileName
            ' Skips loading when the dialog returns the placeholder pattern instead of a real
            ' file.
            If m_strPath <> "*.gsd" Then
                Call GSDCarrega(m_strPath)
                Call lvwMsgFillAll()
            End If
        End If
        Exit Sub
Erro:

        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
        m_strPath = ""
        Resume Next
    End Sub

    ''' <summary>
    ''' Serializes the whole MSG object as XML. StreamWriter creates the file, or overwrites it if
    ''' it exists.
    ''' </summary>
    Sub WriteXML(ByVal strFile As String)
        Dim Writer As New XmlSerializer(GetType(CMsg))
        Dim file As New System.IO.StreamWriter(strFile)
        Writer.Serialize(file, MSG)
        file.Close()

    End Sub

    Sub ReadXML(ByVal strFile As String)
        Dim reader As New XmlSerializer(GetType(CMsg))
        Dim file As New StreamReader(strFile)
        ' MSG is replaced by a new deserialized instance, so anything still holding the old object
        ' does not see the loaded data.
        MSG = reader.Deserialize(file)
        file.Close()
    End Sub

End Class
