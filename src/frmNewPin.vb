''' <summary>
''' Altera Senha (PIN): o PIN atual e duas vezes o novo. tsmAlteraSenha_Click compara as duas
''' entradas do novo PIN.
''' </summary>
Public Class frmNewPin

End Class
