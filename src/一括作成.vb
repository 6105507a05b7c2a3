' Converts a folder of .gb and .gbc ROM files into .gbs files, using two tab-separated tables
' stored as string resources. Button_一括変換_Click walks all files under the source folder, loads
' each ROM into ROMFILE_一括 with ROM読込, and checksums it. It then calls データベース_GBS_一括 to find a
' matching row in the main table; when that row marks the title as split, データベース_GBS_SP一括 fills
' per-file arrays from the second table. COM_PACH_HEAD and GBSヘッダ作成_一括 build the main output in
' GBS_CREAT_FILE_一括, and ヘッダ_SP_OP builds each split file in 仮ファイル_SP一括. These steps share
' form-level fields instead of parameters, so the lookups must run before the builders, and the
' header builder must run before the file-name suffixes read 総曲数_一括. Results go to three
' ListViews, whose context menus copy them to the clipboard.
Imports System.IO
''' <summary>
''' Each handler runs on the UI thread. The window stays responsive during a run only through the
''' DoEvents calls made inside the conversion loop.
''' </summary>
Public Class 一括作成
    Dim FOL_DIR元 As String                                 '元フォルダ
    Dim FOL_DIR先 As String                                 '先フォルダ
    ''' <summary>
    ''' Full paths from a recursive search of the source folder. The loop indexes it from 0 to
    ''' ALL_FILE_COUNT - 1, a count taken from a second search of the same folder, so both results
    ''' must have the same length.
    ''' </summary>
    Dim ALL_DIR_FNAME As String()                           '元フォルダ内の全てのファイル名
    Dim ALL_FILE_COUNT As Integer                           '元フォルダ内の全てのファイル数
    Dim GB_FILE_COUNT As Integer                            '元フォルダ内のGBファイルの数
    Dim GBC_FILE_COUNT As Integer                           'フォルダ内のGBCファイルの数
    ''' <summary>
    ''' Checksum text of the current ROM from CRC計算. Both lookups compare it by plain,
    ''' case-sensitive string equality against four CRC columns, so its letter case and length must
    ''' match the tables exactly.
    ''' </summary>
    Dim CRC_一括 As String                                  '一括CRC
    ''' <summary>
    ''' Set when a main-table row matches and cleared again when the table ends without a match. It
    ''' is reset at the start of each file and decides whether a main .gbs file is built.
    ''' </summary>
    Dim DB一致_一括 As Boolean                              'データベース一致(一括分)
    ''' <summary>
    ''' Set by データベース_GBS_一括 when the matched row's column 10 is not "-"; it is the only route into
    ''' the split-table lookup.
    ''' </summary>
    Dim DB一致_SP一括 As Boolean                            'データベース一致(一括 スーパーマリオブラザーズ)
    ''' <summary>
    ''' Set by データベース_GBS_SP一括 when a split-table row matches. After the main file is written, it
    ''' triggers building and writing the split files.
    ''' </summary>
    Dim DB_分割有無_一括 As Boolean                         'データベースに分割の文字列があるかどうか(データベース一括作成)
    ''' <summary>
    ''' Marks a file that was too short to checksum or had no main-table row. Such files go to the
    ''' mismatch list and are counted in SK_Str.
    ''' </summary>
    Dim 作成NG_一括 As Boolean                              '一括作成NG(no DB)
    ''' <summary>
    ''' Set only when the ROM is shorter than 0xC8 bytes; it stops both table lookups for that file.
    ''' </summary>
    Dim ファイルNG_一括 As Boolean                          'ファイルNG(ファイル破損)
    ''' <summary>
    ''' Set when the name built for this ROM already exists among the files written in this run. The
    ''' main file and all its split files are then skipped and the ROM is listed as a duplicate.
    ''' </summary>
    Dim 重複ファイル_一括 As Boolean                        'すでに作成元に同じ作成ファイルがあるかどうか
    ''' <summary>
    ''' Entire contents of the current ROM, replaced by each ROM読込 call. コマンド実行 receives it as the
    ''' source when filling both the main and the split buffers.
    ''' </summary>
    Dim ROMFILE_一括() As Byte                              'GBROMファイル(1曲)バイナリ化後代入変数
    Dim PRG_ROM_一括() As Byte                              'PRG-ROM部分(分割前)
    Dim CHR_ROM_一括() As Byte                              'CHR-ROM部分(分割前)
    ''' <summary>
    ''' Main output image, allocated at the size from the matched row before COM_PACH_HEAD fills it.
    ''' The header writes at offsets 0 to 111 and the SNG block need it to be large enough to hold
    ''' them.
    ''' </summary>
    Dim GBS_CREAT_FILE_一括() As Byte                       'GBS作成用変数

    ''' <summary>
    ''' Scratch buffer for one split file. The click handler re-creates it for each split index, and
    ''' ヘッダ_SP_OP writes that file's header into it in place.
    ''' </summary>
    Dim 仮ファイル_SP一括() As Byte                         'ファイル編集作業用
    Dim GBS_FILE1_SP一括() As Byte                          'データは1曲目の時のデータ
    Dim GBS_FILE2_SP一括() As Byte
    Dim GBS_FILE3_SP一括() As Byte
    Dim GBS_FILE4_SP一括() As Byte
    Dim GBS_FILE5_SP一括() As Byte
    Dim GBS_FILE6_SP一括() As Byte
    Dim GBS_FILE7_SP一括() As Byte
    Dim GBS_FILE8_SP一括() As Byte
    Dim GBS_FILE9_SP一括() As Byte
    Dim GBS_FILE10_SP一括() As Byte
    Dim GBS_FILE11_SP一括() As Byte
    Dim GBS_FILE12_SP一括() As Byte
    Dim GBS_FILE13_SP一括() As Byte
    Dim GBS_FILE14_SP一括() As Byte
    Dim GBS_FILE15_SP一括() As Byte
    Dim GBS_FILE16_SP一括() As Byte
    Dim GBS_FILE17_SP一括() As Byte
    Dim GBS_FILE18_SP一括() As Byte
    Dim GBS_FILE19_SP一括() As Byte
    Dim GBS_FILE20_SP一括() As Byte
    ''' <summary>
    ''' Twenty slots (0 to 19), matching 分割上限_SP一括. Slot i holds a copy of split file i of the
    ''' current ROM until the write loop saves it.
    ''' </summary>
    Dim GBS_FILE_SP一括(19) As Object

    ''' <summary>
    ''' This group of header strings and the two Integer arrays below have two slots each, but the
    ''' shown code reads and writes only index 0, through the Song variable in GBSヘッダ作成_一括.
    ''' </summary>
    Dim H_VER_03_STR_一括(1) As String                      'VER番地
    Dim H_SONG_04_STR_一括(1) As String                     '曲数
    Dim H_STRAT_05_STR_一括(1) As String                    '開始曲
    Dim H_LOAD_0607_STR_一括(1) As String                   'Load
    Dim H_INIT_0809_STR_一括(1) As String                   'Init
    Dim H_PLAY_0A0B_STR_一括(1) As String                   'Play
    Dim H_STAC_0C0D_STR_一括(1) As String                   'Stack
    Dim H_TIME_M_0E_STR_一括(1) As String                   'TimerMod
    Dim H_TIME_C_0F_STR_一括(1) As String                   'TimerCont
    Dim H_TITLE_STR_一括 As String                          'タイトル
    Dim H_COPYRIGHT_STR_一括 As String                      'コピーライト
    ''' <summary>
    ''' Parsed from hexadecimal by データベース_GBS_一括; an empty column is stored as 0. GBSヘッダ作成_一括 writes
    ''' it as three bytes after the SNG marker.
    ''' </summary>
    Dim SOUND_ADDR_一括(1) As Integer                       '追加サウンドデータ開始アドレス
    ''' <summary>
    ''' Byte length of the main output, parsed from hexadecimal. For example "8000" gives 32768, so
    ''' GBS_CREAT_FILE_一括 gets indices 0 to 0x7FFF.
    ''' </summary>
    Dim GBS_SIZE_一括(1) As Integer                         'GBサイズ
    ''' <summary>
    ''' The three counts are parsed from hexadecimal table text, so "1A" means 26. GBSヘッダ作成_一括
    ''' chooses among them according to the ALL/BGM option.
    ''' </summary>
    Dim DB_ALL曲数_INT_一括 As Integer                      'データベース登録の全曲数
    Dim DB_BGM曲数_INT_一括 As Integer                      'データベース登録のBGM曲数
    Dim DB_SE曲数_INT_一括 As Integer                       'データベース登録のSE曲数
    ''' <summary>
    ''' Text placed in square brackets in the file name, such as "PCM BS". It is empty when the
    ''' table's PCM column holds none of the known codes, which suppresses the suffix.
    ''' </summary>
    Dim PCM_語尾_一括 As String                                '一括PCM 語尾
    ''' <summary>
    ''' Command strings cut from the matched rows' command column. COM_PACH_HEAD passes each element
    ''' to コマンド実行 in order. Every lookup starts it again as one empty element.
    ''' </summary>
    Dim COM_一括() As String                                '一括コマンド
    ''' <summary>
    ''' Patch strings, at most one per matched row. COM_PACH_HEAD applies them only when element 0
    ''' is not empty.
    ''' </summary>
    Dim PACH_一括() As String                               '一括パッチ

    ''' <summary>
    ''' The split arrays from here down are re-created with 20 slots by 配列初期化_SP before each split
    ''' lookup. Slot i describes split file i of the current ROM.
    ''' </summary>
    Dim H_VER_03_STR_SP一括() As String                     '[スーパーマリオブラザーズ]VER番地
    Dim H_SONG_04_STR_SP一括() As String                    '曲数
    Dim H_STRAT_05_STR_SP一括() As String                   '開始曲
    Dim H_LOAD_0607_STR_SP一括() As String                  'Load
    Dim H_INIT_0809_STR_SP一括() As String                  'Init
    Dim H_PLAY_0A0B_STR_SP一括() As String                  'Play
    Dim H_STAC_0C0D_STR_SP一括() As String                  'Stack
    Dim H_TIME_M_0E_STR_SP一括() As String                  'TimerMod
    Dim H_TIME_C_0F_STR_SP一括() As String                  'TimerCont
    Dim H_TITLE_STR_SP一括() As String                      'タイトル
    Dim H_ARTIST_STR_SP一括() As String                     'アーティスト
    Dim H_COPYRIGHT_STR_SP一括() As String                  'コピーライト
    ''' <summary>
    ''' Kept as hexadecimal text and converted to numbers only while a split file is built: the
    ''' address in ヘッダ_SP_OP and the size in the click handler's split loop.
    ''' </summary>
    Dim SOUND_ADD_STR_SP一括() As String                    '追加サウンドデータ開始アドレス
    Dim GBS_SIZE_STR_SP一括() As String                     'GBサイズ
    Dim 検索ナンバー_STR_SP一括 As String                  '検索文字
    ''' <summary>
    ''' Number of split files for the matched title, taken from the split table's column 6, or 1
    ''' when that column is "-". It bounds every loop over the split arrays.
    ''' </summary>
    Dim ファイル数_INT_SP一括 As Integer                    '一括作成に必要なファイル数(スーパーマリオブラザーズだけ)
    ''' <summary>
    ''' Base name for split file i, taken from the split table's column 7. It is used when the
    ''' table-title naming option is selected.
    ''' </summary>
    Dim ファイル名_STR_SP一括() As String                   'ファイル名一括作成
    ''' <summary>
    ''' Per-file counts, parsed from hexadecimal like the main ones. They feed header byte 4, the
    ''' SNG count byte and the split file-name suffix.
    ''' </summary>
    Dim DB_ALL曲数_INT_SP一括() As Integer                  'データベース登録の全曲数
    Dim DB_BGM曲数_INT_SP一括() As Integer                  'データベース登録のBGM曲数
    Dim DB_SE曲数_INT_SP一括() As Integer                   'データベース登録のSE曲数
    ''' <summary>
    ''' First index is the split file, second is the command position (0 to コマンド上限_SP一括). COM数_SP一括
    ''' holds how many positions of each row are filled.
    ''' </summary>
    Dim COM_SP一括(,) As String                             '一括コマンド
    Dim COM数_SP一括() As Integer                           'コマンド数
    ''' <summary>
    ''' Same shape as COM_SP一括; PACH数_SP一括 holds how many positions of each row are filled. A "-" in
    ''' position 0 makes the builder skip all patches for that file.
    ''' </summary>
    Dim PACH_SP一括(,) As String                            '一括パッチ
    Dim PACH数_SP一括() As Integer                          'パッチ数
    Dim DB_一致_SP一括 As Boolean                           'データベース一致(スーパーマリオ一括)
    Dim PCM_語尾_SP一括() As String                         'PCM 語尾
    ''' <summary>
    ''' An upper bound, not a count: 19 gives 20 slots in every split array.
    ''' </summary>
    Dim 分割上限_SP一括 As Integer = 19
    ''' <summary>
    ''' Upper bound for the second dimension of COM_SP一括 and PACH_SP一括; 20 gives 21 positions.
    ''' </summary>
    Dim コマンド上限_SP一括 As Integer = 20
    ''' <summary>
    ''' Song count written to header byte 4 of the current main file. GBSヘッダ作成_一括 sets it, and the
    ''' [曲数] name suffix reads it afterwards, so the suffix follows the ALL/BGM choice.
    ''' </summary>
    Dim 総曲数_一括 As Integer                              '一括作成の総曲数
    '-------------------------------------------------------------------------------
    ' 一括作成 ロード
    '-------------------------------------------------------------------------------
    Private Sub 一括作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The item order matters. Index 0 means the total count and index 1 means separate BGM and
        ' SE counts, as the count suffixes in Button_一括変換_Click read them.
        ComboBox_ファイル語尾_曲数.Items.Add("ALL数")                                       'データを入力
        ComboBox_ファイル語尾_曲数.Items.Add("BGM数/SE数")                                  'データを入力
        ' Selecting index 0 raises SelectedIndexChanged, which sets the example label to the [曲数]
        ' form before the form is first shown.
        ComboBox_ファイル語尾_曲数.SelectedIndex = 0                                        '初期表示位置の変更

        ' Each slot receives the current value of its numbered field. The split loop in
        ' Button_一括変換_Click later replaces slot i with a copy of each finished split file, so a
        ' slot above the current split count can still hold an earlier ROM's bytes.
        GBS_FILE_SP一括(0) = GBS_FILE1_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(1) = GBS_FILE2_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(2) = GBS_FILE3_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(3) = GBS_FILE4_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(4) = GBS_FILE5_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(5) = GBS_FILE6_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(6) = GBS_FILE7_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(7) = GBS_FILE8_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(8) = GBS_FILE9_SP一括                                               '一括作成用配列にコピー
        GBS_FILE_SP一括(9) = GBS_FILE10_SP一括                                              '一括作成用配列にコピー
        GBS_FILE_SP一括(10) = GBS_FILE11_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(11) = GBS_FILE12_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(12) = GBS_FILE13_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(13) = GBS_FILE14_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(14) = GBS_FILE15_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(15) = GBS_FILE16_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(16) = GBS_FILE17_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(17) = GBS_FILE18_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(18) = GBS_FILE19_SP一括                                             '一括作成用配列にコピー
        GBS_FILE_SP一括(19) = GBS_FILE20_SP一括                                             '一括作成用配列にコピー

    End Sub

    '-------------------------------------------------------------------------------
    ' 元参照ボタン
    '-------------------------------------------------------------------------------
    Private Sub Button_参照元_Click(sender As Object, e As EventArgs) Handles Button_参照元.Click
        ' A new dialog is created on every click and seeded from the text box, so the browser
        ' opens at the folder the user last chose.
        With New FolderBrowserDialog
            .Description = "GB/GBCファイルがあるフォルダを指定してください。"
            .RootFolder = Environment.SpecialFolder.Desktop
            ' An empty box starts the browser at the root of drive C.
            If TextBox_フォルダ元.Text = "" Then
                .SelectedPath = "C:\"
            Else
                .SelectedPath = TextBox_フォルダ元.Text
            End If
            .ShowNewFolderButton = True

            ' Only an OK result changes the box; Cancel keeps the previous path.
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                TextBox_フォルダ元.Text = .SelectedPath
                ' Moving the caret to the end and scrolling to it keeps the final folder name of a
                ' long path in view.
                TextBox_フォルダ元.SelectionStart = Me.TextBox_フォルダ元.Text.Length
                TextBox_フォルダ元.Focus()
                TextBox_フォルダ元.ScrollToCaret()
            End If
        End With
    End Sub

    '-------------------------------------------------------------------------------
    ' ドラッグアンドドロップ 元フォルダ テキストボックス
    '-------------------------------------------------------------------------------
    Private Sub フォルダ元_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox_フォルダ元.DragDrop
        Dim file_name As String
        ' For FileDrop data GetData returns an array of paths. Only the first dropped item is
        ' used, and the rest are ignored.
        file_name = e.Data.GetData(DataFormats.FileDrop)(0)

        ' A dropped folder is taken as it is. A dropped file is replaced by the folder that
        ' contains it, so dropping one ROM selects its whole folder.
        If System.IO.Directory.Exists(file_name) Then
            TextBox_フォルダ元.Text = file_name
        Else
            TextBox_フォルダ元.Text = System.IO.Path.GetDirectoryName(file_name)
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' ドラッグアンドドロップ 元フォルダ テキストボックス
    '-------------------------------------------------------------------------------
    Public Sub フォルダ元_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox_フォルダ元.DragEnter
        ' Unless Effect is set, the drop is refused. Only file-list data can therefore reach the
        ' DragDrop handler.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' 先参照ボタン
    '-------------------------------------------------------------------------------
    Private Sub Button_参照先_Click(sender As Object, e As EventArgs) Handles Button_参照先.Click
        With New FolderBrowserDialog
            .Description = "作成ファイルを保存する空のフォルダを指定してください。"
            .RootFolder = Environment.SpecialFolder.Desktop
            If TextBox_フォルダ先.Text = "" Then
                .SelectedPath = "C:\"
            Else
                .SelectedPath = TextBox_フォルダ先.Text
            End If
            ' The dialog can create a new folder. A new folder starts empty, so it passes the
            ' empty-destination check in the run.
            .ShowNewFolderButton = True

            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                TextBox_フォルダ先.Text = .SelectedPath
                TextBox_フォルダ先.SelectionStart = Me.TextBox_フォルダ先.Text.Length
                TextBox_フォルダ先.Focus()
                TextBox_フォルダ先.ScrollToCaret()
            End If
        End With
    End Sub

    '-------------------------------------------------------------------------------
    ' ドラッグアンドドロップ 作成先フォルダ テキストボックス
    '-------------------------------------------------------------------------------
    Private Sub フォルダ先_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox_フォルダ先.DragDrop
        Dim file_name As String
        ' As with the source box, only the first dropped path counts, and a dropped file yields
        ' its parent folder.
        file_name = e.Data.GetData(DataFormats.FileDrop)(0)

        If System.IO.Directory.Exists(file_name) Then
            TextBox_フォルダ先.Text = file_name
        Else
            TextBox_フォルダ先.Text = System.IO.Path.GetDirectoryName(file_name)
        End If
    End Sub
    '-------------------------------------------------------------------------------
    ' ドラッグアンドドロップ 作成先フォルダ テキストボックス
    '-------------------------------------------------------------------------------
    Public Sub フォルダ先_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox_フォルダ先.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' ROM読込
    '-------------------------------------------------------------------------------
    Public Sub ROM読込(ByVal FNAME As String)
        ' Lets pending window messages run before each read, so the log and progress bar repaint
        ' while a large folder is processed.
        My.Application.DoEvents()
        ' Opens the file read-only. The buffer is then sized to the file length, so a zero-byte
        ' file yields an empty array, which the 0xC8-byte check in the caller rejects.
        Dim filestream As New FileStream(FNAME, FileMode.Open, FileAccess.Read)
        '配列の生成
        ReDim ROMFILE_一括(filestream.Length - 1)
        Dim bin As New BinaryReader(filestream)
        ' Reads the whole file in one call into the buffer that was just sized to match it.
        bin.Read(ROMFILE_一括, 0, ROMFILE_一括.Length)
        ' Closing the reader also closes the underlying stream; the Close on the stream that
        ' follows has no further effect.
        bin.Close()
        filestream.Close()
    End Sub

    '-------------------------------------------------------------------------------
    ' 一括変換ボタン
    '-------------------------------------------------------------------------------
    Private Sub Button_一括変換_Click(sender As Object, e As EventArgs) Handles Button_一括作成.Click
        ' The checks run in order: both boxes filled, both folders present, destination empty at
        ' its top level. Each failure shows a message and returns before the loop or the UI lists
        ' are touched.
        If TextBox_フォルダ元.Text = "" Then
            MsgBox("「作成元フォルダ」を指定してください。", MsgBoxStyle.Exclamation, "作成元フォルダエラー1")
            Exit Sub
        End If
        If TextBox_フォルダ先.Text = "" Then
            MsgBox("「作成先フォルダ」を指定してください。", MsgBoxStyle.Exclamation, "作成先フォルダエラー1")
            Exit Sub
        End If
        ' The paths are captured once here, and the whole run uses these copies.
        FOL_DIR元 = TextBox_フォルダ元.Text                                                                                                         '元フォルダで入力したものをコピー
        FOL_DIR先 = TextBox_フォルダ先.Text                                                                                                         '先フォルダで入力したものをコピー
        ' Directory.Exists is also False for a path that names a file rather than a folder.
        If System.IO.Directory.Exists(FOL_DIR元) = False Then
            MsgBox("「作成元フォルダ」が存在しません。", MsgBoxStyle.Exclamation, "作成元フォルダエラー2")
            Exit Sub
        End If
        If System.IO.Directory.Exists(FOL_DIR先) = False Then
            MsgBox("「作成先フォルダ」が存在しません。", MsgBoxStyle.Exclamation, "作成先フォルダエラー2")
            Exit Sub
        End If
        ' Only top-level files are checked, so subfolders are allowed. The duplicate check below
        ' assumes the only files present are ones this run has written.
        If System.IO.Directory.GetFiles(FOL_DIR先).Length > 0 Then
            MsgBox("「作成先フォルダ」にファイルが存在します。" & vbCrLf &
                   "「作成先フォルダ」のファイルを移動または削除するか「空のフォルダ」を指定してください", MsgBoxStyle.Exclamation, "作成先フォルダエラー3")
            Exit Sub
        End If
        ' Lists every file under the source folder, subfolders included, whatever its extension.
        ' ALL_FILE_COUNT therefore drives both the loop and the progress bar.
        ALL_DIR_FNAME = System.IO.Directory.GetFiles(FOL_DIR元, "*", System.IO.SearchOption.AllDirectories)                                          '全てのファイル数
        ALL_FILE_COUNT = System.IO.Directory.GetFiles(FOL_DIR元, "*", System.IO.SearchOption.AllDirectories).Length                                '全てのファイル数
        ' These two counts only feed the log lines below. The conversion picks files by the exact
        ' extension cases inside the loop.
        GB_FILE_COUNT = System.IO.Directory.GetFiles(FOL_DIR元, "*.gb", System.IO.SearchOption.AllDirectories).Length                              'GBファイル数
        GBC_FILE_COUNT = System.IO.Directory.GetFiles(FOL_DIR元, "*.gbc", System.IO.SearchOption.AllDirectories).Length                            'GBCファイル数

        ' Both lists start with one element and grow by ReDim Preserve. SK_Str and DC_Str, not the
        ' array lengths, decide how many entries are printed, so the initial empty element is not
        ' shown when a count is zero.
        Dim LISTFILENAME(0) As String
        Dim LISTFILENAME_D(0) As String
        プログレスバー設定1(0, ALL_FILE_COUNT)
        ' DB_Str counts main files written, SK_Str files too short or without a table row, DC_Str
        ' duplicates skipped, and FC_Str split files written.
        Dim DB_Str As Integer
        Dim SK_Str As Integer
        Dim DC_Str As Integer
        Dim FC_Str As Integer
        DB_Str = 0
        SK_Str = 0
        DC_Str = 0
        FC_Str = 0
        ' The three result lists are cleared and the first tab is selected, so each run starts
        ' from empty output.
        ListView_ログ.Items.Clear()                                                                                                                 'ログリストクリア
        ListView_DB不一致.Items.Clear()                                                                                                             'ログリストクリア
        ListView_重複.Items.Clear()                                                                                                                 'ログリストクリア
        TabControl1.SelectedIndex = 0
        ' DoEvents in ROM読込 and プログレスバー設定2 lets clicks through during the run. Disabling
        ' the group stops a second run from starting inside this one.
        GroupBox_一括作成.Enabled = False

        LIST_MSG(ListView_ログ, "総ファイル数  : " & ALL_FILE_COUNT)                                                          '総ファイル数をログへ加える
        LIST_MSG(ListView_ログ, "GBファイル数  : " & GB_FILE_COUNT)                                                          'GBファイル数をログへ加える
        LIST_MSG(ListView_ログ, "GBCファイル数 : " & GBC_FILE_COUNT)                                                         'GBCファイル数をログへ加える
        LIST_MSG(ListView_ログ, "")
        LIST_MSG(ListView_ログ, "作成中・・・")
        ' Lets the count lines and the progress line appear before the first ROM is read.
        My.Application.DoEvents()
        ' One pass per file in the recursive list. Files that are not ROMs still advance the
        ' progress bar, but they create nothing and appear in no count.
        For S_Counter = 0 To ALL_FILE_COUNT - 1                                                                                                     '全てのファイル数に対してのループカウンター
            ' Every flag is reset here so one file's results cannot carry into the next. Each
            ' lookup sets only the flags its path reaches.
            DB一致_一括 = False
            DB一致_SP一括 = False
            DB_分割有無_一括 = False
            ファイルNG_一括 = False
            作成NG_一括 = False
            重複ファイル_一括 = False

            ' FN and FOND are used only in log entries. These show a file as \folder\name using
            ' its immediate parent folder, not the full relative path.
            Dim FN As String = Path.GetFileName(ALL_DIR_FNAME(S_Counter))                                                                           '現在処理するファイル名
            Dim FOND As String = Path.GetFileName(Path.GetDirectoryName(ALL_DIR_FNAME(S_Counter)))                                                  '現在処理するサブフォルダ名
            ' The case list is exact: only .GB, .gb, .GBC and .gbc are processed. A mixed-case
            ' extension such as .Gb is passed over without a log entry.
            Select Case System.IO.Path.GetExtension(ALL_DIR_FNAME(S_Counter))

                Case ".GB", ".gb", ".GBC", ".gbc"                                                                                                   'ファイルの種類がGB,gb,GBC,gbcだった場合
                    'GBS作成ルーチン突入
                    ROM読込(ALL_DIR_FNAME(S_Counter))
                    'CRC変換
                    If ROMFILE_一括.Length >= &HC8 Then                                                                                             'ファイルの大きさが先頭から200以上ある場合
                        Dim NP_ As Byte()
                        ReDim NP_(&HE)                                                                                                              '実行タイトル名確認のためのArray
                        ' Copies the 15 bytes at 0x134 to 0x142. Math.Min stops at the end of a
                        ' short file; a 0x100-byte file passes the 0xC8 check, but this loop runs
                        ' zero times because 0x134 is past its last index, which leaves NP_
                        ' zeroed.
                        For i = &H134 To Math.Min(&H142, ROMFILE_一括.Length - 1)
                            NP_(i - &H134) = ROMFILE_一括(i)                                                                                        '実行タイトル名確認のための取得
                        Next
                        ' When those bytes, decoded with code page 932, equal the literal in the
                        ' condition and the file has at least 0x18000 bytes, only the 0x4000-byte
                        ' block from 0x14000 to 0x17FFF is checksummed. Every other ROM that
                        ' passed the size check is checksummed whole.
                        If System.Text.Encoding.GetEncoding(932).GetString(NP_) = "NP M-MENU  MENU" AndAlso ROMFILE_一括.Length >= &H18000 Then        '全部はいっているランダム追加メニュー
                            CRC_一括 = CRC計算(ROMFILE_一括, &H14000, &H17FFF)
                        Else
                            CRC_一括 = CRC計算(ROMFILE_一括, 0, ROMFILE_一括.Length - 1)
                        End If
                    Else
                        ファイルNG_一括 = True
                        作成NG_一括 = True
                    End If
                    'データベース照合
                    If Not ファイルNG_一括 Then
                        データベース_GBS_一括()
                        'スーパーマリオ分岐
                        If DB_分割有無_一括 = True Then
                            データベース_GBS_SP一括()
                        End If
                    End If
            End Select

            ' A main file is built only after a main-table match. Files without one fall through
            ' to the 作成NG count below.
            If DB一致_一括 = True Then
                ' The new array is zero-filled, so bytes that no command, patch or header step
                ' writes stay 0 in the output.
                ReDim GBS_CREAT_FILE_一括(GBS_SIZE_一括(0) - 1)                                                                                      'GBSファイル用バイナリArray生成
                'データベース不一致はいっていない
                'コマンド・パッチ実行
                COM_PACH_HEAD()

                Dim S As String
                Dim ファイル数 As Integer

                'ファイル名の決定
                If RadioButton_ファイル名.Checked = True Then
                    ' The file-name option keeps the ROM's own name without its extension;
                    ' otherwise the title from the matched row is used.
                    S = System.IO.Path.GetFileNameWithoutExtension(ALL_DIR_FNAME(S_Counter))                                                        'ファイル名をそのままにする
                Else
                    S = H_TITLE_STR_一括
                End If
                'ファイル名語尾PCM追加
                If CheckBox_ファイル語尾_PCM.Checked = True AndAlso PCM_語尾_一括 <> "" Then
                    ' Suffixes are appended in a fixed order (PCM, BGM, song count), each without
                    ' a space when the name already ends in "]". For example "Title" becomes
                    ' "Title [PCM B]", then "Title [PCM B][BGM]", then "Title [PCM B][BGM][曲数26]".
                    If S.EndsWith("]") Then
                        S = S & "[" & PCM_語尾_一括 & "]"
                    Else
                        S = S & " " & "[" & PCM_語尾_一括 & "]"                                                                                     'ファイル名の結合
                    End If

                End If
                'ファイル名語尾BGM追加
                If RadioButton_BGM.Checked = True AndAlso CheckBox_ファイル語尾_BGM.Checked = True Then
                    If S.EndsWith("]") Then
                        S = S & "[BGM]"
                    Else
                        S = S & " " & "[BGM]"                                                                                                       'ファイル名の結合
                    End If

                End If
                'ファイル語尾曲数追加
                If CheckBox_ファイル語尾_曲数.Checked = True Then
                    Dim S2 As String
                    ' Index 0 writes 総曲数_一括, the count GBSヘッダ作成_一括 has just put in header byte 4,
                    ' so the suffix matches the header.
                    If ComboBox_ファイル語尾_曲数.SelectedIndex = 0 Then
                        S2 = "[曲数" & 総曲数_一括 & "]"
                    Else
                        ' This branch reads only the BGM checkbox, which keeps its Checked value
                        ' while it is disabled in ALL mode. When checked, a title with no BGM and
                        ' 12 SE shows "[B0 S12]"; otherwise only the BGM count appears, such as
                        ' "[B50]".
                        If CheckBox_ファイル語尾_BGM.Checked = True Then
                            If DB_BGM曲数_INT_一括 = 0 Then
                                S2 = "[B0 S" & DB_SE曲数_INT_一括 & "]"
                            Else
                                S2 = "[B" & DB_BGM曲数_INT_一括 & "]"
                            End If
                        Else
                            ' Without the BGM box both counts are shown, so 50 BGM and 49 SE give
                            ' "[B50 S49]".
                            S2 = "[B" & DB_BGM曲数_INT_一括 & " S" & DB_SE曲数_INT_一括 & "]"
                        End If

                    End If
                    If S.EndsWith("]") Then
                        S = S & S2
                    Else
                        S = S & " " & S2                                                                                                            'ファイル名の結合
                    End If

                End If
                'ファイル数取得
                ファイル数 = System.IO.Directory.GetFiles(FOL_DIR先, "*", System.IO.SearchOption.TopDirectoryOnly).Length                            'ファイル数取得
                ' Each new name is compared with the outputs already written in this run. A match in
                ' any letter case skips the file as a duplicate.
                If ファイル数 > 0 Then
                    ' The names are read again for each ROM, so outputs from earlier ROMs in the
                    ' same run are seen. Extensions are dropped before comparing, so a split
                    ' file's name can also match.
                    Dim W_File() As String                                                                                                        '作成先のファイル名取得
                    W_File = System.IO.Directory.GetFiles(FOL_DIR先, "*", System.IO.SearchOption.AllDirectories)                                  '作成先のファイル名取得
                    For F1_Counter = 0 To ファイル数 - 1
                        Dim FIL_NNN As String = Path.GetFileNameWithoutExtension(W_File(F1_Counter))                                               'ファイル名のみ取得
                        If String.Equals(FIL_NNN, S, StringComparison.OrdinalIgnoreCase) Then
                            DC_Str = DC_Str + 1
                            ' Grows the duplicate list by one. DC_Str already includes this entry,
                            ' hence the index DC_Str - 1.
                            ReDim Preserve LISTFILENAME_D(DC_Str - 1)
                            LISTFILENAME_D(DC_Str - 1) = "\" & FOND & "\" & FN
                            重複ファイル_一括 = True
                            Exit For
                        End If
                    Next
                End If

                ' A duplicate skips the main file and every split file for this ROM, and DB_Str
                ' does not count it.
                If 重複ファイル_一括 = False Then
                    ' The output takes the .gbs extension and is placed under the destination
                    ' folder by simple string joining.
                    Dim GBS_W As String = FOL_DIR先 & "\" & S & ".gbs"                                                                             'ファイル名の結合
                    ' FileMode.Create makes a new file, or replaces an existing file with the same
                    ' name.
                    Dim Fos_GBS_W As New FileStream(GBS_W, FileMode.Create, FileAccess.Write)
                    Fos_GBS_W.Write(GBS_CREAT_FILE_一括, 0, GBS_CREAT_FILE_一括.Length)                                                           'GBSファイルの書き込み
                    Fos_GBS_W.Close()

                    'SE分割作成カスタム
                    If DB一致_SP一括 = True Then
                        'SE分割作成
                        For i = 0 To ファイル数_INT_SP一括 - 1
                            ' Each split file is built in its own buffer from the same ROM: sized
                            ' from its split row, filled by its commands, patched, then given its
                            ' own header.
                            Dim SIZE As Integer
                            'コマンド実行
                            SIZE = Convert.ToInt32(GBS_SIZE_STR_SP一括(i), 16)                                                                  '実行するGBのサイズを配列数化
                            ' The size text is hexadecimal, so "4000" gives 16384 and a buffer
                            ' with indices 0 to 0x3FFF, zero-filled.
                            ReDim 仮ファイル_SP一括(SIZE - 1)
                            ' Runs only the filled command positions. COM数_SP一括(i) is 0 when no
                            ' command text was found for the file.
                            For j = 0 To COM数_SP一括(i) - 1
                                コマンド実行(COM_SP一括(i, j), 仮ファイル_SP一括, ROMFILE_一括)
                            Next
                            'パッチ実行
                            If Not PACH_SP一括(i, 0) = "-" Then
                                ' An unfilled first position holds Nothing, which does not equal
                                ' "-". PACH数_SP一括(i) is then 0, so the loop runs zero times.
                                For j = 0 To PACH数_SP一括(i) - 1
                                    パッチ実行(PACH_SP一括(i, j), 仮ファイル_SP一括)
                                Next
                            End If
                            'ヘッダー追加
                            ヘッダ_SP_OP(i)
                            ' Stores a copy, so slot i keeps this file's bytes after 仮ファイル_SP一括 is
                            ' re-created for the next index.
                            GBS_FILE_SP一括(i) = 仮ファイル_SP一括.Clone
                        Next

                        ' Sized to 20 names like the other split arrays. Only the first
                        ' ファイル数_INT_SP一括 entries are filled and written.
                        Dim FILE_NAME_SS() As String                                                                                                    'ファイル名作成
                        ReDim FILE_NAME_SS(分割上限_SP一括)
                        For i = 0 To ファイル数_INT_SP一括 - 1
                            If RadioButton_ファイル名.Checked = True Then
                                ' Split names get " [分割n]" with a 1-based number, so index 0 gives
                                ' "Name [分割1]". Because that ends in "]", later suffixes attach
                                ' without a space.
                                FILE_NAME_SS(i) = System.IO.Path.GetFileNameWithoutExtension(ALL_DIR_FNAME(S_Counter)) & " [分割" & (i + 1) & "]"      'ファイル名の変更
                            Else
                                FILE_NAME_SS(i) = ファイル名_STR_SP一括(i) & " [分割" & (i + 1) & "]"                                                   'ファイル名の変更
                            End If
                            'ファイル名語尾PCM追加
                            If CheckBox_ファイル語尾_PCM.Checked = True AndAlso PCM_語尾_SP一括(i) <> "" Then
                                If FILE_NAME_SS(i).EndsWith("]") Then
                                    FILE_NAME_SS(i) = FILE_NAME_SS(i) & "[" & PCM_語尾_SP一括(i) & "]"
                                Else
                                    FILE_NAME_SS(i) = FILE_NAME_SS(i) & " [" & PCM_語尾_SP一括(i) & "]"
                                End If
                            End If
                            ' Split names take the split table's own counts rather than 総曲数_一括,
                            ' and they get no [BGM] suffix. Index 0 gives a form like "[曲数26]",
                            ' index 1 one like "[B20 S6]".
                            If CheckBox_ファイル語尾_曲数.Checked = True Then
                                Dim SSA As String
                                If ComboBox_ファイル語尾_曲数.SelectedIndex = 0 Then
                                    SSA = "[曲数" & DB_ALL曲数_INT_SP一括(i) & "]"
                                Else
                                    SSA = "[B" & DB_BGM曲数_INT_SP一括(i) & " S" & DB_SE曲数_INT_SP一括(i) & "]"
                                End If

                                'ファイル名の結合
                                If FILE_NAME_SS(i).EndsWith("]") Then
                                    FILE_NAME_SS(i) = FILE_NAME_SS(i) & SSA
                                Else
                                    FILE_NAME_SS(i) = FILE_NAME_SS(i) & " " & SSA
                                End If
                            End If
                        Next

                        ' Writing starts only after every split file has been built. FC_Str counts
                        ' each split file as it is written.
                        For i = 0 To ファイル数_INT_SP一括 - 1
                            ' Split files go into the same destination folder as the main file,
                            ' under the names built above.
                            Dim FILE_W_SS As String = FOL_DIR先 & "\" & FILE_NAME_SS(i) & ".gbs"                                                'ファイル名の結合(分割用)
                            Dim Fos_GBS_SS As New FileStream(FILE_W_SS, FileMode.Create, FileAccess.Write)
                            ' The slot is typed Object, so this call is resolved at run time; it
                            ' writes the cloned byte array in full.
                            Fos_GBS_SS.Write(GBS_FILE_SP一括(i), 0, GBS_FILE_SP一括(i).Length)                                                  'GBSファイルの書き込み
                            Fos_GBS_SS.Close()
                            FC_Str = FC_Str + 1

                        Next
                    End If

                    If DB一致_一括 = True Then
                        ' Counts a main file that was actually written; a duplicate never reaches
                        ' this line.
                        DB_Str = DB_Str + 1
                    End If
                End If
            End If
            ' 作成NG_一括 is set both for ROMs shorter than 0xC8 bytes and for ROMs without a
            ' main-table row, and both kinds go to the mismatch list.
            If 作成NG_一括 = True Then
                SK_Str = SK_Str + 1
                ReDim Preserve LISTFILENAME(SK_Str - 1)
                LISTFILENAME(SK_Str - 1) = "\" & FOND & "\" & FN
            End If
            プログレスバー設定2(1)

        Next
        プログレスバー設定3()
        ' Removes the "作成中・・・" line added before the loop. That line is always the last entry, because at
        ' least five lines are added before the loop.
        ListView_ログ.Items.RemoveAt(ListView_ログ.Items.Count - 1)
        ' The mismatch count printed here also covers files that were too short to checksum.
        LIST_MSG(ListView_ログ, "作成OK        : " & DB_Str)
        LIST_MSG(ListView_ログ, "作成OK分割    : " & FC_Str)
        LIST_MSG(ListView_ログ, "作成NG")
        LIST_MSG(ListView_ログ, "  DB不一致    : " & SK_Str)
        LIST_MSG(ListView_ログ, "  重複        : " & DC_Str)
        ' BeginUpdate and EndUpdate stop the list from redrawing after each added line until all
        ' entries are in.
        ListView_DB不一致.BeginUpdate()
        ' When nothing was collected a single placeholder line is added, so the list always has an
        ' entry after a run.
        If SK_Str = 0 Then
            LIST_MSG(ListView_DB不一致, "データベース不一致ファイルはありません")
        Else
            For ST_COUNT = 0 To SK_Str - 1
                LIST_MSG(ListView_DB不一致, LISTFILENAME(ST_COUNT))
            Next
        End If
        ListView_DB不一致.EndUpdate()

        ListView_重複.BeginUpdate()
        If DC_Str = 0 Then
            LIST_MSG(ListView_重複, "重複ファイルはありません")
        Else
            For ST_COUNT = 0 To DC_Str - 1
                LIST_MSG(ListView_重複, LISTFILENAME_D(ST_COUNT))
            Next
        End If
        ListView_重複.EndUpdate()

        ' Re-enables the controls disabled before the loop, allowing another run.
        GroupBox_一括作成.Enabled = True
    End Sub

    '-------------------------------------------------------------------------------
    ' 一括作成 データベースからデータを拾ってくる
    '-------------------------------------------------------------------------------
    Public Sub データベース_GBS_一括()
        'データベースから該当CRCリストを拾う
        Dim SR As New StringReader(My.Resources.GBgbs2)
        ' Reads the main table one line at a time. Each line must hold at least 30 tab-separated
        ' columns, read as indices 0 to 29 below.
        Dim LINE_STR As String = SR.ReadLine()
        ' Restarts as one empty element on every lookup, so commands from the previous ROM are
        ' dropped.
        COM_一括 = New String(0) {}                                                                                                                                             'データベース固定コマンド
        ' This single empty element is what COM_PACH_HEAD checks to mean "no patch".
        PACH_一括 = New String(0) {}                                                                                                                                            'データベース固定パッチ

        While Not IsNothing(LINE_STR)
            Dim BD_A() As String
            Dim H_NUM As String
            Dim H_ID As String
            Dim H_CRC As String
            Dim H_CRC_G As String
            Dim H_CRC_E As String
            Dim H_CRC_G2 As String
            Dim H_NO As String
            Dim H_NAME0 As String
            Dim H_NAME As String
            Dim H_DATE As String
            Dim H_PCM As String
            Dim H_MAKER As String
            Dim H_ORI2 As String
            Dim H_FILE As String
            Dim H_ALL As String
            Dim H_BGM As String
            Dim H_SE As String
            Dim H_VER As String
            Dim H_SONG As String
            Dim H_START As String
            Dim H_LOAD As String
            Dim H_INIT As String
            Dim H_PLAY As String
            Dim H_STACK As String
            Dim H_TIMERM As String
            Dim H_TIMERC As String
            Dim H_GBSSIZE As String
            Dim H_SOUADD As String
            Dim H_COM As String
            Dim H_PACH As String

            ' Split keeps empty cells, so an empty column still occupies its index; a line with
            ' fewer than 30 columns fails at the indexing below.
            BD_A = LINE_STR.Split(vbTab)
            H_NUM = BD_A(0)
            H_ID = BD_A(1)
            H_CRC = BD_A(2)
            H_CRC_G = BD_A(3)
            H_CRC_E = BD_A(4)
            H_CRC_G2 = BD_A(5)
            H_NAME = BD_A(6)
            H_DATE = BD_A(7)
            H_MAKER = BD_A(8)
            H_PCM = BD_A(9)
            H_FILE = BD_A(10)
            H_ORI2 = BD_A(11)
            H_NAME0 = BD_A(12)
            H_NO = BD_A(13)
            H_ALL = BD_A(14)
            H_BGM = BD_A(15)
            H_SE = BD_A(16)
            H_VER = BD_A(17)
            H_SONG = BD_A(18)
            H_START = BD_A(19)
            H_LOAD = BD_A(20)
            H_INIT = BD_A(21)
            H_PLAY = BD_A(22)
            H_STACK = BD_A(23)
            H_TIMERM = BD_A(24)
            H_TIMERC = BD_A(25)
            H_GBSSIZE = BD_A(26)
            H_SOUADD = BD_A(27)
            H_COM = BD_A(28)
            H_PACH = BD_A(29)
            ' Only rows marked "〇" in column 1 take part in the main lookup. The split table read
            ' by データベース_GBS_SP一括 has no such filter.
            If H_ID = "〇" Then

                ' The ROM matches if any of the four CRC columns equals CRC_一括. The first matching
                ' row wins, because every path inside this branch ends the method.
                If H_CRC = CRC_一括 OrElse H_CRC_G = CRC_一括 OrElse H_CRC_E = CRC_一括 OrElse H_CRC_G2 = CRC_一括 Then                                  'データベース照合
                    DB一致_一括 = True                                                                                                                    'データベースにつながるかフラグの表示
                    ' Column 10 holds "-" for titles without split files. Any other value makes
                    ' the caller also run データベース_GBS_SP一括.
                    If H_FILE <> "-" Then
                        DB_分割有無_一括 = True                                                                                                           'データベースにスーパーマリオの文字列があるかどうか
                    End If

                    'スーパーマリオ文字がない場合
                    If H_NO = "" Then
                        'ヘッダー情報の取得
                        H_VER_03_STR_一括(0) = H_VER
                        ' An empty column 13 marks a title described by this one row: header
                        ' values, counts, PCM code, one patch and all commands come from it.
                        H_SONG_04_STR_一括(0) = H_SONG
                        H_STRAT_05_STR_一括(0) = H_START
                        H_LOAD_0607_STR_一括(0) = H_LOAD
                        H_INIT_0809_STR_一括(0) = H_INIT
                        H_PLAY_0A0B_STR_一括(0) = H_PLAY
                        H_STAC_0C0D_STR_一括(0) = H_STACK
                        H_TIME_M_0E_STR_一括(0) = H_TIMERM
                        H_TIME_C_0F_STR_一括(0) = H_TIMERC
                        ' An empty size or address column is stored as 0 instead of being parsed.
                        If H_GBSSIZE = "" Then
                            GBS_SIZE_一括(0) = 0
                        Else
                            GBS_SIZE_一括(0) = Convert.ToInt32(H_GBSSIZE, 16)                                                                    'GBSファイルサイズの取得
                        End If
                        If H_SOUADD = "" Then
                            SOUND_ADDR_一括(0) = 0
                        Else
                            ' The address is hexadecimal too; GBSヘッダ作成_一括 later splits it into
                            ' three bytes.
                            SOUND_ADDR_一括(0) = Convert.ToInt32(H_SOUADD, 16)                                                                   'サウンドアドレス取得
                        End If

                        ' The table title goes into header bytes 16 to 46. Under the title naming
                        ' option it is also the output file name.
                        H_TITLE_STR_一括 = H_NAME                                                                                                'タイトル名の各種確定
                        'コピーライト名の各種確定
                        If RadioButton_コピーライト1.Checked = True Then
                            ' The four options choose the full date text or its first four
                            ' characters, either one with or without "(C) " in front, and the
                            ' maker is appended after a space. A date starting "1998" with option
                            ' 4 gives "(C) 1998 Maker". Options 2 and 4 need a date of at least
                            ' four characters.
                            H_COPYRIGHT_STR_一括 = H_DATE
                        ElseIf RadioButton_コピーライト2.Checked = True Then
                            H_COPYRIGHT_STR_一括 = H_DATE.Substring(0, 4)
                        ElseIf RadioButton_コピーライト3.Checked = True Then
                            H_COPYRIGHT_STR_一括 = "(C) " & H_DATE
                        ElseIf RadioButton_コピーライト4.Checked = True Then
                            H_COPYRIGHT_STR_一括 = "(C) " & H_DATE.Substring(0, 4)
                        End If
                        H_COPYRIGHT_STR_一括 = H_COPYRIGHT_STR_一括 & " " & H_MAKER
                        ' Counts are hexadecimal, so "1A" becomes 26; text that is not valid
                        ' hexadecimal makes Convert.ToInt32 throw.
                        DB_ALL曲数_INT_一括 = Convert.ToInt32(H_ALL, 16)                                                                            'データベース登録の全曲数
                        DB_BGM曲数_INT_一括 = Convert.ToInt32(H_BGM, 16)                                                                            'データベース登録のBGM曲数
                        DB_SE曲数_INT_一括 = Convert.ToInt32(H_SE, 16)                                                                              'データベース登録のSE曲数

                        ' The main table writes combined PCM codes with a slash ("B/S"). The split
                        ' table writes them without one ("BS", see データベース_GBS_SP一括). Each Select matches only
                        ' its own table's spelling.
                        Select Case H_PCM
                            Case "B"
                                PCM_語尾_一括 = "PCM B"
                            Case "S"
                                PCM_語尾_一括 = "PCM S"
                            Case "V"
                                PCM_語尾_一括 = "PCM V"
                            Case "B/S"
                                PCM_語尾_一括 = "PCM BS"
                            Case "B/V"
                                PCM_語尾_一括 = "PCM BV"
                            Case "S/V"
                                PCM_語尾_一括 = "PCM SV"
                            Case Else
                                ' Any other code, including an empty cell, clears the suffix so
                                ' that no PCM bracket is added.
                                PCM_語尾_一括 = ""
                        End Select

                        ' At most one patch comes from this row. It overwrites the empty element,
                        ' which COM_PACH_HEAD would otherwise read as no patch.
                        If Not H_PACH = "" Then
                            ReDim Preserve PACH_一括(0)
                            PACH_一括(0) = H_PACH
                        End If
                        ' Cuts H_COM into separate commands at each space-letter-space marker. The
                        ' spaces may be half- or full-width and the letter C or X; each piece ends
                        ' at the space before the letter, so the next piece begins with that
                        ' letter.
                        Dim LL As Integer
                        LL = H_COM.Length
                        Dim SIBOU As Integer = 0
                        Dim A As Integer = 0
                        ' If the command column is shorter than 3 characters this loop does not
                        ' run. COM_一括 then keeps only the single empty element created above.
                        For i = 0 To LL - 3
                            If H_COM.Substring(i, 3) = " C " OrElse H_COM.Substring(i, 3) = "　C　" OrElse H_COM.Substring(i, 3) = "　C " OrElse H_COM.Substring(i, 3) = " C　" OrElse
                               H_COM.Substring(i, 3) = " X " OrElse H_COM.Substring(i, 3) = "　X　" OrElse H_COM.Substring(i, 3) = "　X " OrElse
                               H_COM.Substring(i, 3) = " X　" Then
                                ReDim Preserve COM_一括(A)
                                ' Worked example: "C a X b" has length 7. At i = 3 the window " X
                                ' " matches, storing Trim("C a ") = "C a" and setting SIBOU to 4;
                                ' at the last window, i = 4, the tail Substring(4, 3) = "X b" is
                                ' stored, giving two commands.
                                COM_一括(A) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 1))
                                A = A + 1
                                SIBOU = i + 1
                            End If
                            ' The last window always stores the text from SIBOU to the end, so a
                            ' column with no marker yields one command holding the whole trimmed
                            ' text.
                            If LL - 3 = i Then
                                ReDim Preserve COM_一括(A)
                                COM_一括(A) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 3))
                            End If
                        Next

                        ' A match ends the method here. If the loop went on instead, the not-found
                        ' code at the end would clear DB一致_一括 and mark the file as unmatched.
                        SR.Close()
                        Exit Sub

                        'スーパーマリオ文字がある場合
                    Else
                        'ヘッダー情報の取得
                        H_VER_03_STR_一括(0) = H_VER
                        ' A non-empty column 13 marks a title spread over numbered rows. This
                        ' first row supplies the header, counts and PCM code, and the loop below
                        ' gathers commands and patches from it and from each following row
                        ' numbered 2, 3 and so on.
                        H_SONG_04_STR_一括(0) = H_SONG
                        H_STRAT_05_STR_一括(0) = H_START
                        H_LOAD_0607_STR_一括(0) = H_LOAD
                        H_INIT_0809_STR_一括(0) = H_INIT
                        H_PLAY_0A0B_STR_一括(0) = H_PLAY
                        H_STAC_0C0D_STR_一括(0) = H_STACK
                        H_TIME_M_0E_STR_一括(0) = H_TIMERM
                        H_TIME_C_0F_STR_一括(0) = H_TIMERC
                        If H_GBSSIZE = "" Then
                            GBS_SIZE_一括(0) = 0
                        Else
                            GBS_SIZE_一括(0) = Convert.ToInt32(H_GBSSIZE, 16)                                                                    'GBSファイルサイズの取得
                        End If
                        If H_SOUADD = "" Then
                            SOUND_ADDR_一括(0) = 0
                        Else
                            SOUND_ADDR_一括(0) = Convert.ToInt32(H_SOUADD, 16)                                                                   'サウンドアドレス取得
                        End If

                        H_TITLE_STR_一括 = H_NAME                                                                                                   'タイトル名の各種確定
                        'コピーライト名の各種確定
                        If RadioButton_コピーライト1.Checked = True Then
                            H_COPYRIGHT_STR_一括 = H_DATE
                        ElseIf RadioButton_コピーライト2.Checked = True Then
                            H_COPYRIGHT_STR_一括 = H_DATE.Substring(0, 4)
                        ElseIf RadioButton_コピーライト3.Checked = True Then
                            H_COPYRIGHT_STR_一括 = "(C) " & H_DATE
                        ElseIf RadioButton_コピーライト4.Checked = True Then
                            H_COPYRIGHT_STR_一括 = "(C) " & H_DATE.Substring(0, 4)
                        End If
                        H_COPYRIGHT_STR_一括 = H_COPYRIGHT_STR_一括 & " " & H_MAKER
                        DB_ALL曲数_INT_一括 = Convert.ToInt32(H_ALL, 16)                                                                            'データベース登録の全曲数
                        DB_BGM曲数_INT_一括 = Convert.ToInt32(H_BGM, 16)                                                                            'データベース登録のBGM曲数
                        DB_SE曲数_INT_一括 = Convert.ToInt32(H_SE, 16)                                                                              'データベース登録のSE曲数

                        Select Case H_PCM
                            Case "B"
                                PCM_語尾_一括 = "PCM B"
                            Case "S"
                                PCM_語尾_一括 = "PCM S"
                            Case "V"
                                PCM_語尾_一括 = "PCM V"
                            Case "B/S"
                                PCM_語尾_一括 = "PCM BS"
                            Case "B/V"
                                PCM_語尾_一括 = "PCM BV"
                            Case "S/V"
                                PCM_語尾_一括 = "PCM SV"
                            Case Else
                                PCM_語尾_一括 = ""
                        End Select

                        'スーパーマリオログ
                        Dim F_NO As Integer = 1
                        ' F_NO is the row number expected next. L_NO2 and L_NO3 are the next free
                        ' positions in COM_一括 and PACH_一括, so commands and patches from all the
                        ' rows accumulate in table order.
                        Dim L_NO2 As Integer
                        Dim L_NO3 As Integer
                        L_NO2 = 0
                        L_NO3 = 0

                        While True
                            ' An empty number becomes 0. Since F_NO starts at 1, the comparison
                            ' below fails and the run of numbered rows ends.
                            If H_NO = "" Then
                                H_NO = 0
                            End If
                            ' Compares the Integer F_NO with the column text converted to a
                            ' number. A first row numbered other than 1 ends the loop at once,
                            ' leaving COM_一括 and PACH_一括 as their single empty elements.
                            If F_NO = H_NO Then                                                                                                     'スーパーマリオ用の分割数の照合
                                Dim LL As Integer
                                LL = H_COM.Length
                                Dim SIBOU As Integer = 0
                                ' An empty command column adds nothing, but the row still counts
                                ' as the next number in the sequence.
                                If H_COM.Length = 0 Then
                                Else
                                    For i = 0 To LL - 3
                                        If H_COM.Substring(i, 3) = " C " OrElse H_COM.Substring(i, 3) = "　C　" OrElse H_COM.Substring(i, 3) = "　C " OrElse H_COM.Substring(i, 3) = " C　" OrElse
                                           H_COM.Substring(i, 3) = " X " OrElse H_COM.Substring(i, 3) = "　X　" OrElse H_COM.Substring(i, 3) = "　X " OrElse
                                           H_COM.Substring(i, 3) = " X　" Then
                                            ' Unlike the single-row case, each command is appended
                                            ' after those from earlier rows of the same title.
                                            ReDim Preserve COM_一括(L_NO2)
                                            COM_一括(L_NO2) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 1))
                                            L_NO2 = L_NO2 + 1
                                            SIBOU = i + 1
                                        End If
                                        If LL - 3 = i Then
                                            ReDim Preserve COM_一括(L_NO2)
                                            COM_一括(L_NO2) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 3))
                                            L_NO2 = L_NO2 + 1
                                        End If
                                    Next
                                End If

                                If Not H_PACH = "" Then
                                    ' Each row adds at most one patch. The first one found
                                    ' replaces the empty element created above.
                                    ReDim Preserve PACH_一括(L_NO3)
                                    PACH_一括(L_NO3) = H_PACH
                                    L_NO3 = L_NO3 + 1
                                End If

                                F_NO = F_NO + 1                                                                                                     '行の追加

                                ' The next row is read here so its number can be tested against
                                ' F_NO. Its CRC and column 1 are not checked, so row order in the
                                ' table decides which rows belong to the title.
                                LINE_STR = SR.ReadLine()                                                                                            '次の行の字送り
                                ' Reaching the end of the table after a numbered row still counts
                                ' as a match; the flags set above stay set.
                                If IsNothing(LINE_STR) Then                                                                                         'エンドオブリダーダー
                                    SR.Close()
                                    Exit Sub
                                End If
                                Dim BD_A1() As String
                                BD_A1 = LINE_STR.Split(vbTab)
                                H_NUM = BD_A1(0)
                                H_ID = BD_A1(1)
                                H_CRC = BD_A1(2)
                                H_CRC_G = BD_A1(3)
                                H_CRC_E = BD_A1(4)
                                H_CRC_G2 = BD_A1(5)
                                H_NAME = BD_A1(6)
                                H_DATE = BD_A1(7)
                                H_MAKER = BD_A1(8)
                                H_PCM = BD_A1(9)
                                H_FILE = BD_A1(10)
                                H_ORI2 = BD_A1(11)
                                H_NAME0 = BD_A1(12)
                                H_NO = BD_A1(13)
                                H_ALL = BD_A1(14)
                                H_BGM = BD_A1(15)
                                H_SE = BD_A1(16)
                                H_VER = BD_A1(17)
                                H_SONG = BD_A1(18)
                                H_START = BD_A1(19)
                                H_LOAD = BD_A1(20)
                                H_INIT = BD_A1(21)
                                H_PLAY = BD_A1(22)
                                H_STACK = BD_A1(23)
                                H_TIMERM = BD_A1(24)
                                H_TIMERC = BD_A1(25)
                                H_GBSSIZE = BD_A1(26)
                                H_SOUADD = BD_A1(27)
                                H_COM = BD_A1(28)
                                H_PACH = BD_A1(29)
                            Else
                                ' The first row whose number breaks the sequence ends the lookup
                                ' as a match; that row itself contributes nothing.
                                SR.Close()
                                Exit Sub
                            End If
                        End While

                    End If
                End If
            End If

            ' The loop advances here only after a row that did not match; a matching row never
            ' returns to this line.
            LINE_STR = SR.ReadLine()

        End While

        ' Reaching the end of the table without a match clears DB一致_一括 and marks the file for the
        ' mismatch list.
        SR.Close()
        'データベース不一致はいっている
        DB一致_一括 = False
        作成NG_一括 = True
    End Sub
    '-------------------------------------------------------------------------------
    ' 一括作成 スーパーマリオデータベース場所初期化
    '-------------------------------------------------------------------------------
    Public Sub 配列初期化_SP()
        ' Every split array has 20 slots (0 to 分割上限_SP一括), so one title can have at most 20 split
        ' files. Re-creating the arrays also sets the command and patch counts back to 0, which
        ' the increments in データベース_GBS_SP一括 rely on.
        ReDim H_VER_03_STR_SP一括(分割上限_SP一括)
        ReDim H_SONG_04_STR_SP一括(分割上限_SP一括)
        ReDim H_STRAT_05_STR_SP一括(分割上限_SP一括)
        ReDim H_LOAD_0607_STR_SP一括(分割上限_SP一括)
        ReDim H_INIT_0809_STR_SP一括(分割上限_SP一括)
        ReDim H_PLAY_0A0B_STR_SP一括(分割上限_SP一括)
        ReDim H_STAC_0C0D_STR_SP一括(分割上限_SP一括)
        ReDim H_TIME_M_0E_STR_SP一括(分割上限_SP一括)
        ReDim H_TIME_C_0F_STR_SP一括(分割上限_SP一括)
        ReDim H_TITLE_STR_SP一括(分割上限_SP一括)
        ReDim H_ARTIST_STR_SP一括(分割上限_SP一括)
        ReDim H_COPYRIGHT_STR_SP一括(分割上限_SP一括)
        ReDim SOUND_ADD_STR_SP一括(分割上限_SP一括)
        ReDim GBS_SIZE_STR_SP一括(分割上限_SP一括)
        ReDim ファイル名_STR_SP一括(分割上限_SP一括)
        ReDim DB_ALL曲数_INT_SP一括(分割上限_SP一括)
        ReDim DB_BGM曲数_INT_SP一括(分割上限_SP一括)
        ReDim DB_SE曲数_INT_SP一括(分割上限_SP一括)
        ReDim COM_SP一括(分割上限_SP一括, コマンド上限_SP一括)
        ReDim COM数_SP一括(分割上限_SP一括)
        ReDim PACH_SP一括(分割上限_SP一括, コマンド上限_SP一括)
        ReDim PACH数_SP一括(分割上限_SP一括)
        ' Re-created string slots start as Nothing. The naming step compares the PCM slot with "",
        ' and Nothing compares equal to "", so an unfilled slot adds no suffix.
        ReDim PCM_語尾_SP一括(分割上限_SP一括)

    End Sub
    '-------------------------------------------------------------------------------
    ' 一括作成 データベースからデータを拾ってくる(スーパーマリオブラザーズ専用)
    '-------------------------------------------------------------------------------
    Public Sub データベース_GBS_SP一括()
        'データベースから該当CRCリストを拾う
        Dim SR As New StringReader(My.Resources.GBgbs2_op)
        ' Reads the embedded split table. The caller invokes this only after the main lookup has
        ' matched and flagged the title as split, so CRC_一括 still holds the current ROM's
        ' checksum.
        Dim LINE_STR As String = SR.ReadLine()

        配列初期化_SP()

        While Not IsNothing(LINE_STR)
            Dim BD_A() As String
            Dim H_ID As String
            Dim H_CRC As String
            Dim H_CRC_G As String
            Dim H_CRC_E As String
            Dim H_CRC_G2 As String
            Dim H_NUM As String
            Dim H_NO As String
            Dim H_NAME0 As String
            Dim H_NAME As String
            Dim H_ARTIST As String
            Dim H_DATE As String
            Dim H_PCM As String
            Dim H_MAKER As String
            Dim H_FILE As String
            Dim H_ALL As String
            Dim H_BGM As String
            Dim H_SE As String
            Dim H_VER As String
            Dim H_SONG As String
            Dim H_START As String
            Dim H_LOAD As String
            Dim H_INIT As String
            Dim H_PLAY As String
            Dim H_STACK As String
            Dim H_TIMERM As String
            Dim H_TIMERC As String
            Dim H_GBSSIZE As String
            Dim H_SOUADD As String
            Dim H_COM As String
            Dim H_PACH As String

            ' The split table uses a different column order from the main table. CRCs are in
            ' columns 1-4, the file count is in 6, and the sound address (26) and size (27) are
            ' swapped compared with the main table. Copying a column index between the two readers
            ' would swap size and address.
            BD_A = LINE_STR.Split(vbTab)
            H_ID = BD_A(0)
            H_CRC = BD_A(1)
            H_CRC_G = BD_A(2)
            H_CRC_E = BD_A(3)
            H_CRC_G2 = BD_A(4)
            H_NUM = BD_A(5)
            H_FILE = BD_A(6)
            H_NAME0 = BD_A(7)
            H_NAME = BD_A(8)
            H_ARTIST = BD_A(9)
            H_DATE = BD_A(10)
            H_MAKER = BD_A(11)
            H_NO = BD_A(12)
            H_PCM = BD_A(13)
            H_ALL = BD_A(14)
            H_BGM = BD_A(15)
            H_SE = BD_A(16)
            H_VER = BD_A(17)
            H_SONG = BD_A(18)
            H_START = BD_A(19)
            H_LOAD = BD_A(20)
            H_INIT = BD_A(21)
            H_PLAY = BD_A(22)
            H_STACK = BD_A(23)
            H_TIMERM = BD_A(24)
            H_TIMERC = BD_A(25)
            H_SOUADD = BD_A(26)
            H_GBSSIZE = BD_A(27)
            H_COM = BD_A(28)
            H_PACH = BD_A(29)

            ' The first row whose CRC matches starts the title. With a file count of 1 or more the
            ' method ends inside the loop below, so a later row with the same CRC is not used.
            If H_CRC = CRC_一括 OrElse H_CRC_G = CRC_一括 OrElse H_CRC_E = CRC_一括 OrElse H_CRC_G2 = CRC_一括 Then                                  'データベース照合
                DB一致_SP一括 = True                                                                                                                            'データベースにつながるかフラグの表示
                ' Column 6 gives how many split files to make, with "-" meaning one. The text is
                ' converted to Integer on assignment, so "3" gives slots 0 to 2.
                If H_FILE = "-" Then
                    ファイル数_INT_SP一括 = 1
                Else
                    ファイル数_INT_SP一括 = H_FILE                                                                                                             'スーパーマリオで必要な作成ファイル数の取得
                End If
                ' Each pass fills slot F1_Counter from the current row. A row with "-" or nothing
                ' in column 12 describes one split file by itself; a numbered row starts a run of
                ' rows whose commands and patches are pooled into the same slot.
                For F1_Counter = 0 To ファイル数_INT_SP一括 - 1
                    'スーパーマリオ文字がない場合
                    If H_NO = "-" OrElse H_NO = "" Then
                        'ヘッダー情報の取得
                        H_VER_03_STR_SP一括(F1_Counter) = H_VER
                        ' Header values are copied into slot F1_Counter as text. Of this row's
                        ' fields, only the three counts are parsed here.
                        H_SONG_04_STR_SP一括(F1_Counter) = H_SONG
                        H_STRAT_05_STR_SP一括(F1_Counter) = H_START
                        H_LOAD_0607_STR_SP一括(F1_Counter) = H_LOAD
                        H_INIT_0809_STR_SP一括(F1_Counter) = H_INIT
                        H_PLAY_0A0B_STR_SP一括(F1_Counter) = H_PLAY
                        H_STAC_0C0D_STR_SP一括(F1_Counter) = H_STACK
                        H_TIME_M_0E_STR_SP一括(F1_Counter) = H_TIMERM
                        H_TIME_C_0F_STR_SP一括(F1_Counter) = H_TIMERC

                        ' The header title comes from column 8, while the file-name base below
                        ' comes from column 7.
                        H_TITLE_STR_SP一括(F1_Counter) = H_NAME

                        H_ARTIST_STR_SP一括(F1_Counter) = H_ARTIST

                        'コピーライト名の各種確定
                        If RadioButton_コピーライト1.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = H_DATE
                        ElseIf RadioButton_コピーライト2.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = H_DATE.Substring(0, 4)
                        ElseIf RadioButton_コピーライト3.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = "(C) " & H_DATE
                        ElseIf RadioButton_コピーライト4.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = "(C) " & H_DATE.Substring(0, 4)
                        End If
                        H_COPYRIGHT_STR_SP一括(F1_Counter) = H_COPYRIGHT_STR_SP一括(F1_Counter) & " " & H_MAKER

                        ファイル名_STR_SP一括(F1_Counter) = H_NAME0                                                                               'ファイル名の初期化

                        ' Address and size stay as hexadecimal text here; ヘッダ_SP_OP and the click
                        ' handler parse them when the file is built.
                        SOUND_ADD_STR_SP一括(F1_Counter) = H_SOUADD
                        GBS_SIZE_STR_SP一括(F1_Counter) = H_GBSSIZE

                        ' Counts are hexadecimal, so "0C" is 12.
                        DB_ALL曲数_INT_SP一括(F1_Counter) = Convert.ToInt32(H_ALL, 16)                                                             'データベース登録の全曲数
                        DB_BGM曲数_INT_SP一括(F1_Counter) = Convert.ToInt32(H_BGM, 16)                                                             'データベース登録のBGM曲数
                        DB_SE曲数_INT_SP一括(F1_Counter) = Convert.ToInt32(H_SE, 16)                                                               'データベース登録のSE曲数

                        Select Case H_PCM
                            Case "B"
                                PCM_語尾_SP一括(F1_Counter) = "PCM B"
                            Case "S"
                                PCM_語尾_SP一括(F1_Counter) = "PCM S"
                            Case "V"
                                PCM_語尾_SP一括(F1_Counter) = "PCM V"
                            Case "BS"
                                PCM_語尾_SP一括(F1_Counter) = "PCM BS"
                            Case "BV"
                                PCM_語尾_SP一括(F1_Counter) = "PCM BV"
                            Case "SV"
                                PCM_語尾_SP一括(F1_Counter) = "PCM SV"
                            Case Else
                                PCM_語尾_SP一括(F1_Counter) = ""
                        End Select

                        ' Sets the patch count to 1 directly over the 0 left by 配列初期化_SP. A "-"
                        ' stored here is later read by the builder as no patch.
                        If Not H_PACH = "" Then
                            PACH_SP一括(F1_Counter, 0) = H_PACH
                            PACH数_SP一括(F1_Counter) = 1
                        End If
                        Dim LL As Integer
                        LL = H_COM.Length
                        Dim SIBOU As Integer = 0
                        Dim A As Integer = 0
                        ' Same command cutting as in データベース_GBS_一括, but into row F1_Counter of
                        ' COM_SP一括. The count is written only at the last window, as A + 1, so a
                        ' column shorter than 3 characters leaves it at 0 and no command runs.
                        For i = 0 To LL - 3
                            If H_COM.Substring(i, 3) = " C " OrElse H_COM.Substring(i, 3) = "　C　" OrElse H_COM.Substring(i, 3) = "　C " OrElse H_COM.Substring(i, 3) = " C　" OrElse
                               H_COM.Substring(i, 3) = " X " OrElse H_COM.Substring(i, 3) = "　X　" OrElse H_COM.Substring(i, 3) = "　X " OrElse
                               H_COM.Substring(i, 3) = " X　" Then
                                COM_SP一括(F1_Counter, A) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 1))
                                A = A + 1
                                SIBOU = i + 1
                            End If
                            If LL - 3 = i Then
                                COM_SP一括(F1_Counter, A) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 3))
                                COM数_SP一括(F1_Counter) = A + 1
                            End If
                        Next
                        ' On the last slot the lookup is complete. Otherwise the next table row is
                        ' read and parsed to serve as the row for the next slot.
                        If ファイル数_INT_SP一括 - 1 = F1_Counter Then
                            SR.Close()
                            Exit Sub
                        Else
                            ' The following row is taken without a CRC check, so a title's split
                            ' rows must sit directly after its first row.
                            LINE_STR = SR.ReadLine()                                                                                            '次の行の字送り

                            Dim BD_A1() As String
                            BD_A1 = LINE_STR.Split(vbTab)
                            H_ID = BD_A1(0)
                            H_CRC = BD_A1(1)
                            H_CRC_G = BD_A1(2)
                            H_CRC_E = BD_A1(3)
                            H_CRC_G2 = BD_A1(4)
                            H_NUM = BD_A1(5)
                            H_FILE = BD_A1(6)
                            H_NAME0 = BD_A1(7)
                            H_NAME = BD_A1(8)
                            H_ARTIST = BD_A1(9)
                            H_DATE = BD_A1(10)
                            H_MAKER = BD_A1(11)
                            H_NO = BD_A1(12)
                            H_PCM = BD_A1(13)
                            H_ALL = BD_A1(14)
                            H_BGM = BD_A1(15)
                            H_SE = BD_A1(16)
                            H_VER = BD_A1(17)
                            H_SONG = BD_A1(18)
                            H_START = BD_A1(19)
                            H_LOAD = BD_A1(20)
                            H_INIT = BD_A1(21)
                            H_PLAY = BD_A1(22)
                            H_STACK = BD_A1(23)
                            H_TIMERM = BD_A1(24)
                            H_TIMERC = BD_A1(25)
                            H_SOUADD = BD_A1(26)
                            H_GBSSIZE = BD_A1(27)
                            H_COM = BD_A1(28)
                            H_PACH = BD_A1(29)
                        End If

                        'スーパーマリオ文字がある場合
                    Else
                        'ヘッダー情報の取得
                        H_VER_03_STR_SP一括(F1_Counter) = H_VER
                        ' Numbered case: this first row fills the slot's header fields as above,
                        ' then the loop below gathers commands and patches from it and from the
                        ' rows numbered after it.
                        H_SONG_04_STR_SP一括(F1_Counter) = H_SONG
                        H_STRAT_05_STR_SP一括(F1_Counter) = H_START
                        H_LOAD_0607_STR_SP一括(F1_Counter) = H_LOAD
                        H_INIT_0809_STR_SP一括(F1_Counter) = H_INIT
                        H_PLAY_0A0B_STR_SP一括(F1_Counter) = H_PLAY
                        H_STAC_0C0D_STR_SP一括(F1_Counter) = H_STACK
                        H_TIME_M_0E_STR_SP一括(F1_Counter) = H_TIMERM
                        H_TIME_C_0F_STR_SP一括(F1_Counter) = H_TIMERC

                        H_TITLE_STR_SP一括(F1_Counter) = H_NAME

                        H_ARTIST_STR_SP一括(F1_Counter) = H_ARTIST

                        'コピーライト名の各種確定
                        If RadioButton_コピーライト1.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = H_DATE
                        ElseIf RadioButton_コピーライト2.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = H_DATE.Substring(0, 4)
                        ElseIf RadioButton_コピーライト3.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = "(C) " & H_DATE
                        ElseIf RadioButton_コピーライト4.Checked = True Then
                            H_COPYRIGHT_STR_SP一括(F1_Counter) = "(C) " & H_DATE.Substring(0, 4)
                        End If
                        H_COPYRIGHT_STR_SP一括(F1_Counter) = H_COPYRIGHT_STR_SP一括(F1_Counter) & " " & H_MAKER

                        ファイル名_STR_SP一括(F1_Counter) = H_NAME0
                        SOUND_ADD_STR_SP一括(F1_Counter) = H_SOUADD
                        GBS_SIZE_STR_SP一括(F1_Counter) = H_GBSSIZE

                        DB_ALL曲数_INT_SP一括(F1_Counter) = Convert.ToInt32(H_ALL, 16)                                                             'データベース登録の全曲数
                        DB_BGM曲数_INT_SP一括(F1_Counter) = Convert.ToInt32(H_BGM, 16)                                                             'データベース登録のBGM曲数
                        DB_SE曲数_INT_SP一括(F1_Counter) = Convert.ToInt32(H_SE, 16)                                                               'データベース登録のSE曲数
                        Select Case H_PCM
                            Case "B"
                                PCM_語尾_SP一括(F1_Counter) = "PCM B"
                            Case "S"
                                PCM_語尾_SP一括(F1_Counter) = "PCM S"
                            Case "V"
                                PCM_語尾_SP一括(F1_Counter) = "PCM V"
                            Case "BS"
                                PCM_語尾_SP一括(F1_Counter) = "PCM BS"
                            Case "BV"
                                PCM_語尾_SP一括(F1_Counter) = "PCM BV"
                            Case "SV"
                                PCM_語尾_SP一括(F1_Counter) = "PCM SV"
                            Case Else
                                PCM_語尾_SP一括(F1_Counter) = ""
                        End Select
                        'スーパーマリオログ
                        Dim F_NO As Integer = 1
                        ' Counters restart for each slot. F_NO is the row number expected next;
                        ' L_NO2 and L_NO3 are the next free command and patch positions in row
                        ' F1_Counter.
                        Dim L_NO2 As Integer
                        Dim L_NO3 As Integer
                        L_NO2 = 0
                        L_NO3 = 0

                        While True
                            ' A "-" or empty number becomes 0, which cannot equal F_NO, so an
                            ' unnumbered row ends the run.
                            If H_NO = "-" OrElse H_NO = "" Then
                                H_NO = 0
                            End If

                            ' Numbering restarts at 1 for each slot, so the rows of a new slot
                            ' read 1, 2, 3 again.
                            If F_NO = H_NO Then                                                                                                     'スーパーマリオ用の分割数の照合
                                Dim LL As Integer
                                LL = H_COM.Length
                                Dim SIBOU As Integer = 0
                                If H_COM.Length = 0 Then
                                Else
                                    For i = 0 To LL - 3
                                        If H_COM.Substring(i, 3) = " C " OrElse H_COM.Substring(i, 3) = "　C　" OrElse H_COM.Substring(i, 3) = "　C " OrElse H_COM.Substring(i, 3) = " C　" OrElse
                                           H_COM.Substring(i, 3) = " X " OrElse H_COM.Substring(i, 3) = "　X　" OrElse H_COM.Substring(i, 3) = "　X " OrElse
                                           H_COM.Substring(i, 3) = " X　" Then
                                            ' L_NO2 and COM数_SP一括 grow together, so the count
                                            ' always matches the filled entries. The second
                                            ' dimension allows at most 21 commands per file
                                            ' (indices 0 to コマンド上限_SP一括).
                                            COM_SP一括(F1_Counter, L_NO2) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 1))
                                            L_NO2 = L_NO2 + 1
                                            SIBOU = i + 1
                                            COM数_SP一括(F1_Counter) = COM数_SP一括(F1_Counter) + 1
                                        End If
                                        If LL - 3 = i Then
                                            COM_SP一括(F1_Counter, L_NO2) = Trim(H_COM.Substring(SIBOU, i - SIBOU + 3))
                                            L_NO2 = L_NO2 + 1
                                            COM数_SP一括(F1_Counter) = COM数_SP一括(F1_Counter) + 1
                                        End If
                                    Next
                                End If

                                ' Each numbered row adds at most one patch. Positions run up to
                                ' コマンド上限_SP一括, so one slot holds at most 21 patches.
                                If Not H_PACH = "" Then
                                    PACH_SP一括(F1_Counter, L_NO3) = H_PACH
                                    L_NO3 = L_NO3 + 1
                                    ' The count grows together with L_NO3, so PACH数_SP一括 always
                                    ' matches the filled positions of the slot.
                                    PACH数_SP一括(F1_Counter) = PACH数_SP一括(F1_Counter) + 1

                                End If

                                F_NO = F_NO + 1                                                                                                     '行の追加

                                ' The next row is read and parsed here so the loop can test its
                                ' number. Reaching the end of the table ends the lookup with the
                                ' match kept.
                                LINE_STR = SR.ReadLine()                                                                                            '次の行の字送り
                                If IsNothing(LINE_STR) Then                                                                                         'エンドオブリダーダー
                                    SR.Close()
                                    Exit Sub
                                End If
                                Dim BD_A1() As String
                                BD_A1 = LINE_STR.Split(vbTab)
                                H_ID = BD_A1(0)
                                H_CRC = BD_A1(1)
                                H_CRC_G = BD_A1(2)
                                H_CRC_E = BD_A1(3)
                                H_CRC_G2 = BD_A1(4)
                                H_NUM = BD_A1(5)
                                H_FILE = BD_A1(6)
                                H_NAME0 = BD_A1(7)
                                H_NAME = BD_A1(8)
                                H_ARTIST = BD_A1(9)
                                H_DATE = BD_A1(10)
                                H_MAKER = BD_A1(11)
                                H_NO = BD_A1(12)
                                H_PCM = BD_A1(13)
                                H_ALL = BD_A1(14)
                                H_BGM = BD_A1(15)
                                H_SE = BD_A1(16)
                                H_VER = BD_A1(17)
                                H_SONG = BD_A1(18)
                                H_START = BD_A1(19)
                                H_LOAD = BD_A1(20)
                                H_INIT = BD_A1(21)
                                H_PLAY = BD_A1(22)
                                H_STACK = BD_A1(23)
                                H_TIMERM = BD_A1(24)
                                H_TIMERC = BD_A1(25)
                                H_SOUADD = BD_A1(26)
                                H_GBSSIZE = BD_A1(27)
                                H_COM = BD_A1(28)
                                H_PACH = BD_A1(29)
                            Else
                                '次の分割ファイルに進む
                                If ファイル数_INT_SP一括 >= 2 Then
                                    ' A break in the numbering finishes slot F1_Counter. If slots
                                    ' remain, Exit While returns to the For loop with the breaking
                                    ' row already loaded, and that row becomes the first row of
                                    ' the next slot.
                                    If ファイル数_INT_SP一括 - 1 = F1_Counter Then
                                        SR.Close()
                                        Exit Sub
                                    End If
                                    Exit While
                                Else
                                    ' With a single split file, the first break in the numbering
                                    ' ends the lookup.
                                    SR.Close()
                                    Exit Sub
                                End If
                            End If
                        End While
                    End If
                Next
            End If

            ' Moves on only after a row whose CRC did not match.
            LINE_STR = SR.ReadLine()
        End While
        ' No row matched, so the flag is cleared and the caller writes no split files for this
        ' ROM.
        DB一致_SP一括 = False

        SR.Close()

    End Sub
    '-------------------------------------------------------------------------------
    ' COM_PACH_HEAD　一括コマンド・パッチ実行
    '-------------------------------------------------------------------------------
    Public Sub COM_PACH_HEAD()
        ' Builds the main file in a fixed order. Commands fill GBS_CREAT_FILE_一括 using the ROM,
        ' patches then change it, and the header comes last, so its bytes take precedence over
        ' anything earlier steps put at the same offsets.
        Dim PACH_LENGTH As Integer
        ' Every element is passed on, including the single empty element left when no command text
        ' was found.
        For i As Integer = 0 To COM_一括.Length - 1
            コマンド実行(COM_一括(i), GBS_CREAT_FILE_一括, ROMFILE_一括)                                                              'コマンド実行
        Next
        PACH_LENGTH = PACH_一括.Length
        ' Only element 0 is tested. An empty first element means no patch at all; otherwise every
        ' element is applied in order.
        If Not PACH_一括(0) = "" Then
            For i As Integer = 0 To PACH_LENGTH - 1
                パッチ実行(PACH_一括(i), GBS_CREAT_FILE_一括)                                                                         'パッチ実行
            Next
        End If
        GBSヘッダ作成_一括()                                                                                                         'ヘッダー追加
    End Sub
    '-------------------------------------------------------------------------------
    ' GBSヘッダ作成_一括() 一括作成のヘッダー作成
    '-------------------------------------------------------------------------------
    Private Sub GBSヘッダ作成_一括()
        ' Bytes 0 to 2 are the ASCII letters "GBS".
        GBS_CREAT_FILE_一括(0) = &H47
        GBS_CREAT_FILE_一括(1) = &H42
        GBS_CREAT_FILE_一括(2) = &H53
        ' Song fixes the index into the two-slot header arrays at 0.
        Dim Song As Integer = 0

        ' The song count in byte 4 follows the ALL/BGM choice. 総曲数_一括 is set here and is read
        ' later by the [曲数] filename suffix in Button_一括変換_Click.
        Dim H4 As Integer
        If RadioButton_ALL.Checked = True Then
            H4 = DB_ALL曲数_INT_一括
            総曲数_一括 = DB_ALL曲数_INT_一括
        ElseIf RadioButton_BGM.Checked = True Then
            ' A title with no BGM is made as SE only (see the BGM option label).
            H4 = If(DB_BGM曲数_INT_一括 = 0, DB_SE曲数_INT_一括, DB_BGM曲数_INT_一括)
            総曲数_一括 = H4
        End If
        ' Each value is read through ST2_INT1 with a length of 2. Two-byte fields pass start 2 for
        ' the lower offset and start 0 for the next offset, so the later characters of the table
        ' text fill the earlier byte.
        GBS_CREAT_FILE_一括(3) = ST2_INT1(H_VER_03_STR_一括(Song), 0, 2)                                         'ヘッダー(VER番地)
        ' Assigning an Integer to a Byte element is range-checked, so a count above 255 raises an
        ' OverflowException.
        GBS_CREAT_FILE_一括(4) = H4                                                                       'ヘッダー(曲数)
        GBS_CREAT_FILE_一括(5) = ST2_INT1(H_STRAT_05_STR_一括(Song), 0, 2)                                       'ヘッダー(開始曲)
        GBS_CREAT_FILE_一括(6) = ST2_INT1(H_LOAD_0607_STR_一括(Song), 2, 2)                                      'ヘッダー(Load)
        GBS_CREAT_FILE_一括(7) = ST2_INT1(H_LOAD_0607_STR_一括(Song), 0, 2)                                      'ヘッダー(Load)
        GBS_CREAT_FILE_一括(8) = ST2_INT1(H_INIT_0809_STR_一括(Song), 2, 2)                                      'ヘッダー(Init)
        GBS_CREAT_FILE_一括(9) = ST2_INT1(H_INIT_0809_STR_一括(Song), 0, 2)                                      'ヘッダー(Init)
        GBS_CREAT_FILE_一括(10) = ST2_INT1(H_PLAY_0A0B_STR_一括(Song), 2, 2)                                     'ヘッダー(Play)
        GBS_CREAT_FILE_一括(11) = ST2_INT1(H_PLAY_0A0B_STR_一括(Song), 0, 2)                                     'ヘッダー(Play)
        GBS_CREAT_FILE_一括(12) = ST2_INT1(H_STAC_0C0D_STR_一括(Song), 2, 2)                                     'ヘッダー(Stack)
        GBS_CREAT_FILE_一括(13) = ST2_INT1(H_STAC_0C0D_STR_一括(Song), 0, 2)                                     'ヘッダー(Stack)
        GBS_CREAT_FILE_一括(14) = ST2_INT1(H_TIME_M_0E_STR_一括(Song), 0, 2)                                     'ヘッダー(TMA)
        GBS_CREAT_FILE_一括(15) = ST2_INT1(H_TIME_C_0F_STR_一括(Song), 0, 2)                                     'ヘッダー(TMC)


        Dim SONG_HEADER As Integer
        ' ソングヘッダ receives the load, init and sound address values and returns the offset of the
        ' SNG block. The block's seven bytes, ASCII "SNG" then four data bytes, must fit inside
        ' the buffer.
        SONG_HEADER = ソングヘッダ(H_LOAD_0607_STR_一括(Song), H_INIT_0809_STR_一括(Song), SOUND_ADDR_一括(Song))
        GBS_CREAT_FILE_一括(SONG_HEADER + 0) = &H53
        GBS_CREAT_FILE_一括(SONG_HEADER + 1) = &H4E
        GBS_CREAT_FILE_一括(SONG_HEADER + 2) = &H47
        ' The sound address is stored high byte first: 0x01A2B3 gives 0x01, 0xA2, 0xB3 at offsets
        ' +3 to +5.
        GBS_CREAT_FILE_一括(SONG_HEADER + 3) = (SOUND_ADDR_一括(Song) >> &H10) And &HFF                          'ヘッダー(SNG)
        GBS_CREAT_FILE_一括(SONG_HEADER + 4) = (SOUND_ADDR_一括(Song) >> 8) And &HFF                             'ヘッダー(SNG)
        GBS_CREAT_FILE_一括(SONG_HEADER + 5) = SOUND_ADDR_一括(Song) And &HFF                                    'ヘッダー(SNG)
        ' This byte takes the full ALL count even in BGM mode, where header byte 4 holds the BGM
        ' or SE count instead.
        GBS_CREAT_FILE_一括(SONG_HEADER + 6) = DB_ALL曲数_INT_一括                                               'ヘッダー(ALL曲数)


        Dim TITLE_B() As Byte
        Dim TITLE_S As String
        TITLE_S = H_TITLE_STR_一括
        ' Text is encoded with code page 932 (Shift_JIS), and ReDim Preserve forces it to exactly
        ' 31 bytes, cutting longer text and padding shorter text with zeros. The title fills
        ' offsets 16 to 46.
        TITLE_B = System.Text.Encoding.GetEncoding(932).GetBytes(TITLE_S)                                        'タイトル
        ReDim Preserve TITLE_B(30)
        For i As Integer = 0 To TITLE_B.Length - 1
            GBS_CREAT_FILE_一括(16 + i) = TITLE_B(i)
        Next
        GBS_CREAT_FILE_一括(47) = &H20

        Dim ARTIST_B() As Byte
        Dim ARTIST_S As String                                                                                   'アーティスト
        ' Main files always use this fixed artist text. Split files take column 9 of the split
        ' table instead (ヘッダ_SP_OP).
        ARTIST_S = "<?>"
        ARTIST_B = System.Text.Encoding.GetEncoding(932).GetBytes(ARTIST_S)
        ReDim Preserve ARTIST_B(30)
        For i As Integer = 0 To ARTIST_B.Length - 1
            GBS_CREAT_FILE_一括(48 + i) = ARTIST_B(i)
        Next
        GBS_CREAT_FILE_一括(79) = &H20

        Dim Copyright_B() As Byte
        Dim Copyright_S As String                                                                               'コピーライト
        Copyright_S = H_COPYRIGHT_STR_一括
        Copyright_B = System.Text.Encoding.GetEncoding(932).GetBytes(Copyright_S)
        ReDim Preserve Copyright_B(30)
        For i As Integer = 0 To Copyright_B.Length - 1
            GBS_CREAT_FILE_一括(80 + i) = Copyright_B(i)
        Next
        GBS_CREAT_FILE_一括(111) = &H20
    End Sub

    '-------------------------------------------------------------------------------
    ' ヘッダー_SP_OP　ヘッダー新規作成(スーパーマリオのみ)
    '-------------------------------------------------------------------------------
    Public Sub ヘッダ_SP_OP(ByVal F_No As Integer)
        ' Writes the same layout as GBSヘッダ作成_一括 into 仮ファイル_SP一括, taking each value from slot F_No
        ' of the split arrays. Byte 4 always holds the slot's ALL count; here there is no ALL/BGM
        ' choice.
        Dim SONG_HEADER As Integer
        Dim SOUND_ADDR As Integer

        仮ファイル_SP一括(0) = &H47
        仮ファイル_SP一括(1) = &H42
        仮ファイル_SP一括(2) = &H53

        '一括作成用は数に応じた表記が必ず必要

        仮ファイル_SP一括(3) = ST2_INT1(H_VER_03_STR_SP一括(F_No), 0, 2)                                         'ヘッダー(VER番地)
        仮ファイル_SP一括(4) = DB_ALL曲数_INT_SP一括(F_No)                                                           'ヘッダー(曲数)
        仮ファイル_SP一括(5) = ST2_INT1(H_STRAT_05_STR_SP一括(F_No), 0, 2)                                       'ヘッダー(開始曲)
        仮ファイル_SP一括(6) = ST2_INT1(H_LOAD_0607_STR_SP一括(F_No), 2, 2)                                      'ヘッダー(Load)
        仮ファイル_SP一括(7) = ST2_INT1(H_LOAD_0607_STR_SP一括(F_No), 0, 2)                                      'ヘッダー(Load)
        仮ファイル_SP一括(8) = ST2_INT1(H_INIT_0809_STR_SP一括(F_No), 2, 2)                                      'ヘッダー(Init)
        仮ファイル_SP一括(9) = ST2_INT1(H_INIT_0809_STR_SP一括(F_No), 0, 2)                                      'ヘッダー(Init)
        仮ファイル_SP一括(10) = ST2_INT1(H_PLAY_0A0B_STR_SP一括(F_No), 2, 2)                                     'ヘッダー(Play)
        仮ファイル_SP一括(11) = ST2_INT1(H_PLAY_0A0B_STR_SP一括(F_No), 0, 2)                                     'ヘッダー(Play)
        仮ファイル_SP一括(12) = ST2_INT1(H_STAC_0C0D_STR_SP一括(F_No), 2, 2)                                     'ヘッダー(Stack)
        仮ファイル_SP一括(13) = ST2_INT1(H_STAC_0C0D_STR_SP一括(F_No), 0, 2)                                     'ヘッダー(Stack)
        仮ファイル_SP一括(14) = ST2_INT1(H_TIME_M_0E_STR_SP一括(F_No), 0, 2)                                     'ヘッダー(TMA)
        仮ファイル_SP一括(15) = ST2_INT1(H_TIME_C_0F_STR_SP一括(F_No), 0, 2)                                     'ヘッダー(TMC)

        ' SOUND_ADDRは16進数
        SOUND_ADDR = Convert.ToInt32(SOUND_ADD_STR_SP一括(F_No), 16)

        ' The split row's load and init values and the parsed sound address give the SNG block
        ' offset, which is filled as in the main header.
        SONG_HEADER = ソングヘッダ(H_LOAD_0607_STR_SP一括(F_No), H_INIT_0809_STR_SP一括(F_No), SOUND_ADDR)
        仮ファイル_SP一括(SONG_HEADER + 0) = &H53
        仮ファイル_SP一括(SONG_HEADER + 1) = &H4E
        仮ファイル_SP一括(SONG_HEADER + 2) = &H47
        仮ファイル_SP一括(SONG_HEADER + 3) = (SOUND_ADDR >> &H10) And &HFF                                       'ヘッダー(SNG)
        仮ファイル_SP一括(SONG_HEADER + 4) = (SOUND_ADDR >> 8) And &HFF                                          'ヘッダー(SNG)
        仮ファイル_SP一括(SONG_HEADER + 5) = SOUND_ADDR And &HFF                                                 'ヘッダー(SNG)
        仮ファイル_SP一括(SONG_HEADER + 6) = DB_ALL曲数_INT_SP一括(F_No)                                         'ヘッダー(ALL曲数)

        Dim TITLE_B() As Byte
        Dim TITLE_S As String
        TITLE_S = H_TITLE_STR_SP一括(F_No)
        TITLE_B = System.Text.Encoding.GetEncoding(932).GetBytes(TITLE_S)                                        'タイトル

        ReDim Preserve TITLE_B(30)
        For i As Integer = 0 To TITLE_B.Length - 1
            仮ファイル_SP一括(16 + i) = TITLE_B(i)
        Next
        仮ファイル_SP一括(47) = &H20

        'アーティスト
        Dim ARTIST_B() As Byte
        Dim ARTIST_S As String
        ' Unlike main files, split files carry the artist text from the split table's column 9.
        ARTIST_S = H_ARTIST_STR_SP一括(F_No)
        ARTIST_B = System.Text.Encoding.GetEncoding(932).GetBytes(ARTIST_S)
        ReDim Preserve ARTIST_B(30)
        For i As Integer = 0 To ARTIST_B.Length - 1
            仮ファイル_SP一括(48 + i) = ARTIST_B(i)
        Next
        仮ファイル_SP一括(79) = &H20

        'コピーライト
        Dim Copyright_B() As Byte
        Dim Copyright_S As String
        Copyright_S = H_COPYRIGHT_STR_SP一括(F_No)
        Copyright_B = System.Text.Encoding.GetEncoding(932).GetBytes(Copyright_S)

        ReDim Preserve Copyright_B(30)
        For i As Integer = 0 To Copyright_B.Length - 1
            仮ファイル_SP一括(80 + i) = Copyright_B(i)
        Next
        仮ファイル_SP一括(111) = &H20

    End Sub
    '-------------------------------------------------------------------------------
    ' LIST_MSG　リストにメッセージを表示する
    '-------------------------------------------------------------------------------
    Public Sub LIST_MSG(ByVal LISTV As ListView, ByVal MSG As String)
        ' Builds a one-column item from MSG and scrolls so the newest line stays visible; リストコピー
        ' later reads this first column back.
        Dim lvsData(0) As String
        lvsData(0) = MSG
        LISTV.Items.Add(New ListViewItem(lvsData))
        LISTV.EnsureVisible(LISTV.Items.Count - 1)
    End Sub
    '-------------------------------------------------------------------------------
    ' プログレスバー設定1
    '-------------------------------------------------------------------------------
    Public Sub プログレスバー設定1(ByVal 下限 As Integer, ByVal 上限 As Integer)
        ' Value is set to 0 before the limits change, so it stays inside the new range. With no
        ' files, Maximum is 0 and the bar stays empty.
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 下限
        ProgressBar1.Maximum = 上限
    End Sub
    '-------------------------------------------------------------------------------
    ' プログレスバー設定2
    '-------------------------------------------------------------------------------
    Public Sub プログレスバー設定2(ByVal 進捗量 As Integer)
        ' The loop calls this once per file with 1. PerformStep stops at Maximum, and DoEvents
        ' repaints the bar and handles pending input.
        ProgressBar1.Step = 進捗量
        ProgressBar1.PerformStep()
        Application.DoEvents()
    End Sub
    '-------------------------------------------------------------------------------
    ' プログレスバー設定3
    '-------------------------------------------------------------------------------
    Public Sub プログレスバー設定3()
        ' Empties the bar after the loop ends, before the summary is written.
        ProgressBar1.Value = 0
    End Sub
    '-------------------------------------------------------------------------------
    ' パーセント
    '-------------------------------------------------------------------------------
    Public Function パーセント(ByVal 進歩 As Integer, ByVal 上限 As Integer) As Integer
        ' The / operator on Integers gives a Double, so 1 of 8 is 12.5, which rounds away from
        ' zero to 13. A 上限 of 0 gives a non-finite quotient that CInt cannot convert.
        Return CInt(Math.Round(100 * (進歩 / 上限), MidpointRounding.AwayFromZero))
    End Function

    ''' <summary>
    ''' The number picks the heading in リストコピー: 1 for the log (none), 2 for the mismatch list, 3 for
    ''' the duplicates list.
    ''' </summary>
    Private Sub ログコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ログコピーToolStripMenuItem.Click
        リストコピー(ListView_ログ, 1)
    End Sub

    Private Sub コピークリップボードToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コピークリップボードToolStripMenuItem.Click
        リストコピー(ListView_DB不一致, 2)
    End Sub

    Private Sub コピークリップボードToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles コピークリップボードToolStripMenuItem1.Click
        リストコピー(ListView_重複, 3)
    End Sub
    '-------------------------------------------------------------------------------
    ' リストコピー　リストをコピー
    '-------------------------------------------------------------------------------
    Public Sub リストコピー(ByVal listV As ListView, ByVal L_No As Integer)
        ' An empty list leaves the clipboard as it is. Otherwise each item adds a line break, so
        ' SetText never receives an empty string.
        If Not listV.Items.Count = 0 Then
            Dim liststring As String = ""
            If L_No = 2 Then
                liststring = "データベース不一致ファイル" & vbCrLf & vbCrLf
            ElseIf L_No = 3 Then
                liststring = "重複ファイル" & vbCrLf & vbCrLf
            Else
                liststring = ""
            End If
            ' Lines keep the list order, including placeholder lines such as the no-duplicates
            ' message.
            For Each item As ListViewItem In listV.Items
                liststring = liststring & item.SubItems(0).Text & vbCrLf
            Next
            Clipboard.SetText(liststring)
        End If
    End Sub

    ''' <summary>
    ''' The [BGM] suffix in Button_一括変換_Click also requires RadioButton_BGM, so this box only
    ''' has an effect in BGM mode.
    ''' </summary>
    Private Sub RadioButton_BGM_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_BGM.CheckedChanged
        ' Disabling the box does not clear its Checked value, so the setting survives a switch to
        ' ALL and back.
        If RadioButton_BGM.Checked = True Then
            CheckBox_ファイル語尾_BGM.Enabled = True
        Else
            CheckBox_ファイル語尾_BGM.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Draws each item by hand, left-aligned and centred vertically. This handler only runs when
    ''' the combo box uses an owner-draw DrawMode.
    ''' </summary>
    Private Sub ComboBox_ファイル語尾_曲数_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ComboBox_ファイル語尾_曲数.DrawItem
        'Index が負の場合は、描画する項目はない（ただし、現在は負のインデックスは発生しない）
        If e.Index < 0 Then
            Exit Sub
        End If

        '背面の描画
        e.DrawBackground()

        '描画色の設定（フォントに使用する色を指定）
        Dim foreBrush As Brush = New SolidBrush(e.ForeColor)

        '描画内容の作成
        Dim sf As New StringFormat
        '左寄せ＆上下中央
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        '項目の描画
        e.Graphics.DrawString(ComboBox_ファイル語尾_曲数.Items(e.Index).ToString(), e.Font, foreBrush, e.Bounds, sf)
        ' The brush and the string format are created anew for each item drawn, so both are
        ' disposed here.
        foreBrush.Dispose()
        sf.Dispose()
        'フォーカス枠の描画
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' The example text matches the two suffix formats built in Button_一括変換_Click.
    ''' </summary>
    Private Sub ComboBox_ファイル語尾_曲数_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ファイル語尾_曲数.SelectedIndexChanged
        ' Also runs while the form loads, because the Load handler selects index 0.
        If ComboBox_ファイル語尾_曲数.SelectedIndex = 0 Then
            Label_語尾_曲数.Text = "(例：ファイル名 [曲数99])"
        Else
            Label_語尾_曲数.Text = "(例：ファイル名 [B50 S49])"
        End If
    End Sub
End Class
