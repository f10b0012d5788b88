''' <summary>
''' Janela de progresso sem modo de OpenProgressBar, UpdateProgressBar, CloseProgressBar e
''' tsmVersao: lb1 diz o que está sendo feito, lb2 o passo.
''' </summary>
Public Class frmProgressBar

End Class
