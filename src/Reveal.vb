Public Class Reveal

    Private Sub Reveal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'List the hidden folders and files, with none of them picked yet.
        MainForm.HiddenTableAdapter.Fill(QSDataSet.Hidden)
        DataGridViewShow.ClearSelection()

        If InitScreen("UnLock") = False Then
            MsgBox("There Has Been An Error While Loading The Reveal Form.", MsgBoxStyle.Critical, "Screen Setup Error:")
        End If

        'Set tooltips for form
        ToolTipShow.Active = My.Settings.ToolTips
    End Sub

    Private Sub ButtonUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUnlock.Click
        'Begin file revealing process
        DoShow(False)
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click
        'Go back to the main screen.
        MainForm.Show()
        Me.Close()
    End Sub

End Class
