' Stand-in for the VB6-compatibility Printer of PowerPacks (not to be had here), with only the
' members the program calls. The printer is a device that is not here: EndDoc writes the page
' as a text file in the temp folder instead of sending it to a printer.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Class Printer
        Private ReadOnly m_lines As New System.Text.StringBuilder

        ''' <summary>Where EndDoc wrote the last page.</summary>
        Public Shared ReadOnly Property PagePath As String
            Get
                Return System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DalbeRia-impressao.txt")
            End Get
        End Property

        Public Sub Print(ByVal text As String)
            m_lines.AppendLine(text)
        End Sub

        Public Sub EndDoc()
            System.IO.File.WriteAllText(PagePath, m_lines.ToString(), System.Text.Encoding.UTF8)
            m_lines.Clear()
        End Sub
    End Class

End Namespace
