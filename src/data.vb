''' <summary> Form1 と各ダイアログが共有する値 </summary>
Module data

#Region "使用開始日とユーザ登録"
    ' Form1_Load がレジストリと設定 "Setting" に暗号化して記録する使用開始日の鍵
    Public Const Setting1stSalt As String = "galravel-setting1st"
    Public ValidDateSalt As String = ""
    Public Setting1st As String = ""
    Public Setting1stCrypted As String = ""
    Public ValidDate As String = ""
    Public RegRun As String = ""
    Public EndTrial As Boolean = False

    ' 管理パスワード (ユーザ設定 "Password")
    Public ReadOnly Property Passwd() As String
        Get
            Return My.Settings.Password
        End Get
    End Property
#End Region

#Region "環境情報"
    Public Postfix As String = ""
    Public AlermSound As String = ""
    Public AlermSoundEnable As Boolean = False
    Public LockSound As String = ""
    Public LockSoundEnable As Boolean = False
    ''' <summary>
    ''' These four start at the values shown; btnAlerm_Click in dlgToDoList replaces them and saves
    ''' them to My.Settings under the same names.
    ''' </summary>
    Public NoticeBefore As Integer = 5
    Public Mod0day As Integer = 5
    Public Mod1day As Integer = 10
    Public Mod2day As Integer = 20
    Public Const LockCaption As String = "画面をロック"
#End Region

#Region "表示色 (通常, 5分前, 予告, その時刻)"
    Public bgColorNormal As Color = SystemColors.ButtonFace
    Public bgColorNear As Color = Color.LightGreen
    Public bgColorNotice As Color = Color.Yellow
    Public bgColorActive As Color = Color.Orange
#End Region

    ' 設定 ToDoNN の項目数
    Public Const ToDoColumnsMIN As Integer = 8
    ''' <summary>
    ''' dlgToDoList.OK_Button_Click always writes all 11 fields; the shortest form ends after the
    ''' eighth, the to-do text.
    ''' </summary>
    Public Const ToDoColumnsMAX As Integer = 11

    ' ポップアップ間で使い回すプレーヤ
    Public ObjMMC As clsMMCI

    ' 常駐を止めずに、捕まえた失敗を標準エラーへ書く
    Public Sub DebugMsgBox(ByVal msg As String, Optional ByVal ex As Exception = Nothing)
        ' With ex left as Nothing only msg is written.
        If ex Is Nothing Then
            Console.Error.WriteLine(msg)
        Else
            ' Only the exception's message is written, without its type or stack trace.
            Console.Error.WriteLine(msg & " " & ex.Message)
        End If
    End Sub

    ' n 文字を超える s は、"..." で終わる n 文字に縮める
    Public Function StretchString(ByVal s As String, ByVal n As Integer) As String
        ' Example with n = 22: a 30-character s keeps its first 19 characters plus "...", 22 in
        ' all; when s is longer than n, n must be at least 3.
        If s.Length <= n Then Return s
        Return s.Substring(0, n - 3) & "..."
    End Function

End Module
