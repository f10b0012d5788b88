''' <summary>
''' Pede o PIN antes de cada comando enviado à CellControl. Quem chama preenche txtPin com o PIN
''' guardado e o lê de volta no OK; Grava recusa um PIN que não tenha 4 caracteres.
''' </summary>
Public Class frmPin

End Class
