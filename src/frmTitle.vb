Public Class frmTitle

    '******************************************************************************
    '機能：開始ボタン処理（選択画面を開く）
    '引数：sender   As System.Object   : イベント発生源
    '      e        As System.EventArgs: イベントデータ
    '戻値：なし
    '******************************************************************************
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim frm As New frmSelect
        frm.ShowDialog()
    End Sub

End Class
