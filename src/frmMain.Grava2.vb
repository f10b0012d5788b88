' Sends a full device configuration over a serial port as a long fixed sequence of keyed commands.
' Each command carries the PIN setting, a key such as "TEL03" or "SLG12", and a value. Values come
' from My.Settings, from text boxes and check boxes copied into My.Settings partway through, from
' the MSG object's per-message arrays, and from helper functions that build strings. Each command
' is preceded by a progress update. The port is closed, reopened, used and closed again, and a
' message box tells the user which outcome occurred.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True on both paths, so the result does not show whether the port opened; the message
    ''' boxes are what tell the user which path ran.
    ''' </summary>
    Private Function Grava2() As Boolean
        ' 315 equals the number of UpdateProgressBar calls on the success path: 15 setup and phone
        ' steps, 32 SMS, 96 in the POS/LIN/MSG loop, 8 PER, 160 in the SLG-to-PLS loop, 3 for CTR,
        ' DXQ and DXA, and the closing step. Adding or removing a command changes this count.
        OpenProgressBar("Gravando configuração...", 315)

        ' The port is closed first so the open starts from a closed state; OpenPort's Boolean
        ' result then picks between sending everything and reporting the port as busy.
        ClosePort()
        If OpenPort() Then
            UpdateProgressBar("Configurando PIN...")
            ' Every EnviaComando call passes the stored PIN first, then the key, then the value;
            ' for the PIN key the PIN is also the value.
            EnviaComando(My.Settings.PIN, "PIN", My.Settings.PIN)
            UpdateProgressBar("Configurando CSD...")
            EnviaComando(My.Settings.PIN, "CSD", My.Settings.CSD)
            UpdateProgressBar("Habilita indices...")
            ' NUM, OTL, UDX and PTX are sent with fixed literal values rather than settings, so
            ' changing them means editing this code.
            EnviaComando(My.Settings.PIN, "NUM", "0")
            UpdateProgressBar("Fone operadora...")
            EnviaComando(My.Settings.PIN, "OTL", "222")

            UpdateProgressBar("Telefone 1...")
            EnviaComando(My.Settings.PIN, "TEL01", My.Settings.TEL01)
            UpdateProgressBar("Telefone 2...")
            EnviaComando(My.Settings.PIN, "TEL02", My.Settings.TEL02)
            UpdateProgressBar("Telefone 3...")
            EnviaComando(My.Settings.PIN, "TEL03", My.Settings.TEL03)
            UpdateProgressBar("Telefone 4...")
            EnviaComando(My.Settings.PIN, "TEL04", My.Settings.TEL04)
            UpdateProgressBar("Telefone 5...")
            EnviaComando(My.Settings.PIN, "TEL05", My.Settings.TEL05)
            UpdateProgressBar("Telefone 6...")
            EnviaComando(My.Settings.PIN, "TEL06", My.Settings.TEL06)
            UpdateProgressBar("Telefone 7...")
            EnviaComando(My.Settings.PIN, "TEL07", My.Settings.TEL07)
            UpdateProgressBar("Telefone 8...")
            EnviaComando(My.Settings.PIN, "TEL08", My.Settings.TEL08)

            UpdateProgressBar("Resposta CLP...")
            ' The ACK value is built by MontaACK at send time rather than read from a stored
            ' setting.
            EnviaComando(My.Settings.PIN, "ACK", MontaACK())
            UpdateProgressBar("Configura Premium...")
            EnviaComando(My.Settings.PIN, "UDX", "200")
            UpdateProgressBar("Protocolo X...")
            EnviaComando(My.Settings.PIN, "PTX", "0")

            '
            ' Redirecionando os campos da GUI aos VAR GLOBAIS
            '
            My.Settings.SMS01 = txtSMS1.Text
            My.Settings.SMS02 = txtSMS2.Text
            My.Settings.SMS03 = txtSMS3.Text
            My.Settings.SMS04 = txtSMS4.Text
            My.Settings.SMS05 = txtSMS5.Text
            My.Settings.SMS06 = txtSMS6.Text
            My.Settings.SMS07 = txtSMS7.Text
            My.Settings.SMS08 = txtSMS8.Text
            My.Settings.SMS09 = txtSMS9.Text
            My.Settings.SMS10 = txtSMS10.Text
            My.Settings.SMS11 = txtSMS11.Text
            My.Settings.SMS12 = txtSMS12.Text
            My.Settings.SMS13 = txtSMS13.Text
            My.Settings.SMS14 = txtSMS14.Text
            My.Settings.SMS15 = txtSMS15.Text
            My.Settings.SMS16 = txtSMS16.Text

            ' In VB, CInt(True) is -1, so a checked box gives -1, -2, -4 or -8 here and an
            ' unchecked one gives 0; for example, a checked chkEL3 stores "-4". ELG01 is assigned
            ' the Integer itself rather than a string.
            My.Settings.ELG01 = CInt(chkEL1.Checked)
            My.Settings.ELG03 = CStr(CInt(chkEL2.Checked) * 2)
            My.Settings.ELG05 = CStr(CInt(chkEL3.Checked) * 4)
            My.Settings.ELG07 = CStr(CInt(chkEL4.Checked) * 8)

            ' CStr of a Boolean yields "True" or "False", so EDG02, SLG09 and SDG10 hold words
            ' while their sibling settings hold numeric strings.
            My.Settings.EDG02 = CStr(chkED1.Checked)
            My.Settings.EDG04 = CStr(CInt(chkED2.Checked) * 2)
            My.Settings.EDG06 = CStr(CInt(chkED3.Checked) * 4)
            My.Settings.EDG08 = CStr(CInt(chkED4.Checked) * 8)

            ' SLG09 to SLG15 and SDG10 to SDG16 set here are among the settings that the later
            ' loop reads by name and sends.
            My.Settings.SLG09 = CStr(chkSL1.Checked)
            My.Settings.SLG11 = CStr(CInt(chkSL2.Checked) * 2)
            My.Settings.SLG13 = CStr(CInt(chkSL3.Checked) * 4)
            My.Settings.SLG15 = CStr(CInt(chkSL4.Checked) * 8)
            My.Settings.SDG10 = CStr(chkSD1.Checked)
            My.Settings.SDG12 = CStr(CInt(chkSD2.Checked) * 2)
            My.Settings.SDG14 = CStr(CInt(chkSD3.Checked) * 4)
            My.Settings.SDG16 = CStr(CInt(chkSD4.Checked) * 8)

            ' Only SMS01 to SMS16 were just refreshed from the text boxes; SMS17 to SMS32 go out
            ' with whatever My.Settings already held.
            UpdateProgressBar("Mensagem SMS 1...")
            EnviaComando(My.Settings.PIN, "SMS01", My.Settings.SMS01)
            UpdateProgressBar("Mensagem SMS 2...")
            EnviaComando(My.Settings.PIN, "SMS02", My.Settings.SMS02)
            UpdateProgressBar("Mensagem SMS 3...")
            EnviaComando(My.Settings.PIN, "SMS03", My.Settings.SMS03)
            UpdateProgressBar("Mensagem SMS 4...")
            EnviaComando(My.Settings.PIN, "SMS04", My.Settings.SMS04)
            UpdateProgressBar("Mensagem SMS 5...")
            EnviaComando(My.Settings.PIN, "SMS05", My.Settings.SMS05)
            UpdateProgressBar("Mensagem SMS 6...")
            EnviaComando(My.Settings.PIN, "SMS06", My.Settings.SMS06)
            UpdateProgressBar("Mensagem SMS 7...")
            EnviaComando(My.Settings.PIN, "SMS07", My.Settings.SMS07)
            UpdateProgressBar("Mensagem SMS 8...")
            EnviaComando(My.Settings.PIN, "SMS08", My.Settings.SMS08)
            UpdateProgressBar("Mensagem SMS 9...")
            EnviaComando(My.Settings.PIN, "SMS09", My.Settings.SMS09)
            UpdateProgressBar("Mensagem SMS 10...")
            EnviaComando(My.Settings.PIN, "SMS10", My.Settings.SMS10)
            UpdateProgressBar("Mensagem SMS 11...")
            EnviaComando(My.Settings.PIN, "SMS11", My.Settings.SMS11)
            UpdateProgressBar("Mensagem SMS 12...")
            EnviaComando(My.Settings.PIN, "SMS12", My.Settings.SMS12)
            UpdateProgressBar("Mensagem SMS 13...")
            EnviaComando(My.Settings.PIN, "SMS13", My.Settings.SMS13)
            UpdateProgressBar("Mensagem SMS 14...")
            EnviaComando(My.Settings.PIN, "SMS14", My.Settings.SMS14)
            UpdateProgressBar("Mensagem SMS 15...")
            EnviaComando(My.Settings.PIN, "SMS15", My.Settings.SMS15)
            UpdateProgressBar("Mensagem SMS 16...")
            EnviaComando(My.Settings.PIN, "SMS16", My.Settings.SMS16)
            UpdateProgressBar("Mensagem SMS 17...")
            EnviaComando(My.Settings.PIN, "SMS17", My.Settings.SMS17)
            UpdateProgressBar("Mensagem SMS 18...")
            EnviaComando(My.Settings.PIN, "SMS18", My.Settings.SMS18)
            UpdateProgressBar("Mensagem SMS 19...")
            EnviaComando(My.Settings.PIN, "SMS19", My.Settings.SMS19)
            UpdateProgressBar("Mensagem SMS 20...")
            EnviaComando(My.Settings.PIN, "SMS20", My.Settings.SMS20)
            UpdateProgressBar("Mensagem SMS 21...")
            EnviaComando(My.Settings.PIN, "SMS21", My.Settings.SMS21)
            UpdateProgressBar("Mensagem SMS 22...")
            EnviaComando(My.Settings.PIN, "SMS22", My.Settings.SMS22)
            UpdateProgressBar("Mensagem SMS 23...")
            EnviaComando(My.Settings.PIN, "SMS23", My.Settings.SMS23)
            UpdateProgressBar("Mensagem SMS 24...")
            EnviaComando(My.Settings.PIN, "SMS24", My.Settings.SMS24)
            UpdateProgressBar("Mensagem SMS 25...")
            EnviaComando(My.Settings.PIN, "SMS25", My.Settings.SMS25)
            UpdateProgressBar("Mensagem SMS 26...")
            EnviaComando(My.Settings.PIN, "SMS26", My.Settings.SMS26)
            UpdateProgressBar("Mensagem SMS 27...")
            EnviaComando(My.Settings.PIN, "SMS27", My.Settings.SMS27)
            UpdateProgressBar("Mensagem SMS 28...")
            EnviaComando(My.Settings.PIN, "SMS28", My.Settings.SMS28)
            UpdateProgressBar("Mensagem SMS 29...")
            EnviaComando(My.Settings.PIN, "SMS29", My.Settings.SMS29)
            UpdateProgressBar("Mensagem SMS 30...")
            EnviaComando(My.Settings.PIN, "SMS30", My.Settings.SMS30)
            UpdateProgressBar("Mensagem SMS 31...")
            EnviaComando(My.Settings.PIN, "SMS31", My.Settings.SMS31)
            UpdateProgressBar("Mensagem SMS 32...")
            EnviaComando(My.Settings.PIN, "SMS32", My.Settings.SMS32)

            ' Format(iLoop, "00") pads to two digits. For example, 7 becomes "07", which gives
            ' keys such as "POS07" in the same form as "SMS07". Each message's POS, LIN and MSG
            ' come from MSG in the same form as Grava sends them.
            For iLoop As Integer = 1 To 32
                UpdateProgressBar("Mensagem POS " & Format(iLoop, "00") & "...")
                ' InStr is 1-based, so subtracting 1 gives the zero-based offset of the first "#".
                ' For example, "AB#CD" gives InStr 3 and the value "02 08". With no "#", InStr
                ' returns 0 and "00 00" is sent.
                EnviaComando(My.Settings.PIN, "POS" & Format(iLoop, "00"), IIf(InStr(MSG.m_strMsg(iLoop), "#") > 0, Format(InStr(MSG.m_strMsg(iLoop), "#") - 1, "00") & " 08", "00 00"))
                UpdateProgressBar("Mensagem LIN " & Format(iLoop, "00") & "...")
                ' Each of the three MSG numbers is formatted with "+000", so 5 becomes "+005" and
                ' 120 becomes "+120"; posPT for the same index is appended after a space.
                EnviaComando(My.Settings.PIN, "LIN" & Format(iLoop, "00"), Format(MSG.m_nA1(iLoop), "+000") & " " & Format(MSG.m_nA2(iLoop), "+000") & " " & Format(MSG.m_nBB(iLoop), "+000") & " " & posPT(iLoop))
                UpdateProgressBar("Mensagem MSG " & Format(iLoop, "00") & "...")
                ' MontaStringTx builds the text for index iLoop, and all three keys share the same
                ' two-digit suffix, so POS, LIN and MSG for one message line up.
                EnviaComando(My.Settings.PIN, "MSG" & Format(iLoop, "00"), MontaStringTx(iLoop))
            Next

            For iLoop As Integer = 1 To 8
                UpdateProgressBar("Mensagem PER " & Format(iLoop, "00") & "...")
                ' PER01 to PER08 are read through My.Settings.Item by building the key name, so
                ' each of these settings must exist under exactly that name.
                EnviaComando(My.Settings.PIN, "PER" & Format(iLoop, "00"), My.Settings.Item("PER" & Format(iLoop, "00")))
            Next

            ' ELG, EDG and PLS are sent with an empty value for all 32 indices. SLG and SDG send
            ' the stored value of each index.
            For iLoop As Integer = 1 To 32
                UpdateProgressBar("Mensagem SLG " & Format(iLoop, "00") & "...")
                ' SLG and SDG are looked up by composed name for all 32 indices, so a setting must
                ' exist for every index from 01 to 32.
                EnviaComando(My.Settings.PIN, "SLG" & Format(iLoop, "00"), My.Settings.Item("SLG" & Format(iLoop, "00")))
                UpdateProgressBar("Mensagem SDG " & Format(iLoop, "00") & "...")
                EnviaComando(My.Settings.PIN, "SDG" & Format(iLoop, "00"), My.Settings.Item("SDG" & Format(iLoop, "00")))
                UpdateProgressBar("Mensagem ELG " & Format(iLoop, "00") & "...")
                EnviaComando(My.Settings.PIN, "ELG" & Format(iLoop, "00"), "")
                UpdateProgressBar("Mensagem EDG " & Format(iLoop, "00") & "...")
                EnviaComando(My.Settings.PIN, "EDG" & Format(iLoop, "00"), "")
                UpdateProgressBar("Mensagem PLS " & Format(iLoop, "00") & "...")
                EnviaComando(My.Settings.PIN, "PLS" & Format(iLoop, "00"), "")
            Next
            UpdateProgressBar("Mensagem CTR ...")
            ' CTR carries an empty value, while DXQ and DXA below are sent straight from settings.
            EnviaComando(My.Settings.PIN, "CTR", "")
            UpdateProgressBar("Mensagem DXQ...")
            EnviaComando(My.Settings.PIN, "DXQ", My.Settings.DXQ)
            UpdateProgressBar("Mensagem DXA...")
            EnviaComando(My.Settings.PIN, "DXA", My.Settings.DXA)

            ' The label is updated before closing so that the last of the 315 steps is counted;
            ' the bar is then closed before the port.
            UpdateProgressBar("Fechando porta serial...")
            CloseProgressBar()
            ClosePort()

            ' The question appears only after the progress bar and the port have both been closed.
            Dim Resp As Integer = MsgBox("Configuracao gravada. Deseja colocar CellControl em Modo Execução?", MsgBoxStyle.YesNo)
            If Resp = MsgBoxResult.Yes Then
            End If
        Else
            MsgBox("Porta Serial esta em uso por outro aplicativo.")
            ' On this path nothing is sent, and the progress form opened at the start is closed
            ' directly through frmProgressBar.
            frmProgressBar.Close()
        End If

        Return True
    End Function

End Class
