' Stand-in for the GSM alarm/telemetry unit, a device that is not here. It sits on the master
' side of a pseudo-terminal and links the slave side to a path that the program opens as its
' serial port (run the program with ptyshim.so, see ptyshim.c). It keeps what the program's
' commands set and answers as the program's code expects, every answer in frames of 255
' characters padded with spaces.
'   mono Unit.exe <link> [firmware version text] [signal level 0-31]
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Module Unit

    <StructLayout(LayoutKind.Sequential)>
    Structure PollFd
        Public fd As Integer
        Public events As Short
        Public revents As Short
    End Structure

    Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Declare Ansi Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
    Declare Function poll Lib "libc" (ByRef fds As PollFd, ByVal nfds As UInteger, ByVal timeout As Integer) As Integer
    Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Declare Function tcflush Lib "libc" (ByVal fd As Integer, ByVal queue As Integer) As Integer
    Declare Ansi Function symlink Lib "libc" (ByVal target As String, ByVal linkpath As String) As Integer
    Declare Ansi Function unlink Lib "libc" (ByVal path As String) As Integer

    Const O_RDWR As Integer = 2
    Const O_NOCTTY As Integer = &H100
    Const POLLIN As Short = 1
    Const TCIFLUSH As Integer = 0
    Const FRAME As Integer = 255

    ' Parameters the unit keeps as sent, and how the program's lists name a BAU index.
    ReadOnly PARAMETROS As New Regex("^(ADD|BAU|CSD|NUM|OTL|ACK|PTX|DXQ|DXA|PER0[1-8]|TEL0[1-8]|(SMS|POS|LIN|MSG)(0[1-9]|[12][0-9]|3[0-2]))$")
    ReadOnly BAUDS As String() = {"600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200"}
    ReadOnly PARIDADES As String() = {"Nenhum", "Par", "Impar"}

    ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    ReadOnly m_param As New Dictionary(Of String, String)
    Dim m_strPin As String = ""
    Dim m_bRun As Boolean
    Dim m_bStatus As Boolean
    Dim m_strVersao As String = "Firmware 1.0 (unidade simulada)"
    Dim m_nSinal As Integer = 18
    Dim m_master As Integer
    Dim m_slave As Integer

    Sub Main(ByVal args() As String)
        Dim strLink As String = If(args.Length > 0, args(0), "/tmp/dalberia-unit")
        If args.Length > 1 Then m_strVersao = args(1)
        If args.Length > 2 Then m_nSinal = CInt(args(2))

        ' Factory state: what a unit that was never written holds.
        m_param("ADD") = "0"
        m_param("BAU") = "4 0 "
        m_param("CSD") = "000 000 000"
        m_param("NUM") = "0"
        ' The measurement frames that Gravar writes (frmMain.MontaDXQ, MontaDXA); ler_temp looks
        ' for the Chr(4) in DXQ.
        m_param("DXQ") = Latin1.GetString(New Byte() {1, 4, 0, 12, 1, &HB5})
        m_param("DXA") = Latin1.GetString(New Byte() {2, 4, &HA5, &HFE, &HFB, &H60})
        For i As Integer = 1 To 8
            m_param("PER" & i.ToString("00")) = "0"
        Next

        m_master = posix_openpt(O_RDWR Or O_NOCTTY)
        If m_master < 0 OrElse grantpt(m_master) <> 0 OrElse unlockpt(m_master) <> 0 Then
            Console.Error.WriteLine("Nao foi possivel criar o pseudo-terminal.")
            Environment.Exit(1)
        End If
        Dim strSlave As String = Marshal.PtrToStringAnsi(ptsname(m_master))
        ' Holding the slave open keeps the master readable while the program has the port closed.
        m_slave = open(strSlave, O_RDWR Or O_NOCTTY)
        Dim stty As New ProcessStartInfo("stty", "-F " & strSlave & " raw -echo") With {.UseShellExecute = False}
        Process.Start(stty).WaitForExit()
        unlink(strLink)
        symlink(strSlave, strLink)
        Console.WriteLine("Unidade simulada em " & strLink & " (" & strSlave & ")")

        Dim buf(4095) As Byte
        Dim cmd As New List(Of Byte)
        Dim proximoStatus As DateTime = DateTime.Now
        Do
            Dim pfd As New PollFd With {.fd = m_master, .events = POLLIN}
            ' A command has no terminator: 50 ms of silence ends it.
            If poll(pfd, 1, 50) > 0 AndAlso (pfd.revents And POLLIN) <> 0 Then
                Dim n As Integer = read(m_master, buf, New IntPtr(buf.Length)).ToInt32()
                If n > 0 Then cmd.AddRange(buf.Take(n))
            ElseIf cmd.Count > 0 Then
                Responde(cmd.ToArray())
                cmd.Clear()
            End If
            If m_bStatus AndAlso DateTime.Now >= proximoStatus Then
                ' The line break closes the frame, so that each status line starts a line of its own.
                Envia(String.Format("RUN:{0} ADD:{1} CSQ:{2}", If(m_bRun, 1, 0), m_param("ADD"), m_nSinal).PadRight(FRAME - 2) & vbCrLf)
                proximoStatus = DateTime.Now.AddSeconds(1)
            End If
        Loop
    End Sub

    Sub Responde(ByVal bytes() As Byte)
        Dim strMsg As String = Latin1.GetString(bytes)
        Console.WriteLine("<- " & Visivel(strMsg))
        ' Whatever the program left unread belongs to an earlier command.
        tcflush(m_slave, TCIFLUSH)

        ' Modbus Write Single Register: a slave answers with the frame itself.
        If bytes.Length >= 2 AndAlso bytes(1) = 6 Then
            Envia(strMsg)
            Return
        End If
        If strMsg = "VER" Then
            Envia(m_strVersao)
            Return
        End If
        If strMsg = "RESET_1112" Then
            m_strPin = ""
            Return
        End If

        Dim partes() As String = strMsg.Split(New Char() {" "c}, 3)
        Dim strCmd As String = If(partes.Length > 1, partes(1), "")
        Dim strValor As String = If(partes.Length > 2, partes(2), "")
        If m_strPin <> "" AndAlso partes(0) <> m_strPin Then
            Envia("ERR")
            Return
        End If

        Select Case strCmd
            Case "LTA"
                Envia(Dump())
            Case "CSQ"
                Envia(CStr(m_nSinal))
            Case "STA"
                m_bStatus = (strValor = "1")
            Case "RUN"
                m_bRun = (strValor = "1")
                Envia("OK")
            Case "PIN"
                m_strPin = strValor
                Envia("OK")
            Case Else
                If PARAMETROS.IsMatch(strCmd) Then
                    m_param(strCmd) = strValor
                    Envia("OK")
                Else
                    Envia("ERR")
                End If
        End Select
    End Sub

    ''' <summary>The LTA dump, in the order and form that the program's ler_temp reads.</summary>
    Function Dump() As String
        Dim sb As New StringBuilder
        Secao(sb, "Fones:", "TEL", 8)
        Secao(sb, "Permissoes:", "PER", 8)
        Secao(sb, "SMS:", "SMS", 32)
        sb.Append("MSG:" & vbCrLf)
        For i As Integer = 1 To 32
            sb.Append(Registro(Valor("MSG" & i.ToString("00")))).Append(vbCrLf)
        Next
        Secao(sb, "NUM:", "NUM")
        Secao(sb, "OTL:", "OTL")
        Secao(sb, "CSD:", "CSD")
        Secao(sb, "POS:", "POS", 32)
        Secao(sb, "LIN:", "LIN", 32)
        Secao(sb, "DXQ:", "DXQ")
        Secao(sb, "DXA:", "DXA")
        sb.Append("OK" & Chr(2) & Chr(1) & vbCrLf)
        Secao(sb, "ADD:", "ADD")
        Dim bau() As String = Valor("BAU").Split(" "c)
        Dim nBaud As Integer = Val(bau(0))
        Dim nPar As Integer = If(bau.Length > 1, Val(bau(1)), 0)
        sb.Append("BAU:" & vbCrLf)
        sb.Append(If(nBaud >= 0 And nBaud < BAUDS.Length, BAUDS(nBaud), "9600") & vbCrLf)
        ' Index 3 stands for two stop bits, which go without parity.
        sb.Append(If(nPar >= 0 And nPar < PARIDADES.Length, PARIDADES(nPar), PARIDADES(0)) & vbCrLf)
        sb.Append("OK" & Chr(2) & Chr(1) & vbCrLf)
        Return sb.ToString()
    End Function

    Sub Secao(ByVal sb As StringBuilder, ByVal strTitulo As String, ByVal strNome As String, Optional ByVal nQtd As Integer = 0)
        sb.Append(strTitulo & vbCrLf)
        If nQtd = 0 Then
            sb.Append(Valor(strNome) & vbCrLf)
        Else
            For i As Integer = 1 To nQtd
                sb.Append(Valor(strNome & i.ToString("00")) & vbCrLf)
            Next
        End If
    End Sub

    ' An empty value is one space, so that it keeps its line: the reader skips empty lines.
    Function Valor(ByVal strNome As String) As String
        Dim strValor As String = Nothing
        If Not m_param.TryGetValue(strNome, strValor) OrElse strValor = "" Then Return " "
        Return strValor
    End Function

    ''' <summary>
    ''' A 13-character MSG record from the kept frame (set, address, register high and low =
    ''' 40000 + variable, 1, value high and low, CRC): the end address at 4, a space at 5, the
    ''' variable at 8-9 and the value at 10-11, low byte first, a space for each zero byte. The
    ''' register's high byte arrives as '?' (ASCII port), so the variable is the low byte less &H40.
    ''' </summary>
    Function Registro(ByVal strFrame As String) As String
        Dim c() As Char = New String(" "c, 13).ToCharArray()
        If strFrame.Length >= 7 Then
            Dim nVar As Integer = Math.Max(0, AscW(strFrame(3)) - &H40)
            c(3) = Byte0(AscW(strFrame(1)))
            c(7) = Byte0(nVar)
            c(9) = Byte0(AscW(strFrame(6)))
            c(10) = Byte0(AscW(strFrame(5)))
        End If
        Return New String(c)
    End Function

    Function Byte0(ByVal n As Integer) As Char
        Return If(n = 0, " "c, ChrW(n))
    End Function

    Function Visivel(ByVal strTexto As String) As String
        Return Regex.Replace(strTexto, "[^\x20-\x7E]", ".")
    End Function

    Sub Envia(ByVal strResp As String)
        Console.WriteLine("-> " & Visivel(strResp.Split(ChrW(13))(0)))
        Dim nTam As Integer = Math.Max(1, (strResp.Length + FRAME - 1) \ FRAME) * FRAME
        Dim bytes() As Byte = Latin1.GetBytes(strResp.PadRight(nTam))
        Dim nFeito As Integer = 0
        Do While nFeito < bytes.Length
            Dim resto() As Byte = bytes.Skip(nFeito).ToArray()
            Dim n As Integer = write(m_master, resto, New IntPtr(resto.Length)).ToInt32()
            If n <= 0 Then Return
            nFeito += n
        Loop
    End Sub

End Module
