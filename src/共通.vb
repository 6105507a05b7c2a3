''' <summary>
''' Helpers shared by the forms: the CRC of a ROM range, hex fields of the title table, the place of
''' the SNG block, and the commands and patches that build a GBS out of a ROM.
''' </summary>
Module 共通
    '-------------------------------------------------------------------------------
    ' CRC計算　開始～終了(終了を含む)のCRC-32を8桁の16進数(大文字)で返す
    '-------------------------------------------------------------------------------
    Public Function CRC計算(ByVal ROM() As Byte, ByVal 開始 As Integer, ByVal 終了 As Integer) As String
        Dim 範囲(終了 - 開始) As Byte
        Array.Copy(ROM, 開始, 範囲, 0, 範囲.Length)
        Return BitConverter.ToUInt32(System.IO.Hashing.Crc32.Hash(範囲), 0).ToString("X8")
    End Function

    '-------------------------------------------------------------------------------
    ' ST2_INT1　16進数の文字列の一部(開始から桁数分)をバイトにする
    '-------------------------------------------------------------------------------
    Public Function ST2_INT1(ByVal STR As String, ByVal 開始 As Integer, ByVal 桁数 As Integer) As Byte
        Return Convert.ToByte(STR.Substring(開始, 桁数), 16)
    End Function

    '-------------------------------------------------------------------------------
    ' ソングヘッダ　SNGブロック(7バイト)の位置 = Initの直前
    '-------------------------------------------------------------------------------
    Public Function ソングヘッダ(ByVal LOAD As String, ByVal INIT As String, ByVal SOUND_ADDR As Integer) As Integer
        ' The GBS header is &H70 bytes, so address A lies at file offset A - LOAD + &H70.
        Return &H70 + Convert.ToInt32(INIT, 16) - Convert.ToInt32(LOAD, 16) - 7
    End Function

    '-------------------------------------------------------------------------------
    ' コマンド実行　C 開始 終了 先 (ROMからコピー) / X 開始 終了 値 (値で埋める)
    '-------------------------------------------------------------------------------
    Public Sub コマンド実行(ByVal COM As String, ByVal GBS() As Byte, ByVal ROM() As Byte)
        If COM = "" Then
            Exit Sub
        End If
        Dim P() As String = COM.Split(New Char() {" "c, "　"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim 開始 As Integer = Convert.ToInt32(P(1), 16)
        Dim 終了 As Integer = Convert.ToInt32(P(2), 16)
        Select Case P(0)
            Case "C"
                Array.Copy(ROM, 開始, GBS, Convert.ToInt32(P(3), 16), 終了 - 開始 + 1)
            Case "X"
                Dim 値 As Byte = ST2_INT1(P(3), 0, P(3).Length)
                For i = 開始 To 終了
                    GBS(i) = 値
                Next
        End Select
    End Sub

    '-------------------------------------------------------------------------------
    ' パッチ実行　先:バイト列 (例 0470:C9)
    '-------------------------------------------------------------------------------
    Public Sub パッチ実行(ByVal PACH As String, ByVal GBS() As Byte)
        Dim P() As String = PACH.Split(":"c)
        Dim 先 As Integer = Convert.ToInt32(P(0), 16)
        For i = 0 To P(1).Length \ 2 - 1
            GBS(先 + i) = ST2_INT1(P(1), i * 2, 2)
        Next
    End Sub
End Module
