''' <summary>
''' Shows one grid row in a larger detail form. The caller puts a DataGridViewRow in Tag before
''' showing the form, and Load fills the header, address, arrival status and date, two remark boxes
''' and up to three photos from that row's named cells. Clicking a photo that has an image opens it
''' in frmPicture, again handed over through Tag. Closing the form releases every loaded image.
''' </summary>
Public Class frmBig

    '******************************************************************************
    '機能：フォームロード時処理
    '引数：sender   As System.Object   : イベント発生源
    '      e        As System.EventArgs: イベントデータ
    '戻値：なし
    '******************************************************************************
    Private Sub frmBig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim vrow As DataGridViewRow
        Dim strPath As String       '写真へのフルパス

        ' Tag must already hold the row when Load runs, because every cell read below goes through
        ' vrow.
        vrow = Me.Tag

        'ヘッダ表示
        lblName.Text = "No." & vrow.Cells("No．").Value & " " & vrow.Cells("名称").Value
        ' A null address hides the label, so its designer text never shows.
        If IsDBNull(vrow.Cells("住所").Value) = False Then                  '住所がnullでなければ
            lblAddress.Text = vrow.Cells("住所").Value
        Else
            lblAddress.Visible = False
        End If

        '到達と到達日
        picArrive.Visible = vrow.Cells("到達").Value
        ' A null arrival date hides the label rather than leaving its designer text; any other
        ' value goes through CDate and is formatted with the Japanese year, month, day and weekday
        ' pattern.
        If IsDBNull(vrow.Cells("到達日").Value) Then
            lblArrive.Visible = False
        Else
            lblArrive.Text = "到達日：" & CDate(vrow.Cells("到達日").Value).ToString("yyyy年M月d日(ddd)")
        End If

        '備考
        If IsDBNull(vrow.Cells("備考1").Value) = False Then
            txtBikou1.Text = vrow.Cells("備考1").Value
        End If
        If IsDBNull(vrow.Cells("備考2").Value) = False Then
            txtBikou2.Text = vrow.Cells("備考2").Value
        End If

        '写真1
        If IsDBNull(vrow.Cells("写真1").Value) = False Then
            ' Each photo cell holds a file path, and a null cell or a missing file leaves its box
            ' empty, so the click handler ignores that box. Image.FromFile keeps the file open
            ' until the image is disposed, which FormClosed does.
            strPath = vrow.Cells("写真1").Value.ToString
            If System.IO.File.Exists(strPath) Then
                picPicture1.Image = Image.FromFile(strPath)
            End If
        End If

        '写真2
        If IsDBNull(vrow.Cells("写真2").Value) = False Then
            strPath = vrow.Cells("写真2").Value.ToString
            If System.IO.File.Exists(strPath) Then
                picPicture2.Image = Image.FromFile(strPath)
            End If
        End If

        '写真3
        If IsDBNull(vrow.Cells("写真3").Value) = False Then
            strPath = vrow.Cells("写真3").Value.ToString
            If System.IO.File.Exists(strPath) Then
                picPicture3.Image = Image.FromFile(strPath)
            End If
        End If

        txtBikou1.SelectionStart = 0    '備考の選択先頭位置設定。戻すため。

    End Sub

    '******************************************************************************
    '機能：閉じるボタン処理
    '引数：sender   As System.Object   : イベント発生源
    '      e        As System.EventArgs: イベントデータ
    '戻値：なし
    '******************************************************************************
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    '******************************************************************************
    '機能：フォームクローズ時処理（読み込んだ写真を解放）
    '引数：sender   As System.Object   : イベント発生源
    '      e        As System.Windows.Forms.FormClosedEventArgs: イベントデータ
    '戻値：なし
    '******************************************************************************
    Private Sub frmBig_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Each image is detached from its box before being disposed, so the box never paints a
        ' disposed image; boxes left empty in Load are skipped by the Nothing check.
        For Each pic As PictureBox In New PictureBox() {picPicture1, picPicture2, picPicture3}
            Dim Old As Image = pic.Image
            pic.Image = Nothing
            If Old IsNot Nothing Then Old.Dispose()
        Next
    End Sub

    '******************************************************************************
    '機能：写真クリック時処理
    '引数：sender   As System.Object   : イベント発生源
    '      e        As System.EventArgs: イベントデータ
    '戻値：なし
    '******************************************************************************
    Private Sub picPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPicture1.Click, picPicture2.Click, picPicture3.Click
        Dim frm As frmPicture

        '写真が貼られていない場合は処理しない
        If CType(sender, PictureBox).Image Is Nothing Then Return

        frm = New frmPicture
        ' frmPicture gets this form's Image object itself, not a new one loaded from the file.
        frm.Tag = CType(sender, PictureBox).Image
        frm.ShowDialog()
        ' ShowDialog blocks until the dialog closes, and a form shown modally is not disposed when
        ' closed, so it is disposed here.
        frm.Dispose()

    End Sub

End Class
