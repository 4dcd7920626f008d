''' <summary>
''' 全画面で共有する値
''' </summary>
Public Module modCommon

    ''' <summary>
    ''' 選択中のジャンルID
    ''' </summary>
    Public SELECTED_JUNLE As Integer

    ''' <summary>
    ''' 選択中の都道府県名（都道府県テーブルの名称。地図フォルダ名にもなる）
    ''' </summary>
    Public SELECTED_MAP As String

    ''' <summary>
    ''' データベースファイル
    ''' </summary>
    Public MDB_FILE As String = IO.Path.Combine(Application.StartupPath, "data.db")

    ''' <summary>
    ''' 地図データフォルダ（末尾に区切り文字を含む）
    ''' </summary>
    Public MAP_PATH As String = IO.Path.Combine(Application.StartupPath, "Map") & IO.Path.DirectorySeparatorChar

    ''' <summary>
    ''' 目標マーク画像フォルダ（末尾に区切り文字を含む）
    ''' </summary>
    Public PICTURE_PATH As String = IO.Path.Combine(Application.StartupPath, "Picture") & IO.Path.DirectorySeparatorChar

End Module
