Public Class 一括作成Tests

    <Fact>
    Public Sub 画像Aから表の行どおりのGBSを作る()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像A()}})
        Dim G = 作成ファイル(F, "A")
        Assert.Equal(&H1000, G.Length)
        ' GBS, VER 01, ALL 0C, first song 01, LOAD 0400, INIT 0410, PLAY 0420, STACK DFFF, TMA 00, TAC 00
        Assert.Equal(New Byte() {&H47, &H42, &H53, 1, &HC, 1, 0, 4, &H10, 4, &H20, 4, &HFF, &HDF, 0, 0}, G.Take(16))
        ' C 1000 17FF 0080, X 0880 08FF 55, patch 0900:C9
        Assert.Equal(画像A().Skip(&H1000).Take(&H800), G.Skip(&H80).Take(&H800))
        ' The copy of &H800 bytes to &H80 ends at &H87F, so the X fill starts on the next byte and
        ' runs &H80 bytes to &H8FF.
        Assert.All(G.Skip(&H880).Take(&H80), Sub(b) Assert.Equal(&H55, b))
        ' The byte after the fill comes from patch 0900:C9; the next check expects the SNG block
        ' at &H70 + INIT - LOAD - 7 = &H70 + &H410 - &H400 - 7 = &H79, the seven bytes ending just
        ' before INIT's file offset &H80.
        Assert.Equal(&HC9, G(&H900))
        ' SNG block just before INIT: sound address 004000, ALL count 0C
        Assert.Equal(New Byte() {&H53, &H4E, &H47, 0, &H40, 0, &HC}, G.Skip(&H79).Take(7))
        ' The log holds one line per counter, its label padded to a fixed width before the colon.
        Assert.Contains("作成OK        : 1", 行(F.ListView_ログ))
        F.Close()
    End Sub

    <Fact>
    Public Sub 複数行の項目は両方の行のコマンドとパッチを順に実行する()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"B.gb", 画像B()}})
        Dim G = 作成ファイル(F, "B")
        ' Row 1: C 0000 00FF 0080, X 0180 01FF 11, patch 0200:AAAA.
        ' Row 2, with full-width spaces: C 0100 01FF 0280, X 01C0 01FF 22, patch 0201:BB.
        Assert.Equal(画像B().Take(&H100), G.Skip(&H80).Take(&H100))
        ' Row 2's copy takes ROM 0100-01FF to 0280.
        Assert.Equal(画像B().Skip(&H100).Take(&H100), G.Skip(&H280).Take(&H100))
        ' Row 1 fills 0180-01FF with 11, then row 2 fills the upper half 01C0-01FF with 22, so
        ' only the first &H40 bytes keep 11; this holds only if the rows run in table order.
        Assert.All(G.Skip(&H180).Take(&H40), Sub(b) Assert.Equal(&H11, b))
        Assert.All(G.Skip(&H1C0).Take(&H40), Sub(b) Assert.Equal(&H22, b))
        ' Row 1's patch AAAA writes &H200 and &H201, then row 2's patch 0201:BB overwrites &H201,
        ' giving AA BB.
        Assert.Equal(New Byte() {&HAA, &HBB}, G.Skip(&H200).Take(2))
        F.Close()
    End Sub

    <Fact>
    Public Sub 分割項目は本体と分割ファイルをそれぞれのヘッダで作る()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"C.gb", 画像C()}}, Sub(x) x.RadioButton_BGM.Checked = True)
        Assert.Equal({"C [分割1].gbs", "C [分割2].gbs", "C.gbs"}, 作成名(F))
        ' In BGM mode the main file's byte 4 is &HA, while the split files checked next keep their
        ' own counts 3 and 4.
        Assert.Equal(&HA, 作成ファイル(F, "C")(4))
        Dim S1 = 作成ファイル(F, "C [分割1]")
        Dim S2 = 作成ファイル(F, "C [分割2]")
        ' Each split file has its own size, title, artist, ALL count (in BGM mode too) and sound address.
        Assert.Equal(&H800, S1.Length)
        Assert.Equal({3, 4}, {S1(4), S2(4)})
        Assert.Equal({"サンプルC 効果音", "作曲者1"}, {欄(S1, 16), 欄(S1, 48)})
        Assert.Equal({"サンプルC 声", "作曲者2"}, {欄(S2, 16), 欄(S2, 48)})
        ' Split 2 has its SNG block at &H79 like file A, but with its own sound address and ALL
        ' count 4.
        Assert.Equal(New Byte() {&H53, &H4E, &H47, 0, &H90, 0, 4}, S2.Skip(&H79).Take(7))
        ' File 1: C 9000 93FF 0080. File 2, row 1: C A000 A0FF 0080, patch 0300:01; row 2: X 0180 01FF 33, patch 0301:02.
        Assert.Equal(画像C().Skip(&H9000).Take(&H400), S1.Skip(&H80).Take(&H400))
        Assert.Equal(画像C().Skip(&HA000).Take(&H100), S2.Skip(&H80).Take(&H100))
        ' Row 1's copy fills &H80-&H17F, so row 2's X fill starts on the next byte and runs &H80
        ' bytes.
        Assert.All(S2.Skip(&H180).Take(&H80), Sub(b) Assert.Equal(&H33, b))
        Assert.Equal(New Byte() {1, 2}, S2.Skip(&H300).Take(2))
        ' Both split files count under 作成OK分割, not under 作成OK.
        Assert.Contains("作成OK分割    : 2", 行(F.ListView_ログ))
        F.Close()
    End Sub

    <Fact>
    Public Sub NPメニュー画像は14000から17FFFのCRCで照合する()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"D.gb", 画像D()}})
        ' The &H100 bytes at &H14000 in D land at file offset &H80.
        Assert.Equal(画像D().Skip(&H14000).Take(&H100), 作成ファイル(F, "D").Skip(&H80).Take(&H100))
        F.Close()
    End Sub

    <Fact>
    Public Sub ファイル名は表のタイトルとPCM語尾から作る()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像A()}, {"B.gb", 画像B()}, {"C.gb", 画像C()}},
                     Sub(x)
                         x.RadioButton_データベース名.Checked = True
                         x.CheckBox_ファイル語尾_PCM.Checked = True
                     End Sub)
        ' Split files take the table title, [分割n] and a PCM tag, while the main C file gets none;
        ' in ordinal order the space after サンプルC sorts before the dot.
        Assert.Equal({"サンプルA [PCM B].gbs", "サンプルB [PCM BS].gbs", "サンプルC 効果音 [分割1][PCM BS].gbs",
                      "サンプルC 声 [分割2][PCM V].gbs", "サンプルC.gbs"}, 作成名(F))
        F.Close()
    End Sub

    <Fact>
    Public Sub ROMファイル名の語尾は括弧に続けてBGM数SE数を付ける()
        ' A [a].gb keeps its own bracket, and the suffixes follow it.
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A [a].gb", 画像A()}, {"B.gb", 画像B()}, {"C.gb", 画像C()}},
                     Sub(x)
                         x.CheckBox_ファイル語尾_PCM.Checked = True
                         x.CheckBox_ファイル語尾_曲数.Checked = True
                         ' Index 1 picks the [Bn Sm] form instead of [曲数n].
                         x.ComboBox_ファイル語尾_曲数.SelectedIndex = 1
                     End Sub)
        Assert.Equal({"A [a][PCM B][B8 S4].gbs", "B [PCM BS][B0 S5].gbs", "C [B10 S6].gbs",
                      "C [分割1][PCM BS][B0 S3].gbs", "C [分割2][PCM V][B2 S2].gbs"}, 作成名(F))
        F.Close()
    End Sub

    <Fact>
    Public Sub BGM語尾はBGMモードだけで付き曲数語尾はその数を表す()
        ' The BGM box stays checked when ALL is chosen again, but adds nothing then.
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像A()}, {"C.gb", 画像C()}},
                     Sub(x)
                         x.RadioButton_BGM.Checked = True
                         x.CheckBox_ファイル語尾_BGM.Checked = True
                         x.RadioButton_ALL.Checked = True
                         x.CheckBox_ファイル語尾_曲数.Checked = True
                     End Sub)
        ' In ALL mode the counts are the ALL counts: A gives 12, that is &HC, and the split files
        ' keep 3 and 4.
        Assert.Equal({"A [曲数12].gbs", "C [分割1][曲数3].gbs", "C [分割2][曲数4].gbs", "C [曲数16].gbs"}, 作成名(F))
        F.Close()
        ' The second run stays in BGM mode, so the BGM suffix is added.
        F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像A()}, {"B.gb", 画像B()}},
                 Sub(x)
                     x.RadioButton_BGM.Checked = True
                     x.CheckBox_ファイル語尾_BGM.Checked = True
                     x.CheckBox_ファイル語尾_曲数.Checked = True
                     x.ComboBox_ファイル語尾_曲数.SelectedIndex = 1
                 End Sub)
        ' In BGM mode A shows only [B8], while B, which has no BGM, keeps B0 S5.
        Assert.Equal({"A [BGM][B8].gbs", "B [BGM][B0 S5].gbs"}, 作成名(F))
        F.Close()
    End Sub

    <Fact>
    Public Sub BGMモードの曲数はBGM数でBGMがなければSE数_タイトルは31バイト()
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像A()}, {"B.gb", 画像B()}, {"D.gb", 画像D()}},
                     Sub(x)
                         x.RadioButton_BGM.Checked = True
                         x.CheckBox_ファイル語尾_曲数.Checked = True
                     End Sub)
        ' B has no BGM, so its count falls back to its 5 SE; A shows its 8 BGM.
        Assert.Equal({"A [曲数8].gbs", "B [曲数5].gbs", "D [曲数1].gbs"}, 作成名(F))
        Dim A = 作成ファイル(F, "A [曲数8]")
        ' Byte 4 is the BGM count; the SNG block keeps the ALL count.
        Assert.Equal({8, &HC}, {A(4), A(&H7F)})
        Assert.Equal(5, 作成ファイル(F, "B [曲数5]")(4))
        ' Titles in Shift-JIS: a short one padded with zeros, a long one cut at 31 bytes; &H20 after each.
        Dim SJIS = System.Text.Encoding.GetEncoding(932)
        ' サンプルA is 9 Shift-JIS bytes (four double-byte kana plus A), so 22 zeros fill the field to
        ' 31 bytes before &H20 at offset 47.
        Assert.Equal(SJIS.GetBytes("サンプルA").Concat(New Byte(21) {}).Concat({CByte(&H20)}), A.Skip(16).Take(32))
        Assert.Equal(SJIS.GetBytes("サンプルD ランダム追加メニュー全部入り版").Take(31).Concat({CByte(&H20)}), 作成ファイル(F, "D [曲数1]").Skip(16).Take(32))
        F.Close()
    End Sub

    <Fact>
    Public Sub コピーライトは選んだ形式で日付とメーカーを書く()
        ' Format i belongs to the radio button numbered i + 1.
        Dim 形式 = {"1998/10/21 サンプル", "1998 サンプル", "(C) 1998/10/21 サンプル", "(C) 1998 サンプル"}
        For i = 0 To 3
            Dim 番号 = i + 1
            Dim F = 一括実行(New Dictionary(Of String, Byte()) From {{"A.gb", 画像A()}},
                         Sub(x) CType(x.GroupBox3.Controls("RadioButton_コピーライト" & 番号), RadioButton).Checked = True)
            Assert.Equal(形式(i), 欄(作成ファイル(F, "A"), 80))
            F.Close()
        Next
    End Sub

    <Fact>
    Public Sub 短いファイルと表にない画像は不一致_大文字小文字だけ違う名前も重複_ほかのファイルは数えるだけ()
        ' mid.gb passes the 200-byte rule but ends before the header title at &H134-&H142.
        Dim F = 一括実行(New Dictionary(Of String, Byte()) From {
            {"A.gb", 画像A()}, {"short.gb", New Byte(9) {}}, {"mid.gb", New Byte(249) {}}, {"unknown.gbc", New Byte(999) {}},
            {"readme.txt", 画像A()}, {Path.Combine("sub", "A.gb"), 画像A()}, {Path.Combine("sub", "a.gb"), 画像A()}})
        ' 元 is the source folder's own name, which prefixes the entries in the unmatched list.
        Dim 元 = Path.GetFileName(F.TextBox_フォルダ元.Text)
        Assert.Equal({"A.gbs"}, 作成名(F))
        ' Of the 7 files, 5 are .gb (A, short, mid, sub\A, sub\a) and 1 is .gbc; readme.txt counts
        ' only in the total; short, mid and unknown.gbc are the 3 unmatched, and the 2 sub entries
        ' are the duplicates.
        Assert.Equal({"総ファイル数  : 7", "GBファイル数  : 5", "GBCファイル数 : 1", "", "作成OK        : 1", "作成OK分割    : 0",
                      "作成NG", "  DB不一致    : 3", "  重複        : 2"}, 行(F.ListView_ログ))
        Assert.Equal({"\" & 元 & "\mid.gb", "\" & 元 & "\short.gb", "\" & 元 & "\unknown.gbc"}, 行(F.ListView_DB不一致).OrderBy(Function(n) n, StringComparer.Ordinal))
        ' Both sub entries count as duplicates of the top A.gb, including a.gb, whose name differs
        ' only in case, and they are listed from the source root without 元.
        Assert.Equal({"\sub\A.gb", "\sub\a.gb"}, 行(F.ListView_重複).OrderBy(Function(n) n, StringComparer.Ordinal))
        ' コピー(クリップボード): the log as it is, the other two lists under their heading.
        F.ログコピーToolStripMenuItem.PerformClick()
        ' Each copied line ends with CRLF, the last one too.
        Assert.Equal(String.Join(vbCrLf, 行(F.ListView_ログ)) & vbCrLf, Clipboard.GetText())
        F.コピークリップボードToolStripMenuItem.PerformClick()
        Assert.Equal("データベース不一致ファイル" & vbCrLf & vbCrLf & String.Join(vbCrLf, 行(F.ListView_DB不一致)) & vbCrLf, Clipboard.GetText())
        F.コピークリップボードToolStripMenuItem1.PerformClick()
        Assert.Equal("重複ファイル" & vbCrLf & vbCrLf & String.Join(vbCrLf, 行(F.ListView_重複)) & vbCrLf, Clipboard.GetText())
        F.Close()
    End Sub
End Class
