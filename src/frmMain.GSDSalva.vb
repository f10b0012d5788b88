' Writes the form's configuration to a sectioned text file: a version header, then [Local] serial
' and phone settings, [Nodos] with one block per node, fixed [Hardware] and [Protocolo] values,
' and an [IO] section of flag and counter rows. GSDSalva reads form fields and combo selections
' directly and takes per-node arrays and checkbox states from MSG, whose node arrays are indexed 1
' to 32. Each WriteLine call emits one block whose keys are joined by newlines, so the line order
' in the file follows the order of the calls. removenull is a separate helper that drops null
' characters from a string.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new string from every non-null character; when no null is present the input string
    ''' itself is returned.
    ''' </summary>
    Private Function removenull(ByVal strBuffer As String) As String

        If strBuffer.IndexOf(vbNullChar) <> -1 Then
            Dim strNew As String = ""
            Dim x As Integer

            For x = 0 To strBuffer.Length - 1
                If strBuffer(x) <> vbNullChar Then
                    strNew += strBuffer(x)
                End If

            Next x

            Return strNew
        Else
            Return strBuffer
        End If

    End Function

    ''' <summary>
    ''' Overwrites pathaux with the current settings and returns True once the writer is closed; any
    ''' I/O exception from deleting, opening or writing reaches the caller.
    ''' </summary>
    Private Function GSDSalva(ByVal pathaux As String) As Boolean
        If System.IO.File.Exists(pathaux) Then
            System.IO.File.Delete(pathaux)
        End If
        Dim outFile As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathaux, False)

        Dim sb As String = "Version: " + My.Application.Info.Version.Major.ToString() + "." + My.Application.Info.Version.Minor.ToString() + "." + My.Application.Info.Version.Revision.ToString + vbNewLine + "[Local]"

        outFile.WriteLine(sb)

        Dim Vaux As Byte
        Dim i As Byte
        Dim Nodo As Byte
        Dim Port As Integer

        'AR PORT
        Port = 4
        ' Baud text maps to a code from 0 to 10 in ascending rate order; an unlisted value such as
        ' "300" keeps the default 4, the same code as "9600".
        Select Case m_strBaudSerial
            Case "600"
                Port = 0
            Case "1200"
                Port = 1
            Case "2400"
                Port = 2
            Case "4800"
                Port = 3
            Case "9600"
                Port = 4
            Case "14400"
                Port = 5
            Case "19200"
                Port = 6
            Case "38400"
                Port = 7
            Case "56000"
                Port = 8
            Case "57600"
                Port = 9
            Case "115200"
                Port = 10
        End Select
        ' Local baud, parity and stop bits are stored as combo box positions, so reordering those
        ' combo items changes what a saved file means.
        sb = "Port: " + m_strPortaSerial + vbNewLine + "Baud:" + Port.ToString + vbNewLine + "EnderecoLocal:" + numAdd.Text + vbNewLine + "BaudrateLocal:" + cmbBaudRate.SelectedIndex.ToString + vbNewLine + "ParidadeLocal:" + cmbParidade.SelectedIndex.ToString + vbNewLine + "StopbitsLocal:" + cmbStopBits.SelectedIndex.ToString
        outFile.WriteLine(sb)
        ' The CSD keys are written with empty values.
        sb = "CSD:" + vbNewLine + "CSDReceive:" + vbNewLine + "CSDRetry:" + vbNewLine + "CSDRetryValue:" + vbNewLine + "CSDTimeout:" + vbNewLine + "CSDTimeoutValue:"
        outFile.WriteLine(sb)
        sb = "Indice:0" + vbNewLine + "TelefoneOperadora:" + m_strOperadora + vbNewLine + "[ListaTelefones]"
        outFile.WriteLine(sb)

        ' Only non-empty phone slots 1 to 8 are kept, each ending in a newline, so WriteLine adds
        ' one blank line after the list, or writes just a blank line when all slots are empty.
        sb = ""
        For i = 1 To 8
            If m_strTelefone(i) <> "" Then
                sb = sb + m_strTelefone(i) + vbNewLine
            End If
        Next
        outFile.WriteLine(sb)


        sb = "[Nodos]"
        outFile.WriteLine(sb)

        For Nodo = 0 To 31

            ' Node labels are zero-padded to three digits, e.g. Nodo 12 gives "00012" and Right
            ' keeps "012"; the label counts from 0 while the MSG arrays are read at Nodo + 1.
            sb = "Nodo:" + Microsoft.VisualBasic.Right("000" & Nodo.ToString, 3) + vbNewLine + "Origem:" + MSG.m_strOrigem(Nodo + 1) + vbNewLine + "Conjunto:" + CStr(MSG.m_nCjDx(Nodo + 1)) + vbNewLine + "Endereco:" + CStr(MSG.m_nEndDx(Nodo + 1)) + vbNewLine + "Var:" + CStr(MSG.m_nVariavel(Nodo + 1)) + vbNewLine + "Value:" + CStr(MSG.m_nValor(Nodo + 1))
            outFile.WriteLine(sb)

            sb = "VarPos:0" + vbNewLine + "LinA1:" + CStr(MSG.m_nA1(Nodo + 1)) + vbNewLine + "LinA2:" + CStr(MSG.m_nA2(Nodo + 1)) + vbNewLine + "LinBB:" + CStr(MSG.m_nBB(Nodo + 1)) + vbNewLine + "LinPt:" + MSG.m_strPt(Nodo + 1) + vbNewLine + "SMS:" + MSG.m_strMsg(Nodo + 1)
            outFile.WriteLine(sb)

            sb = "Permissoes:"
            For Vaux = 1 To 8
                ' IIf yields 1 or 0 for each of the 8 permission flags, and every value, the last
                ' included, is followed by a comma.
                sb = sb & IIf(MSG.getCheckAt(Nodo + 1, Vaux), 1, 0) & ","
            Next
            outFile.WriteLine(sb)
        Next


        ' The Byte i is reused here only to hold the fixed section values 5 and 200.
        i = 5
        sb = vbNewLine + "[Hardware]" + vbNewLine + CStr(i) + vbNewLine
        outFile.WriteLine(sb)


        i = 200
        sb = vbNewLine + "[Protocolo]" + vbNewLine + CStr(i) + vbNewLine
        outFile.WriteLine(sb)

        sb = "[IO]"
        outFile.WriteLine(sb)
        Dim O As Byte
        Dim L As Byte

        ' Output flags are written node by node, one row of four flags for switching on and one
        ' for switching off.
        For Nodo = 1 To 32
            sb = "Destino:" + MSG.m_strDestino(Nodo)
            outFile.WriteLine(sb)

            sb = "Saida Liga:"
            For L = 1 To 4
                sb = sb & IIf(MSG.getCheckAtOutOn(Nodo, L), 1, 0) & ","
            Next
            outFile.WriteLine(sb)

            sb = "Saida Desliga:"
            For L = 1 To 4
                sb = sb & IIf(MSG.getCheckAtOutOff(Nodo, L), 1, 0) & ","
            Next
            outFile.WriteLine(sb)


        Next
        ' Input flags are transposed relative to outputs: each row covers one input across all 32
        ' nodes, e.g. the first Entrada Liga row holds input 1 for nodes 1 to 32.
        For O = 1 To 4
            sb = "Entrada Liga:"

            For Nodo = 1 To 32
                sb = sb & IIf(MSG.getCheckAtInOn(Nodo, O), 1, 0) & ","
            Next
            outFile.WriteLine(sb)

            sb = "Entrada Desliga:"

            For Nodo = 1 To 32
                sb = sb & IIf(MSG.getCheckAtInOff(Nodo, O), 1, 0) & ","
            Next
            outFile.WriteLine(sb)

        Next

        ' Pulse counts use the same layout as the inputs, one row per channel with 32 node values.
        For L = 1 To 4
            sb = "Conta Pulsos:"

            For Nodo = 1 To 32
                sb = sb + CStr(MSG.getConta(Nodo, L)) + ","
            Next
            outFile.WriteLine(sb)

        Next

        sb = "Ctr:"
        For Nodo = 1 To 32
            sb = sb + CStr(MSG.m_nCtr(Nodo)) + ","
        Next
        outFile.WriteLine(sb)

        sb = "Pulso:"
        For Nodo = 1 To 32
            sb = sb + CStr(MSG.m_nPulso(Nodo)) + ","
        Next
        outFile.WriteLine(sb)

        ' Closing flushes the writer, so the file is complete on disk only after this call.
        outFile.Close()

        Return True

    End Function

End Class
