''' <summary>
''' Form that opens the フォルダ選択 form as a modal dialog when Button1 is clicked, waiting until that
''' dialog closes.
''' </summary>
Public Class 設定
    '----------------------------------------------------------------------
    '　フォルダ選択ボタン押下時処理
    '----------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        フォルダ選択.ShowDialog()
    End Sub
End Class
