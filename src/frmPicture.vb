Public Class frmPicture

    '******************************************************************************
    '機能：フォームロード時処理（Tag で渡された写真を表示）
    '引数：sender   As System.Object   : イベント発生源
    '      e        As System.EventArgs: イベントデータ
    '戻値：なし
    '******************************************************************************
    Private Sub frmPicture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picPicture.Image = CType(Me.Tag, Image)
    End Sub

End Class
