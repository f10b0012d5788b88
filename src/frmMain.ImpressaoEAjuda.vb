Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region " Prints "

    ''' <summary>
    ''' PrintDoc builds a fixed-layout report with the VB6 compatibility Printer: a header, one row
    ''' per message slot, then the phone list. Lines go to the page in the order of the Print calls.
    ''' </summary>
    Private Sub PrintDoc()

        ' Any error from here on jumps to Erro, which shows the error number and description in a
        ' critical message box instead of raising it to the caller.
        On Error GoTo Erro
        Dim PrintText As New Printer

        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CellControlSoft Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision)
        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & "Parametrizações CSD: ")
        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & "Hardware:")
        PrintText.Print(vbTab & vbTab & "CellControl I/O")
        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & "Lista de Mensagens: ")
        PrintText.Print(vbTab & "Índice" & Space(15) & "Origem" & Space(9) & "Cj.Dx" & Space(3) & "End.Dx" & Space(5) & "Var" & Space(5) & "Val" & Space(6) & "Lin.A1" & Space(3) & "Lin.A2" & Space(3) & "Lin.BB" & Space(5) & "Lin.Pt" & Space(12) & "Permissões" & Space(24) & "Mensagem")
        PrintText.Print(vbTab & Space(97) & "01 02 03 04  05 06 07 08    ")
        ' One row for each of the 32 message slots, the same range Grava writes as SMS01 to SMS32.
        For i As Byte = 1 To 32
            Dim strPerm As String = ""
            For c As Byte = 1 To 8
                ' Each of the 8 permission columns adds five characters, " X   " when checked or "
                ' -   " when not. Eight columns give a 40-character block placed before the
                ' message text.
                If MSG.getCheckAt(i, c) Then
                    strPerm = strPerm & " X   "
                Else
                    strPerm = strPerm & " -   "
                End If
            Next
            ' Fields are separated by tabs. The format "  00" pads the index with two spaces and a
            ' leading zero, so slot 7 prints as "  07".
            PrintText.Print(vbTab & Format(i, "  00") & vbTab & vbTab & MSG.m_strOrigem(i) & vbTab & vbTab & MSG.m_nCjDx(i) & vbTab & MSG.m_nEndDx(i) & vbTab & MSG.m_nVariavel(i) & vbTab & MSG.m_nValor(i) & vbTab & MSG.m_nA1(i) & vbTab & MSG.m_nA2(i) & vbTab & MSG.m_nBB(i) & vbTab & MSG.m_strPt(i) & vbTab & " " & strPerm & vbTab & MSG.m_strMsg(i))
        Next
        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & " ")
        PrintText.Print(vbTab & "Lista de Telefones:")
        PrintText.Print(vbTab & "Índice" & Space(15) & "Telefones")
        For i As Byte = 1 To 8
            ' Phone slots 1 to 8 are printed, the same indexes Grava sends as TEL01 to TEL08.
            PrintText.Print(vbTab & Format(i, "  00") & vbTab & vbTab & m_strTelefone(i))
        Next
        PrintText.Print(vbTab & " ")
        ' The operator phone line appears only when a value is set. An empty value leaves the line
        ' out.
        If m_strOperadora <> "" Then
            PrintText.Print(vbTab & "Telefone Operadora: " & m_strOperadora)
        End If
        PrintText.Print(vbTab & " ")
        ' EndDoc closes the print job and sends the accumulated output to the printer.
        PrintText.EndDoc()

        ' Exit Sub keeps the normal path from running into the error handler.
        Exit Sub
Erro:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
    End Sub

    Private Sub tsmImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmImprimir.Click
        PrintDoc()
    End Sub

#End Region

#Region " Help "

    Private Sub SobreCellControlSoftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SobreCellControlSoftToolStripMenuItem.Click
        AboutBox1.ShowDialog(Me)
    End Sub

    Private Sub TópicosDeAjudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TópicosDeAjudaToolStripMenuItem.Click

    End Sub

#End Region

#Region " Sw_Porta "

    Private Sub cmbParidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParidade.SelectedIndexChanged
        ' Any parity other than index 0 forces the stop bits back to index 0. Together with the
        ' handler below, this keeps parity and the second stop-bit option from being chosen at
        ' once. That matches Grava, which sends 3 in the parity slot of BAU when stop-bit index 1
        ' is chosen.
        If cmbParidade.SelectedIndex >= 1 Then
            cmbStopBits.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbStopBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStopBits.SelectedIndexChanged
        If cmbStopBits.SelectedIndex = 1 Then
            cmbParidade.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region " Sw_ajuste "

    Private Sub UpdateButtons()
        ' With no selection, both edit and delete stay disabled.
        If (lvwMsg.SelectedItems.Count = 0) Then
            btnEdita.Enabled = False
            btnDelete.Enabled = False
        End If

        ' List item row - 1 stands for message slot row, so this scan expects the list to hold at
        ' least 32 items.
        If (lvwMsg.SelectedItems.Count > 0) Then
            Dim row As Integer = 1
            While (row <= 32)

                ' The buttons are enabled as soon as any selected row has a non-empty origin. If
                ' every selected row is an empty slot, the loop ends and both buttons are
                ' disabled.
                If ((MSG.m_strOrigem(row) <> "") And (lvwMsg.Items(row - 1).Selected)) Then
                    btnEdita.Enabled = True
                    btnDelete.Enabled = True
                    Exit Sub
                End If
                row = row + 1
            End While
            btnEdita.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    Private Sub VerificaAtualizaçõesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerificaAtualizaçõesToolStripMenuItem.Click
        Dim arquivo_versao_remoto As String
        Dim arquivoLocal As String
        Dim arquivoRemoto As String
        FreeFile()
        Dim versao_atual_softMB As String = My.Application.Info.Version.ToString
        arquivoLocal = System.IO.Path.GetTempPath & "\" & "versaorede.xml"
        arquivoRemoto = "http://www.updates.example/downloads/softwares/CellControlSoft/versao_dalberia.xml"

        ' The version descriptor is downloaded to the temp folder and its version is read. An
        ' update is offered only when that version is newer than the running one.
        If Baixa_Versao(arquivoLocal, arquivoRemoto) Then
            arquivo_versao_remoto = LeVersao(arquivoLocal)
            arquivo_versao_remoto = Trim(arquivo_versao_remoto)
            If arquivo_versao_remoto <> "" AndAlso New Version(versao_atual_softMB) < New Version(arquivo_versao_remoto) Then
                If MsgBox("Existe uma versao mais recente para download. Voce deseja atualizar seu programa?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim arquivoInstal As String
                    ' The installer file name is read from the same descriptor and used for both
                    ' the local temp path and the remote path.
                    arquivoInstal = System.IO.Path.GetTempPath & "/" & LeNomeArquivoRemoto(arquivoLocal)
                    arquivoRemoto = "http://www.updates.example/downloads/softwares/CellControlSoft/" & LeNomeArquivoRemoto(arquivoLocal)
                    If Baixa_Versao(arquivoInstal, arquivoRemoto) Then
                        If MsgBox("O programa precisa ser fechado para completar a instalação. Voce deseja continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Me.Close()
                            Shell(arquivoInstal, AppWinStyle.NormalFocus)
                        End If
                    Else
                        MsgBox("Nao foi possivel baixar o programa de instalaçao. Tente mais tarde.")
                        ' The descriptor is deleted on this failure path and when already up to
                        ' date. It is kept after a successful installer download or a declined
                        ' update.
                        Kill(arquivoLocal)
                        Exit Sub
                    End If
                End If
            Else
                Kill(arquivoLocal)
                MsgBox("Voce ja tem a ultima versao do aplicativo instalada.")
                Exit Sub
            End If
        Else
            If System.IO.File.Exists(arquivoLocal) Then
                Kill(arquivoLocal)
            End If
            MsgBox("Nao foi possivel obter informaçoes da rede. Tente mas tarde.")
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Returns True once the file has been written. Any download error shows its number and
    ''' description and returns False.
    ''' </summary>
    Function Baixa_Versao(ByVal arquivoLocal As String, ByVal arquivoRemoto As String) As Boolean
        Dim Downloader As New System.Net.WebClient
        On Error GoTo Erro
        Downloader.DownloadFile(arquivoRemoto, arquivoLocal)
        Return True

' The Return above keeps a successful download from reaching this handler.
Erro:
        MsgBox(Err.Number & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Returns the trimmed Versao child of the descriptor's root element. A missing node makes
    ''' SelectSingleNode return Nothing, the access then fails, and the handler returns an empty
    ''' string.
    ''' </summary>
    Private Function LeVersao(ByVal strNomeArquivo As String) As String
        On Error GoTo Erro

        Dim arquivo = New System.Xml.XmlDocument
        arquivo.Load(strNomeArquivo)
        Dim strVersao As String
        strVersao = Trim(arquivo.SelectSingleNode("DalbeRia").SelectSingleNode("Versao").InnerText)
        Dim strArquivoRemoto As String
        strArquivoRemoto = Trim(arquivo.SelectSingleNode("DalbeRia").SelectSingleNode("Arquivo").InnerText)

        Return strVersao
Erro:
        MsgBox(Err.Number & Err.Description)
        Return ""
    End Function

    ''' <summary>
    ''' Parses the same descriptor as LeVersao but returns the trimmed Arquivo child, or an empty
    ''' string on any error.
    ''' </summary>
    Private Function LeNomeArquivoRemoto(ByVal strNomeArquivo As String) As String
        On Error GoTo Erro

        Dim arquivo = New System.Xml.XmlDocument
        arquivo.Load(strNomeArquivo)
        Dim strVersao As String
        strVersao = Trim(arquivo.SelectSingleNode("DalbeRia").SelectSingleNode("Versao").InnerText)
        Dim strArquivoRemoto As String
        strArquivoRemoto = Trim(arquivo.SelectSingleNode("DalbeRia").SelectSingleNode("Arquivo").InnerText)

        Return strArquivoRemoto
Erro:
        MsgBox(Err.Number & Err.Description)
        Return ""
    End Function
#End Region

#Region " ListViews "

    ''' <summary>
    ''' Editing and adding both go through the list's double-click handler, so one path serves both.
    ''' </summary>
    Private Sub btnEdita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdita.Click
        lvwMsg_DoubleClick(sender, e)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        lvwMsg_DoubleClick(sender, e)
    End Sub
    ''' <summary>
    ''' Clears every selected slot, with slots 1 to 32 matching list items 0 to 31. The list is then
    ''' rebuilt from the message data.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim index As Integer
        For index = 1 To 32
            If (lvwMsg.Items(index - 1).Selected) Then
                MSG.Clear(index)
            End If
        Next
        lvwMsgFillAll()
    End Sub

    Private Sub lvwMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwMsg.Click
        ' Each click re-evaluates the buttons from the current selection.
        UpdateButtons()
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
