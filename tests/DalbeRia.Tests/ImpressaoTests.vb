Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Public Class ImpressaoTests

    <Fact>
    Sub Imprimir_ListaAsMensagensComPermissoesEOsTelefones()
        NaThread(Sub()
                     Dim f = Principal()
                     f.m_strTelefone(1) = "5511999990001"
                     f.m_strTelefone(2) = "5511999990002"
                     f.MSG.m_strMsg(1) = "Nivel # m"
                     f.MSG.setCheckAt(1, 1, True)
                     f.MSG.setCheckAt(1, 2, True)
                     f.MSG.m_strMsg(7) = "Bomba ligada"
                     f.MSG.setCheckAt(7, 2, True)
                     ' The page file is deleted first, so the lines read afterwards come only from
                     ' this print.
                     IO.File.Delete(Printer.PagePath)
                     f.tsmImprimir.PerformClick()
                     Dim linhas() As String = IO.File.ReadAllLines(Printer.PagePath)
                     Dim nivel As String = linhas.Single(Function(l) l.Contains("Nivel # m"))
                     Dim bomba As String = linhas.Single(Function(l) l.Contains("Bomba ligada"))
                     ' Each permission column is a five-character cell, X for set and - for unset,
                     ' followed by a tab and the text. Message 1 shows columns 1 and 2 set;
                     ' message 7 shows only column 2.
                     Assert.Contains(" X    X    -    -    -    -    -    -   " & vbTab & "Nivel # m", nivel)
                     Assert.Contains(" -    X    -    -    -    -    -    -   " & vbTab & "Bomba ligada", bomba)
                     ' Each line starts with a tab and the message number padded to four
                     ' characters, so message 7 prints as "  07".
                     Assert.StartsWith(vbTab & "  01" & vbTab, nivel)
                     Assert.StartsWith(vbTab & "  07" & vbTab, bomba)
                     ' Each phone is a whole line: tab, padded index, two tabs, number.
                     Assert.Contains(vbTab & "  01" & vbTab & vbTab & "5511999990001", linhas)
                     Assert.Contains(vbTab & "  02" & vbTab & vbTab & "5511999990002", linhas)
                 End Sub)
    End Sub

End Class
