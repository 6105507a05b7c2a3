Public Class 保存設定

    '保存設定表示
    Private Sub 保存設定_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'ファイル語尾コンボボックス
        Me.ComboBox_ファイル語尾_曲数.Items.Add("ALL数")
        ' The order of these items matters: index 0 stands for True and index 1 for False in
        ' ファイル語尾_曲数2_M, both on load and on OK.
        Me.ComboBox_ファイル語尾_曲数.Items.Add("BGM数/SE数")

        'GBS以外のフォルダ保存設定

        If My.Settings.保存フォルダ選択 = True Then
            '作成時にフォルダを選択する
            Me.RadioButton_ファルダ作成時.Checked = True
        Else
            'フォルダを指定する
            Me.RadioButton_フォルダ指定.Checked = True
        End If

        '保存フォルダ名
        Me.TextBox_フォルダ名.Text = My.Settings.保存フォルダ名

        'テキストボックスのカーソル位置を右端に移動
        Me.TextBox_フォルダ名.SelectionStart = Me.TextBox_フォルダ名.Text.Length

        'フォーカスをテキストボックスに移す
        Me.TextBox_フォルダ名.Focus()

        '選択されたテキストボックスをスクロール
        Me.TextBox_フォルダ名.ScrollToCaret()

        '作成ファイル名設定
        If My.Settings.ファイル名設定 = True Then
            'ROMファイル名と同じ
            Me.RadioButton_file.Checked = True
        Else
            'タイトル名と同じ
            Me.RadioButton_song.Checked = True
        End If

        'ファイル語尾にPCMを追加する
        If My.Settings.ファイル語尾_PCM_M = True Then
            ' Each of these three checkbox blocks copies a boolean setting straight into Checked,
            ' and the OK handler copies it back the same way.
            Me.CheckBox_ファイル語尾_PCM.Checked = True
        Else
            Me.CheckBox_ファイル語尾_PCM.Checked = False
        End If

        'ファイル語尾にBGMを追加する
        If My.Settings.ファイル語尾_BGM_M = True Then
            Me.CheckBox_ファイル語尾_BGM.Checked = True
        Else
            Me.CheckBox_ファイル語尾_BGM.Checked = False
        End If

        'ファイル名の語尾に曲数を追加する
        If My.Settings.ファイル語尾_曲数1_M = True Then
            Me.CheckBox_ファイル語尾_曲数.Checked = True
        Else
            Me.CheckBox_ファイル語尾_曲数.Checked = False
        End If

        '語尾に追加する曲数設定
        If My.Settings.ファイル語尾_曲数2_M = True Then
            'ALL数
            Me.ComboBox_ファイル語尾_曲数.SelectedIndex = 0
        Else
            'BGM数 / SE数
            Me.ComboBox_ファイル語尾_曲数.SelectedIndex = 1
        End If

        'GBSヘッダー設定 コピーライト 0:YYYY/MM/DD メーカー,1:YYYY メーカー,2:(C)YYYY/MM/DD メーカー,3:(C) YYYY メーカー"
        If My.Settings.コピーライト = 0 Then
            'YYYY/MM/DD メーカー
            Me.RadioButton_CR0.Checked = True
        ElseIf My.Settings.コピーライト = 1 Then
            'YYYY メーカー
            Me.RadioButton_CR1.Checked = True
        ElseIf My.Settings.コピーライト = 2 Then
            '(C)YYYY/MM/DD メーカー
            Me.RadioButton_CR2.Checked = True
        ElseIf My.Settings.コピーライト = 3 Then
            '(C) YYYY メーカー
            Me.RadioButton_CR3.Checked = True
        End If

    End Sub

    'OKボタンClick
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click

        'GBS以外のフォルダ保存設定

        If Me.RadioButton_ファルダ作成時.Checked = True Then
            '作成時にフォルダを選択する
            My.Settings.保存フォルダ選択 = True
        Else
            'フォルダを指定する
            My.Settings.保存フォルダ選択 = False
        End If

        '保存フォルダ名
        My.Settings.保存フォルダ名 = Me.TextBox_フォルダ名.Text

        'フォルダ指定の設定で、フォルダ名がない場合
        If Me.RadioButton_フォルダ指定.Checked = True AndAlso Me.TextBox_フォルダ名.Text = "" Then
            '作成時にフォルダを選択する
            My.Settings.保存フォルダ選択 = True
        End If

        '作成ファイル名設定
        If Me.RadioButton_file.Checked = True Then
            'ROMファイル名と同じ
            My.Settings.ファイル名設定 = True
        Else
            'タイトル名と同じ
            My.Settings.ファイル名設定 = False
        End If

        'ファイル語尾にPCMを追加する
        If Me.CheckBox_ファイル語尾_PCM.Checked = True Then
            My.Settings.ファイル語尾_PCM_M = True
        Else
            My.Settings.ファイル語尾_PCM_M = False
        End If

        'ファイル語尾にBGMを追加する
        If Me.CheckBox_ファイル語尾_BGM.Checked = True Then
            My.Settings.ファイル語尾_BGM_M = True
        Else
            My.Settings.ファイル語尾_BGM_M = False
        End If

        'ファイル名の語尾に曲数を追加する
        If Me.CheckBox_ファイル語尾_曲数.Checked = True Then
            My.Settings.ファイル語尾_曲数1_M = True
        Else
            My.Settings.ファイル語尾_曲数1_M = False
        End If

        '語尾に追加する曲数設定
        If Me.ComboBox_ファイル語尾_曲数.SelectedIndex = 0 Then
            ' Any index other than 0, including -1 when nothing is selected, stores False, so the
            ' next load selects index 1 (BGM/SE).
            My.Settings.ファイル語尾_曲数2_M = True
        Else
            My.Settings.ファイル語尾_曲数2_M = False
        End If

        'GBSヘッダー設定 コピーライト 0:YYYY/MM/DD メーカー,1:YYYY メーカー,2:(C)YYYY/MM/DD メーカー,3:(C) YYYY メーカー"
        If Me.RadioButton_CR0.Checked = True Then
            'YYYY/MM/DD メーカー
            My.Settings.コピーライト = 0
        ElseIf Me.RadioButton_CR1.Checked = True Then
            'YYYY メーカー
            My.Settings.コピーライト = 1
        ElseIf Me.RadioButton_CR2.Checked = True Then
            '(C)YYYY/MM/DD メーカー
            My.Settings.コピーライト = 2
        ElseIf Me.RadioButton_CR3.Checked = True Then
            '(C) YYYY メーカー
            My.Settings.コピーライト = 3
        End If

        Me.Close()

    End Sub

    'キャンセルボタンClick
    Private Sub Button_キャンセル_Click(sender As System.Object, e As System.EventArgs) Handles Button_キャンセル.Click

        ' Cancel closes without assigning anything to My.Settings, so any changes made in the
        ' controls are dropped and the next Load shows the old values.
        Me.Close()

    End Sub

    '保存フォルダ参照ボタンClick
    Private Sub Button_フォルダ_Click(sender As System.Object, e As System.EventArgs) Handles Button_フォルダ.Click

        'フォルダ選択
        Dim fbd As New FolderBrowserDialog

        'ダイアログの説明
        fbd.Description = "作成したGBSを保存するフォルダを指定してください。"
        'ダイアログの最初のフォルダ
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        ' An empty path starts the browser at C:\, and any other text is passed on as the starting
        ' selection without being checked here.
        If Me.TextBox_フォルダ名.Text = "" Then
            '最初に選択されているフォルダ
            fbd.SelectedPath = "C:\"
        Else
            '指定されているフォルダを選択
            fbd.SelectedPath = Me.TextBox_フォルダ名.Text
        End If

        '新しいフォルダーの作成するボタンが表示されるようにする
        fbd.ShowNewFolderButton = True

        'ダイアログを表示する
        If fbd.ShowDialog(Me) = DialogResult.OK Then

            '選択されたフォルダ名
            Me.TextBox_フォルダ名.Text = fbd.SelectedPath

            'テキストボックスのカーソル位置を右端に移動
            Me.TextBox_フォルダ名.SelectionStart = Me.TextBox_フォルダ名.Text.Length

            'フォーカスをテキストボックスに移す
            Me.TextBox_フォルダ名.Focus()

            '選択されたテキストボックスをスクロール
            Me.TextBox_フォルダ名.ScrollToCaret()

        End If
        ' No branch leaves the method early, so the dialog is disposed whether the user confirmed
        ' or cancelled.
        fbd.Dispose()

    End Sub

    '保存フォルダ選択ラジオボタンClick (選択時)
    Private Sub RadioButton_ファルダ作成時_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_ファルダ作成時.CheckedChanged

        ' CheckedChanged also fires when the button becomes unchecked, so this handler acts only
        ' on becoming checked and leaves re-enabling to the paired handler. Load sets Checked from
        ' the saved value, so if 保存フォルダ選択 is True the textbox and button start disabled.
        If Me.RadioButton_ファルダ作成時.Checked = True Then

            'フォルダ名入力 無効
            Me.Button_フォルダ.Enabled = False
            Me.TextBox_フォルダ名.Enabled = False

        End If

    End Sub

    'フォルダ指定する
    Private Sub RadioButton_フォルダ指定_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_フォルダ指定.CheckedChanged

        ' This is the counterpart of the handler above, turning path entry back on when this
        ' option is chosen.
        If Me.RadioButton_フォルダ指定.Checked = True Then

            'フォルダ名入力 有効
            Me.Button_フォルダ.Enabled = True
            Me.TextBox_フォルダ名.Enabled = True

        End If

    End Sub

    '語尾に追加する曲数のコンボボックスの項目描画
    Private Sub ComboBox_ファイル語尾_曲数_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox_ファイル語尾_曲数.DrawItem
        '取得したインデックスの番号を取得する
        If 0 <= e.Index Then
            '既定の背景の描画
            e.DrawBackground()
            '描画するブラシを決定する
            Dim b As Brush = New SolidBrush(e.ForeColor)
            '文字列を描画する
            Dim sf As New StringFormat
            ' Near and Center place the text at the left edge of e.Bounds and centre it vertically
            ' within the item's row.
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            e.Graphics.DrawString(Me.ComboBox_ファイル語尾_曲数.Items(e.Index).ToString, e.Font, b, e.Bounds, sf)
            ' A new brush and a new StringFormat are made for every item drawn, so both are
            ' disposed here to free their GDI resources on each call.
            b.Dispose()
            sf.Dispose()
            'フォーカスのある項目の場合、フォーカス枠を描画する
            e.DrawFocusRectangle()
        End If

    End Sub

    '語尾に追加する曲数の例を表示
    Private Sub ComboBox_ファイル語尾_曲数_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_ファイル語尾_曲数.SelectedIndexChanged

        ' An index of -1 also falls into Else, so the label shows the BGM/SE example whenever item
        ' 0 is not selected.
        If Me.ComboBox_ファイル語尾_曲数.SelectedIndex = 0 Then
            'ALL数
            Me.Label_語尾_曲数.Text = "(例：ファイル名 [曲数99])"
        Else
            'BGM数 / SE数
            Me.Label_語尾_曲数.Text = "(例：ファイル名 [B50 S49])"
        End If

    End Sub

End Class
