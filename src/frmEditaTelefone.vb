Public Class frmEditaTelefone

#Region "BOTOES"
    ''' <summary>
    ''' The button sets no DialogResult of its own: only a valid number closes the dialog with OK,
    ''' so a refused one leaves it open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Função de validação do Form

        If txtTelefone.Text = "" Then
            MsgBox("Preencha o numero do telefone")
            txtTelefone.Focus()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        If Not isValidTelefone(txtTelefone.Text) Then
            MsgBox("Telefone deve conter apenas numeros")
            txtTelefone.Focus()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' Se passou por todas as validações
        ' retorna um OK para o form anterior
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' The Cancel result comes from the DialogResult the designer sets on this button.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#End Region

#Region "FUNÇÔES"
    Public Shared Function isValidTelefone(ByVal telefone As String) As Boolean
        Dim Flag_OK As Boolean

        Flag_OK = True
        For Each c As Char In telefone
            If c < "0"c Or c > "9"c Then
                Flag_OK = False
            End If
        Next

        isValidTelefone = Flag_OK

    End Function


#End Region

End Class
