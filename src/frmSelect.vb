' Lets the user pick a genre and then a prefecture on a map panel, and opens forms showing the
' matching data. On load, the genre combo box is filled from the Access database. Every label in
' pnlMap is reset, disabled and wired to lblPref_Click, and then the map is highlighted.
' Highlighting queries the genre's rows grouped by prefecture and enables only the labels that
' have data. Clicking a label stores the genre in SELECTED_JUNLE and the prefecture name in
' SELECTED_MAP, and passes the matching rows to frmMain through its Tag.
Imports System.Windows.Forms

Public Class frmSelect

    ''' <summary>
    ''' Keeps cboJunle_SelectedIndexChanged from running while the DataSource is being assigned,
    ''' before the map labels are prepared.
    ''' </summary>
    Private _Loaded As Boolean = False


    Private Sub frmSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Const SQL_JUNLE As String = "SELECT * FROM ジャンル ORDER BY ID"


        Dim Cn As New System.Data.OleDb.OleDbConnection( _
        "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & MDB_FILE)

        Dim Cmd As System.Data.OleDb.OleDbCommand = Cn.CreateCommand
        Dim Da As New System.Data.OleDb.OleDbDataAdapter(Cmd)
        Dim Dt As New System.Data.DataTable

        '----------
        'SQL設定
        '----------
        Cmd.CommandText = SQL_JUNLE

        '----------
        'ジャンル設定
        '----------
        Da.Fill(Dt)
        Me.cboJunle.DataSource = Dt
        Me.cboJunle.DisplayMember = "ジャンル"
        Me.cboJunle.ValueMember = "ID"

        '----------
        'リセット
        '----------
        For Each cntrl As Label In Me.pnlMap.Controls
            cntrl.BackColor = Color.Transparent
            cntrl.Enabled = False
            ' The click handler is attached only here, once per label; the reset loop in
            ' cboJunle_SelectedIndexChanged does not add handlers, so clicks never fire twice.
            AddHandler cntrl.Click, AddressOf Me.lblPref_Click
        Next

        '----------
        'ジャンル設定
        '----------
        Me._Loaded = True
        ' With _Loaded now set, this first call paints the map for the initially selected genre.
        Me.cboJunle_SelectedIndexChanged(Nothing, Nothing)

    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        SELECTED_JUNLE = CType(Me.cboJunle.SelectedValue, Integer)

        Dim Frm As New frmDataShow
        Frm.ShowDialog()

        ' Redraws the map after the dialog closes, so the highlights are rebuilt from the current
        ' data.
        Me.cboJunle_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    Private Sub lblPref_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The prefecture ID is parsed from the label name, e.g. lblPref13 gives 13.
        Dim Pref As Integer = CType(Replace(CType(sender, Label).Name, "lblPref", ""), Integer)

        Dim Cn As New System.Data.OleDb.OleDbConnection( _
        "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & MDB_FILE)

        Dim Cmd As System.Data.OleDb.OleDbCommand = Cn.CreateCommand
        Dim Da As New System.Data.OleDb.OleDbDataAdapter(Cmd)

        Dim Dt As New System.Data.DataTable

        '----------
        'ジャンル・都道府県名称取得
        '----------
        SELECTED_JUNLE = CType(Me.cboJunle.SelectedValue, Integer)
        Cmd.CommandText = "SELECT 都道府県 FROM 都道府県 WHERE ID = " & Pref
        Cn.Open()
        ' ExecuteScalar returns the first column of the first row, here the prefecture name.
        SELECTED_MAP = Cmd.ExecuteScalar
        Cn.Close()

        '----------
        'データ取得
        '----------
        Cmd.CommandText = _
            "SELECT * FROM データ WHERE " & _
            "ジャンル = " & SELECTED_JUNLE & " AND " & _
            "都道府県 = " & Pref & " ORDER BY No．"

        ' Fill opens and closes the connection itself, so no explicit Open is needed.
        Da.Fill(Dt)

        Dim Frm2 As New frmMain
        Frm2.Tag = Dt
        Frm2.ShowDialog()

    End Sub

    Private Sub cboJunle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJunle.SelectedIndexChanged

        If Not Me._Loaded Then Return

        Dim Cn As New System.Data.OleDb.OleDbConnection( _
        "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & MDB_FILE)

        Dim Cmd As System.Data.OleDb.OleDbCommand = Cn.CreateCommand
        Dim Da As New System.Data.OleDb.OleDbDataAdapter(Cmd)

        Dim Dt As New System.Data.DataTable

        '----------
        'データ取得
        '----------
        Cmd.CommandText = "SELECT 都道府県,COUNT(都道府県) FROM データ WHERE ジャンル = " & Me.cboJunle.SelectedValue & " GROUP BY 都道府県"

        Da.Fill(Dt)

        '----------
        'リセット
        '----------
        For Each cntrl As Label In Me.pnlMap.Controls
            cntrl.BackColor = Color.Transparent
            cntrl.Enabled = False
        Next

        '----------
        'マップを再設定
        '----------
        For Each Rw As DataRow In Dt.Rows
            ' The label is found by a name built from each grouped prefecture ID, e.g. 13 gives
            ' lblPref13, so only prefectures with at least one row for the genre become
            ' highlighted and clickable.
            With CType(Me.pnlMap.Controls.Item("lblPref" & Rw("都道府県")), Label)
                .BackColor = Color.Moccasin
                .Enabled = True
            End With
        Next

    End Sub

End Class
