' Provides the main form's menu and toolbar handlers: the serial-settings and phone-list dialogs,
' a firmware version query over the serial port, saving to a .gsd file, and a write started after
' PIN entry. Phone numbers live in m_strTelefone slots 1 to 8. frmTelefonesInit copies them into
' the dialog's list before it opens, and frmTelefonesEnd copies them back only when the dialog
' returns OK. On load, the form resets the phones and the 32 message entries held by MSG. The
' version query opens, writes, reads and closes the port inside one handler, blocking the UI
' thread with sleeps between progress updates.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only indices 1 to 8 are used; index 0 is allocated but never read or written here.
    ''' </summary>
    Public m_strTelefone(8) As String
    Public MSG As New CMsg

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub SerialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SerialToolStripMenuItem.Click
        frmSerialInit()
        ' frmSerialEnd runs only when the dialog returns OK, so Cancel leaves the current settings
        ' as they were.
        If frmSerial.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            frmSerialEnd()
        End If
    End Sub

    Private Sub SairToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmSair.Click
        Me.Close()
    End Sub

    Private Sub tsbSerial_Click(sender As Object, e As EventArgs) Handles tsbSerial.Click
        frmSerialInit()
        If frmSerial.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            frmSerialEnd()
        End If
    End Sub

    Private Sub btnChamaTelefones_Click(sender As Object, e As EventArgs)
        ' Unlike tsbTelefones_Click, this skips frmTelefonesInit and frmTelefonesEnd, so the list
        ' shown is neither loaded from nor stored into m_strTelefone.
        frmTelefones.ShowDialog(Me)
    End Sub

    Private Sub tsbTelefones_Click(sender As Object, e As EventArgs) Handles tsbTelefones.Click
        frmTelefonesInit()
        If frmTelefones.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            frmTelefonesEnd()
        End If
    End Sub

    Private Sub frmTelefonesInit()
        With frmTelefones
            Dim i As Byte
            Dim itmX As New ListViewItem

            .lvwTelefones.Items.Clear()

            For i = 1 To 8
                ' The item text is the slot number and the image key is the phone string; the
                ' phone also goes into SubItems(1), which is the value frmTelefonesEnd reads back.
                itmX = New ListViewItem(i.ToString, m_strTelefone(i))
                itmX.SubItems.Add(m_strTelefone(i))
                .lvwTelefones.Items.Add(itmX)
            Next

        End With
    End Sub

    Public Sub frmTelefonesEnd()
        With frmTelefones
            For i As Byte = 1 To 8
                ' Row i-1 maps to slot i, so row 0 holds slot 1. The list must still have eight
                ' rows, each with a subitem at index 1, or the indexing throws.
                m_strTelefone(i) = .lvwTelefones.Items(i - 1).SubItems(1).Text
            Next
        End With
    End Sub

    Private Sub lvwMsg_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub tsmVersao_Click(sender As Object, e As EventArgs) Handles tsmVersao.Click
        Dim Aux As Char()
        frmProgressBar.Show(Me)
        frmProgressBar.lb1.Text = "Leitura de versao de firmware"
        frmProgressBar.lb2.Text = "Abrindo porta serial..."
        frmProgressBar.ProgressBar1.Value = 10
        frmProgressBar.Update()
        System.Threading.Thread.Sleep(100)
        ' The whole query runs only when the port is not already open; the Close at the end of the
        ' method runs in both branches.
        If SerialPort1.IsOpen = False Then

            'Configura Porta
            If My.Settings.Parity = "Nenhuma" Then
                SerialPort1.Parity = IO.Ports.Parity.None
            ElseIf My.Settings.Parity = "Par" Then
                SerialPort1.Parity = IO.Ports.Parity.Even
            ElseIf My.Settings.Parity = "Impar" Then
                SerialPort1.Parity = IO.Ports.Parity.Odd
            Else
                ' An unrecognised parity setting is overwritten with "Nenhuma" and the port uses
                ' no parity.
                My.Settings.Parity = "Nenhuma"
                SerialPort1.Parity = IO.Ports.Parity.None
            End If

            SerialPort1.DataBits = 8
            SerialPort1.StopBits = My.Settings.Stopbits
            SerialPort1.Handshake = IO.Ports.Handshake.None
            SerialPort1.DtrEnable = True
            SerialPort1.ReadTimeout = My.Settings.Timeout
            SerialPort1.WriteTimeout = 1000


            ' An empty port name aborts before PortName is assigned or the port is opened.
            If My.Settings.SerialPort = "" Then
                MsgBox("Porta serial nao configurada!")
                frmProgressBar.Close()
                Exit Sub
            End If

            SerialPort1.PortName = My.Settings.SerialPort
            SerialPort1.BaudRate = My.Settings.BaudRate

            Try
                SerialPort1.Open()
            Catch ex As Exception
                MsgBox("Erro ao abrir Porta Serial!")
                frmProgressBar.Close()
                Exit Sub
            End Try


            Try
                SerialPort1.Write("VER")
                ' Polls until the output buffer drains, so the waits that follow start after the
                ' command has left.
                While SerialPort1.BytesToWrite > 0
                    System.Threading.Thread.Sleep(1)
                End While
            Catch ex As Exception
                Try
                    SerialPort1.Close()
                Catch ye As Exception
                    frmProgressBar.Close()
                    Exit Sub
                End Try
                MsgBox("Exception. Erro ao enviar comando para o equipamento.")
                frmProgressBar.Close()
                Exit Sub
            End Try


            frmProgressBar.lb2.Text = "Aguardando resposta..."
            frmProgressBar.ProgressBar1.Value = 40
            frmProgressBar.Update()
            ' The fixed 500 ms pause gives the device time to answer before the single Read call.
            System.Threading.Thread.Sleep(500)


            frmProgressBar.lb2.Text = "Recebendo resposta..."
            frmProgressBar.ProgressBar1.Value = 60
            frmProgressBar.Update()
            System.Threading.Thread.Sleep(100)

            ' ReDim Aux(255) gives 256 chars. Read fills at most 255 with whatever has arrived,
            ' its returned count is ignored, and any unfilled slots stay as null chars.
            ReDim Aux(255)
            Try
                SerialPort1.ReadTimeout = My.Settings.Timeout
                SerialPort1.Read(Aux, 0, 255)

            Catch ex As TimeoutException
                MsgBox("Timeout. Não recebeu resposta do equipamento.")
                SerialPort1.Close()
                frmProgressBar.Close()
                Exit Sub
            Catch ex As Exception
                Try
                    SerialPort1.Close()
                Catch ye As Exception
                    frmProgressBar.Close()
                    Exit Sub
                End Try
                MsgBox("RX: Exception")
                frmProgressBar.Close()
                Exit Sub
            End Try


            frmProgressBar.lb2.Text = "Fechando porta serial..."
            frmProgressBar.ProgressBar1.Value = 100
            frmProgressBar.Update()
            System.Threading.Thread.Sleep(100)
            frmProgressBar.Close()

            ' The whole buffer is converted to a string and shown as the device's reply.
            MsgBox(Aux)

        Else

            MsgBox("Porta Serial esta em uso por outro aplicativo.")
            frmProgressBar.Close()

        End If
        SerialPort1.Close()
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Reload discards any unsaved in-memory setting changes before the form is initialised.
        My.Settings.Reload()
        Call frmMainInit()

        lvwMsg.Items.Clear()

        'Zera telefones
        For i = 1 To 8
            m_strTelefone(i) = ""
        Next

        'Zera mensagens
        For i = 1 To 32
            ' Message slots are numbered 1 to 32; each list item uses that number as its key, text
            ' and image key.
            Call MSG.Clear(i)
            lvwMsg.Items.Add(i.ToString, CStr(i), CStr(i))
        Next

    End Sub

    Private Sub tsmSalvar_Click(sender As Object, e As EventArgs) Handles tsmSalvar.Click
        'salva configurações
        My.Settings.Save()

        ' The error handler is set after My.Settings.Save, so a failure while saving settings is
        ' not caught here.
        On Error GoTo SalvarErro
        If m_strPath = "" Then
            If MsgBox("Ainda não há arquivos selecionados, deseja criar um novo?", MsgBoxStyle.YesNo, "Salvar") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' With a known path, the file is saved silently. Otherwise the user has just agreed to
        ' create one, and the path picked in the dialog becomes m_strPath for later saves.
        If m_strPath <> "" Then
            'salva no mesmo arquivo de antes
            GSDSalva(m_strPath)
        Else
            If m_strPath <> "" Then
                SaveFileDialog1.FileName = Mid(m_strPath, InStrRev(m_strPath, "/"))
            Else
                SaveFileDialog1.FileName = "*.gsd"
            End If

            SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            SaveFileDialog1.Filter = "CellControlSoft Files (*.gsd)|*.gsd"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                m_strPath = SaveFileDialog1.FileName
                GSDSalva(m_strPath)
            End If
        End If

        Exit Sub

SalvarErro:
        MsgBox("Erro " & Err.Number & ", " & Err.Description, MsgBoxStyle.Critical, "Erro")
    End Sub

    Private Sub tsmGravar_Click(sender As Object, e As EventArgs) Handles tsmGravar.Click
        ' The dialog is prefilled with the stored PIN; the edited PIN replaces it in My.Settings
        ' only on OK, just before Grava runs.
        frmPin.txtPin.Text = My.Settings.PIN

        If frmPin.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

            My.Settings.PIN = frmPin.txtPin.Text

            Grava()
        End If
    End Sub

End Class
