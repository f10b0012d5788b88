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
                     f.MSG.m_strMsg(2) = "Bomba ligada"
                     f.MSG.setCheckAt(2, 2, True)
                     IO.File.Delete(Printer.PagePath)
                     f.tsmImprimir.PerformClick()
                     Dim linhas() As String = IO.File.ReadAllLines(Printer.PagePath)
                     Assert.Contains("X   X    -    -    -    -    -    -   " & vbTab & "Nivel # m", linhas.Single(Function(l) l.Contains("Nivel # m")))
                     Assert.Contains(" -   X    -    -    -    -    -    -   " & vbTab & "Bomba ligada", linhas.Single(Function(l) l.Contains("Bomba ligada")))
                     Assert.Contains(linhas, Function(l) l.EndsWith(vbTab & "5511999990001"))
                     Assert.Contains(linhas, Function(l) l.EndsWith(vbTab & "5511999990002"))
                 End Sub)
    End Sub

End Class
