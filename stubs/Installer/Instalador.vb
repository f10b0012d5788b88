' Stand-in for the program's installer, which the update server offers and Verifica Atualizações
' starts with Shell after the program closes. It installs nothing: it only says what it is and
' which version it stands for.
Module Instalador
    Sub Main()
        Dim strTexto As String = "Instalador simulado da versão " & GetType(Instalador).Assembly.GetName().Version.ToString() & ". Nada foi instalado."
        Console.WriteLine(strTexto)
        System.Windows.Forms.MessageBox.Show(strTexto, "Instalador")
    End Sub
End Module
