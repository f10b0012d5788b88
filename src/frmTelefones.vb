''' <summary>
''' Shows the eight phone slots kept in frmMain.m_strTelefone (indices 1 to 8) and lets the user
''' add, edit or clear them. Adding and editing go through AbreTelefone, which opens
''' frmEditaTelefone as a dialog and writes the accepted number back into the shared array. The list
''' is then rebuilt from that array by fillTelefones. My.Settings.totalTelefones counts the slots
''' handed out by adding.
''' </summary>
Public Class frmTelefones

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmTelefones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call fillTelefones()
    End Sub
    ''' <summary>
    ''' Always builds exactly eight rows, in slot order, so row n-1 holds slot n. Each row's text is
    ''' the slot number and its sub-item is the number.
    ''' </summary>
    Private Sub fillTelefones()

        Dim lvwItem As New ListViewItem
        Dim i As Byte
        Me.lvwTelefones.Items.Clear()
        For i = 1 To 8
            lvwItem = New ListViewItem(i.ToString, frmMain.m_strTelefone(i))
            lvwItem.SubItems.Add(frmMain.m_strTelefone(i))
            lvwTelefones.Items.Add(lvwItem)
        Next
    End Sub

    Private Sub lvwTelefones_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTelefones.DoubleClick
        If Me.lvwTelefones.SelectedItems.Count <> 1 Then Exit Sub
        ' As with Edita, AbreTelefone writes the number into m_strTelefone and the list is filled
        ' again.
        If AbreTelefone(lvwTelefones.SelectedItems(0).Text) Then
            Call fillTelefones()
        End If
    End Sub

    Private Sub lvwTelefones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwTelefones.SelectedIndexChanged

    End Sub
    Private Sub btnAdiciona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdiciona.Click
        ' When totalTelefones is already 8, the requested slot 9 fails the range check in
        ' AbreTelefone, so nothing opens and the count stays at 8.
        If AbreTelefone(My.Settings.totalTelefones + 1) Then
            My.Settings.totalTelefones += 1
            Call fillTelefones()
        End If
    End Sub
    Private Function AbreTelefone(ByVal nIndice As Integer)
        ' An index outside 1..8 returns False without showing the dialog.
        If nIndice > 0 And nIndice <= 8 Then
            frmEditaTelefone.txtIndice.Text = nIndice
            frmEditaTelefone.txtTelefone.Text = frmMain.m_strTelefone(nIndice)
            If frmEditaTelefone.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The index is read back from the dialog, so the number is stored in whichever
                ' slot the dialog finally shows.
                nIndice = frmEditaTelefone.txtIndice.Text
                frmMain.m_strTelefone(nIndice) = frmEditaTelefone.txtTelefone.Text
                Return True
            End If
        End If
        Return False


    End Function

    Private Sub btnEdita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdita.Click
        If lvwTelefones.SelectedItems.Count = 1 Then
            Dim lvwItem = lvwTelefones.SelectedItems(0)
            ' A row beyond the count opens the next free slot instead. With a total of 3,
            ' selecting row 6 opens slot 4.
            If lvwItem.Text <= My.Settings.totalTelefones Then
                If AbreTelefone(lvwItem.Text) Then
                    Call fillTelefones()
                End If
            Else
                If AbreTelefone(My.Settings.totalTelefones + 1) Then
                    My.Settings.totalTelefones += 1
                    Call fillTelefones()
                End If

            End If

        End If

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If lvwTelefones.SelectedItems.Count = 1 Then
            Dim nIndice As Integer
            nIndice = lvwTelefones.SelectedItems(0).Text
            If nIndice > 0 And nIndice <= 8 Then
                ' Row nIndice-1 is cleared directly, relying on the slot order set by
                ' fillTelefones. totalTelefones is left unchanged.
                lvwTelefones.Items(nIndice - 1).SubItems(1).Text = ""
                lvwTelefones.Items(nIndice - 1).Text = nIndice.ToString
                frmMain.m_strTelefone(nIndice) = ""
            End If

        End If
    End Sub
End Class
