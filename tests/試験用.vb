''' <summary>
''' Sample images and a run of 一括作成 as a user makes it: folders in the two boxes, then 一括作成.
''' </summary>
Friend Module 試験用
    ' Sample image: byte i = i mod 256, or 255 - (i mod 256) when 反転.
    Friend Function 画像(長さ As Integer, Optional 反転 As Boolean = False) As Byte()
        Dim B(長さ - 1) As Byte
        For i = 0 To 長さ - 1
            B(i) = If(反転, 255 - (i Mod 256), i Mod 256)
        Next
        Return B
    End Function

    ' Writes the files into a new source folder, sets an empty destination folder, lets 設定 choose
    ' the options, and clicks 一括作成.
    Friend Function 一括実行(ファイル As Dictionary(Of String, Byte()), Optional 設定 As Action(Of 一括作成) = Nothing) As 一括作成
        Dim 元 = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim 先 = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(先)
        For Each K In ファイル
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(元, K.Key)))
            File.WriteAllBytes(Path.Combine(元, K.Key), K.Value)
        Next
        Dim F As New 一括作成
        F.Show()
        F.TextBox_フォルダ元.Text = 元
        F.TextBox_フォルダ先.Text = 先
        If 設定 IsNot Nothing Then 設定(F)
        F.Button_一括作成.PerformClick()
        Return F
    End Function

    Friend Function 作成ファイル(F As 一括作成, 名前 As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(F.TextBox_フォルダ先.Text, 名前 & ".gbs"))
    End Function

    Friend Function 行(L As ListView) As String()
        Return L.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function
End Module
