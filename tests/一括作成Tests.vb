Public Class 一括作成Tests

    <Fact>
    Public Sub 画像Aから表の行どおりのGBSを作る()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像(&H8000)}})
        Dim G = 作成ファイル(F, "A")
        Assert.Equal(&H1000, G.Length)
        ' GBS, VER 01, ALL 0C, first song 01, LOAD 0400, INIT 0410, PLAY 0420, STACK DFFF, TMA 00, TAC 00
        Assert.Equal(New Byte() {&H47, &H42, &H53, 1, &HC, 1, 0, 4, &H10, 4, &H20, 4, &HFF, &HDF, 0, 0}, G.Take(16))
        ' C 1000 17FF 0080, X 0880 08FF 55, patch 0900:C9
        Assert.Equal(画像(&H8000).Skip(&H1000).Take(&H800), G.Skip(&H80).Take(&H800))
        Assert.All(G.Skip(&H880).Take(&H80), Sub(b) Assert.Equal(&H55, b))
        Assert.Equal(&HC9, G(&H900))
        ' SNG block just before INIT: sound address 004000, ALL count 0C
        Assert.Equal(New Byte() {&H53, &H4E, &H47, 0, &H40, 0, &HC}, G.Skip(&H79).Take(7))
        Assert.Contains("作成OK        : 1", 行(F.ListView_ログ))
        F.Close()
    End Sub
End Class
