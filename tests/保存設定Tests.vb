''' <summary>
''' Checks that the save settings dialog loads from and writes to the shared default My.MySettings
''' instance. 開く resets the eight stored values and shows a new dialog, 全部変える moves every control
''' away from them, and 保存値 reads the eight values back in a fixed order. OK is expected to store
''' every control and Cancel to store nothing, both disposing the dialog. Loading is expected to
''' show the stored values and to enable the folder box and button only in folder-specify mode.
''' </summary>
Public Class 保存設定Tests
    ''' <summary>
    ''' The settings are process-wide, so each test resets them through 開く before relying on them.
    ''' </summary>
    Private ReadOnly 設定 As ゲームボーイ音楽.My.MySettings = ゲームボーイ音楽.My.MySettings.Default

    ' Stores the designer's defaults, then opens the dialog as the start window does.
    Private Function 開く() As 保存設定
        設定.保存フォルダ選択 = True
        設定.保存フォルダ名 = ""
        設定.ファイル名設定 = True
        設定.ファイル語尾_PCM_M = False
        設定.ファイル語尾_BGM_M = False
        設定.ファイル語尾_曲数1_M = False
        設定.ファイル語尾_曲数2_M = True
        設定.コピーライト = 0
        Dim F As New 保存設定
        F.Show()
        Return F
    End Function

    Private Sub 全部変える(F As 保存設定)
        F.RadioButton_フォルダ指定.Checked = True
        F.TextBox_フォルダ名.Text = "/tmp/保存先"
        F.RadioButton_song.Checked = True
        F.CheckBox_ファイル語尾_PCM.Checked = True
        F.CheckBox_ファイル語尾_BGM.Checked = True
        F.CheckBox_ファイル語尾_曲数.Checked = True
        F.ComboBox_ファイル語尾_曲数.SelectedIndex = 1
        F.RadioButton_CR3.Checked = True
    End Sub

    Private Function 保存値() As Object()
        Return {設定.保存フォルダ選択, 設定.保存フォルダ名, 設定.ファイル名設定, 設定.ファイル語尾_PCM_M, 設定.ファイル語尾_BGM_M,
                設定.ファイル語尾_曲数1_M, 設定.ファイル語尾_曲数2_M, 設定.コピーライト}
    End Function

    <Fact>
    Public Sub OKは各コントロールの値を保存する()
        Dim F = 開く()
        全部変える(F)
        F.Button_OK.PerformClick()
        ' In 保存値 order: folder-specify stores 保存フォルダ選択 False, song stores ファイル名設定 False, the
        ' checked count box with index 1 stores 曲数1_M True and 曲数2_M False, and CR3 stores 3.
        Assert.Equal(New Object() {False, "/tmp/保存先", False, True, True, True, False, 3}, 保存値())
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Public Sub キャンセルは何も保存しない()
        Dim F = 開く()
        Dim 前 = 保存値()
        全部変える(F)
        F.Button_キャンセル.PerformClick()
        Assert.Equal(前, 保存値())
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Public Sub フォルダ指定で名前が空なら作成時に選ぶ()
        Dim F = 開く()
        F.RadioButton_フォルダ指定.Checked = True
        F.Button_OK.PerformClick()
        ' Folder-specify with the name left empty is expected to keep 保存フォルダ選択 True.
        Assert.True(設定.保存フォルダ選択)
        Assert.Equal("", 設定.保存フォルダ名)
    End Sub

    <Fact>
    Public Sub 読込は保存値を表示しフォルダ欄はフォルダ指定のときだけ使える()
        Dim F = 開く()
        ' The defaults from 開く choose folder selection at creation time, so the folder box and
        ' button start disabled.
        Assert.False(F.TextBox_フォルダ名.Enabled Or F.Button_フォルダ.Enabled)
        F.Close()
        設定.保存フォルダ選択 = False
        設定.保存フォルダ名 = "/tmp/保存先"
        設定.ファイル名設定 = False
        設定.ファイル語尾_PCM_M = True
        設定.ファイル語尾_曲数1_M = True
        設定.ファイル語尾_曲数2_M = False
        設定.コピーライト = 2
        F = New 保存設定
        F.Show()
        Assert.True(F.RadioButton_フォルダ指定.Checked)
        Assert.True(F.TextBox_フォルダ名.Enabled And F.Button_フォルダ.Enabled)
        Assert.Equal("/tmp/保存先", F.TextBox_フォルダ名.Text)
        Assert.True(F.RadioButton_song.Checked)
        Assert.Equal({True, False, True}, {F.CheckBox_ファイル語尾_PCM.Checked, F.CheckBox_ファイル語尾_BGM.Checked, F.CheckBox_ファイル語尾_曲数.Checked})
        Assert.Equal(1, F.ComboBox_ファイル語尾_曲数.SelectedIndex)
        ' The example label follows the chosen count format; index 1 shows the [B S] form.
        Assert.Equal("(例：ファイル名 [B50 S49])", F.Label_語尾_曲数.Text)
        Assert.True(F.RadioButton_CR2.Checked)
        F.RadioButton_ファルダ作成時.Checked = True
        Assert.False(F.TextBox_フォルダ名.Enabled Or F.Button_フォルダ.Enabled)
        F.Close()
    End Sub
End Class
