'------------------------------------------------------------------------------
' My.Resources: 対応タイトル表 GBgbs2 (本体) と GBgbs2_op (分割作成)
'------------------------------------------------------------------------------
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ゲームボーイ音楽.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property GBgbs2() As String
            Get
                Return ResourceManager.GetString("GBgbs2")
            End Get
        End Property

        Friend ReadOnly Property GBgbs2_op() As String
            Get
                Return ResourceManager.GetString("GBgbs2_op")
            End Get
        End Property
    End Module
End Namespace
