'------------------------------------------------------------------------------
' My.Settings: 保存設定 が読み書きするユーザー設定
'------------------------------------------------------------------------------
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        ' SaveMySettingsOnExit: the settings are saved when the application shuts down.
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        '作成時にフォルダを選択する(True) / フォルダを指定する(False)
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property 保存フォルダ選択() As Boolean
            Get
                Return CType(Me("保存フォルダ選択"), Boolean)
            End Get
            Set
                Me("保存フォルダ選択") = Value
            End Set
        End Property

        '保存フォルダ名
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 保存フォルダ名() As String
            Get
                Return CType(Me("保存フォルダ名"), String)
            End Get
            Set
                Me("保存フォルダ名") = Value
            End Set
        End Property

        'ROMファイル名と同じ(True) / タイトル名と同じ(False)
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property ファイル名設定() As Boolean
            Get
                Return CType(Me("ファイル名設定"), Boolean)
            End Get
            Set
                Me("ファイル名設定") = Value
            End Set
        End Property

        'ファイル語尾にPCMを追加する
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ファイル語尾_PCM_M() As Boolean
            Get
                Return CType(Me("ファイル語尾_PCM_M"), Boolean)
            End Get
            Set
                Me("ファイル語尾_PCM_M") = Value
            End Set
        End Property

        'ファイル語尾にBGMを追加する
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ファイル語尾_BGM_M() As Boolean
            Get
                Return CType(Me("ファイル語尾_BGM_M"), Boolean)
            End Get
            Set
                Me("ファイル語尾_BGM_M") = Value
            End Set
        End Property

        'ファイル名の語尾に曲数を追加する
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ファイル語尾_曲数1_M() As Boolean
            Get
                Return CType(Me("ファイル語尾_曲数1_M"), Boolean)
            End Get
            Set
                Me("ファイル語尾_曲数1_M") = Value
            End Set
        End Property

        '語尾に追加する曲数 ALL数(True) / BGM数・SE数(False)
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property ファイル語尾_曲数2_M() As Boolean
            Get
                Return CType(Me("ファイル語尾_曲数2_M"), Boolean)
            End Get
            Set
                Me("ファイル語尾_曲数2_M") = Value
            End Set
        End Property

        'コピーライト 0:YYYY/MM/DD メーカー,1:YYYY メーカー,2:(C) YYYY/MM/DD メーカー,3:(C) YYYY メーカー
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property コピーライト() As Integer
            Get
                Return CType(Me("コピーライト"), Integer)
            End Get
            Set
                Me("コピーライト") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.ゲームボーイ音楽.My.MySettings
            Get
                Return Global.ゲームボーイ音楽.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
