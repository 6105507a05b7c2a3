''' <summary>
''' Start window: opens the batch creation form or the save settings dialog.
''' </summary>
Public Class メイン

    '一括作成ボタンClick
    Private Sub Button_一括作成_Click(sender As Object, e As EventArgs) Handles Button_一括作成.Click
        Using F As New 一括作成
            F.ShowDialog(Me)
        End Using
    End Sub

    '保存設定ボタンClick
    Private Sub Button_保存設定_Click(sender As Object, e As EventArgs) Handles Button_保存設定.Click
        Using F As New 保存設定
            F.ShowDialog(Me)
        End Using
    End Sub
End Class
