' The forms run on one thread: no two tests at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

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

    Friend Function 画像A() As Byte()
        Return 画像(&H8000)
    End Function

    Friend Function 画像B() As Byte()
        Return 画像(&H8000, True)
    End Function

    Friend Function 画像C() As Byte()
        Return 画像(&H10000)
    End Function

    ' The NP menu image: only &H14000-&H17FFF is checksummed.
    Friend Function 画像D() As Byte()
        Dim B = 画像(&H18000)
        System.Text.Encoding.ASCII.GetBytes("NP M-MENU  MENU").CopyTo(B, &H134)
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

    ' The names of the files written, sorted.
    Friend Function 作成名(F As 一括作成) As String()
        Return Directory.GetFiles(F.TextBox_フォルダ先.Text).Select(Function(n) Path.GetFileName(n)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    ' A 31-byte Shift-JIS header field.
    Friend Function 欄(G As Byte(), 開始 As Integer) As String
        Return System.Text.Encoding.GetEncoding(932).GetString(G, 開始, 31).TrimEnd(ChrW(0))
    End Function

    Friend Function 行(L As ListView) As String()
        Return L.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function
End Module
