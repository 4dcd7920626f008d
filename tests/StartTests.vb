''' <summary>
''' 起動と選択画面
''' </summary>
Public Class StartTests
    Implements IDisposable

    Public Sub New()
        UseNewDatabase()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Modal.Verify()
    End Sub

    ''' <summary>
    ''' My.MyApplication の主画面を取り出す
    ''' </summary>
    Private Class StartApp
        Inherits WindowsApplication1.My.MyApplication
        ''' <summary>
        ''' OnCreateMainForm is protected, so this subclass exposes it to get the startup form
        ''' without running the application loop.
        ''' </summary>
        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub TitleButtonOpensSelectScreen()
        Dim Title As Form = New StartApp().CreateMainForm()
        Assert.IsType(Of frmTitle)(Title)
        Dim Opened As Boolean = False
        ' btnStart opens frmSelect modally, so the watcher checks it inside that loop; a filled
        ' genre combo shows it loaded.
        Modal.Expect(Of frmSelect)(Sub(F) Opened = F.cboJunle.Items.Count > 0)
        Title.Show()
        DirectCast(Title, frmTitle).btnStart.PerformClick()
        Title.Close()
        Modal.Verify()
        Assert.True(Opened)
    End Sub

    <Fact>
    Public Sub GenreLightsItsPrefectures()
        AddPlace(1, 1, "弘前城", 2)
        AddPlace(1, 2, "江戸城", 13)
        AddPlace(2, 1, "草津温泉", 10)
        Dim Frm As New frmSelect
        Frm.Show()
        ' Numbers 1 to 47 whose lblPref label is enabled.
        Dim Lit = Function() Enumerable.Range(1, 47).Where(Function(i) Frm.pnlMap.Controls("lblPref" & i).Enabled).ToArray()
        Assert.Equal(New String() {"城", "温泉", "道の駅", "灯台"}, Frm.cboJunle.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("ジャンル"))))
        ' Genre 城 lights prefectures 2 and 13 in Moccasin; 10 has only a 温泉 place and stays
        ' transparent.
        Assert.Equal(New Integer() {2, 13}, Lit())
        Assert.Equal(Color.Moccasin, Frm.lblPref13.BackColor)
        Assert.Equal(Color.Transparent, Frm.lblPref10.BackColor)
        Frm.cboJunle.SelectedIndex = 1
        Assert.Equal(New Integer() {10}, Lit())
        ' Genre index 2 has no places, so nothing is lit.
        Frm.cboJunle.SelectedIndex = 2
        Assert.Empty(Lit())
        Frm.Close()
    End Sub

End Class
