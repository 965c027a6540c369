Imports System.Threading

Public Class Form1

#Region "Form Events"

#Region "Constants and Variables"

    ' ライセンス有効期間（開始年月日から） のマイナス日数
    Private ExpireTrial As Integer = -14

    Friend ToDo() As CToDo
    ' ToDo(i) を読み込んだ設定 ToDo00 .. ToDo99 の番号
    Private ToDoSlot() As Integer


#Region "Form 配置"
    ''' <summary>
    ''' SX and SY are the top-left corner of the small normal window. They are loaded in Form1_Load
    ''' and updated while dragging. Form1_MouseUp saves them only when they lie inside the working
    ''' area with a 16-pixel margin.
    ''' </summary>
    Dim SX As Integer
    Dim SY As Integer

    ''' <summary>
    ''' ShowMaximized uses this opacity once the break has started (LockRemainCountDown at or below
    ''' zero), so the desktop stays faintly visible behind the break screen.
    ''' </summary>
    Dim LockOpacity As Double = 0.8
#End Region

#Region "おしらせ予定を表すLabel"
    Dim ToDoLabels() As Label
#End Region


    ''' <summary>
    ''' Timer1's interval in milliseconds. Timer1 and Timer2 are started only after Timer3 has lined
    ''' them up with second zero of the clock.
    ''' </summary>
    Dim Interval As Integer = 60 * 1000 'おしらせ予定のチェック間隔(ミリ秒)
#Region "アラート"
    Dim CurrentAlertExists As Boolean = False
    ''' <summary>
    ''' Form1_Load replaces this with the saved Prefix setting. AddRemainMsg puts it in front of
    ''' every minutes, hours or days countdown text.
    ''' </summary>
    Dim Prefix As String = "あと "
#End Region
#Region "アラート しばらくやすみ"
    Dim LockMsg As String = "きゅうけいするとよい"
    ''' <summary>
    ''' Minutes between breaks. Form1_Load raises a stored value below 3 to 3, and Zzz_Click cuts it
    ''' down to LockPeriodMax.
    ''' </summary>
    Dim LockPeriod As Integer = 50
    Dim LockPeriodSecond As Integer
    ''' <summary>
    ''' Upper bound for LockPeriod in the options dialog; lowered to 40 when EndTrial is set.
    ''' </summary>
    Dim LockPeriodMax As Integer = 180
    ''' <summary>
    ''' Minutes left until the next break. It is copied into LockRemainCountDown as seconds whenever
    ''' a new cycle starts.
    ''' </summary>
    Dim LockRemain As Integer = 50
    ''' <summary>
    ''' Seconds until the break, decremented once per Timer2 tick. It keeps going below zero during
    ''' the break, which ends when it reaches -LockMinutes * 60. Positive means before the break;
    ''' zero or below means during it.
    ''' </summary>
    Dim LockRemainCountDown As Integer
    ''' <summary>
    ''' Length of the break in minutes. The options dialog forces it to at least 5 when EndTrial is
    ''' set.
    ''' </summary>
    Dim LockMinutes As Integer = 10
    ''' <summary>
    ''' When True, the user may leave the break early with btnLittleMore. When False, that button
    ''' stays disabled during the break, and the small window returns only when the break time has
    ''' run out.
    ''' </summary>
    Dim BackEnable As Boolean = True
    ''' <summary>
    ''' Action taken when the break ends, compared as text in Timer2_Tick and LockRemainMsg. Logoff,
    ''' shutdown and reboot are also announced in the countdown message.
    ''' </summary>
    Dim LockAfter As String = ""
#End Region
#Region "アラート 一般的なアラート"
    ''' <summary>
    ''' Text of the one-off alert set through btnSetAlerm. An empty string means no alert is
    ''' running, and Timer2_Tick then skips the whole alert countdown.
    ''' </summary>
    Dim AlertMsg As String = ""
    Dim AlertRemain As Integer = 10
    ''' <summary>
    ''' Seconds left on the one-off alert. After reaching zero it keeps counting down to -20, where
    ''' AlertMsg is cleared.
    ''' </summary>
    Dim AlertRemainCountDown As Integer
#End Region

#Region "Form 表示"

    ''' <summary>
    ''' RemainMin and RemainMsg form the list of messages that Timer2_Tick rotates through in
    ''' lblAlert. CheckToDo empties them and AddRemainMsg appends to them. RemainCount is the number
    ''' of used entries, and the arrays always hold one spare slot beyond it.
    ''' </summary>
    Dim RemainMin() As Integer = New Integer() {}
    Dim RemainMsg() As String = New String() {}
    Dim RemainCount As Integer = 0

#End Region
    ''' <summary>
    ''' Mouse position inside the control at mouse-down, used as the drag offset by Form1_MouseMove.
    ''' </summary>
    Dim Form_X, Form_Y As Integer
#End Region


    ''' <summary>
    ''' Startup runs in a fixed order. It first establishes the start date (Setting1st) from
    ''' settings and the registry and decides the trial restrictions. It then loads user settings,
    ''' which EndTrial can override, and prepares controls and timers. Finally CheckToDo fills the
    ''' message list before the first ShowNormal.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

#Region "galravel 設定有効期限チェック"

        ' 設定ファイルに保存された、このコンピュータを識別するソルトを取得
        ' Setting1st の先頭に付ける
        ValidDateSalt = My.Computer.Name & Setting1stSalt

        ' The Update flag makes My.Settings.Upgrade run only once. The flag is set and saved
        ' immediately, so later starts skip the upgrade.
        If My.Settings.Update = False Then
            My.Settings.Upgrade()
            My.Settings.Update = True
            My.Settings.Save()
        End If
        ' The stored start date is kept encrypted. CheckSetting1st decrypts it and returns an
        ' empty string if it cannot be read as a date.
        Setting1stCrypted = My.Settings("Setting").ToString
        Setting1st = CheckSetting1st(Setting1stCrypted)

        '        起動日時を記録 ＆ 初期起動時にシステムへ登録
        Dim t As DateTime = DateTime.Now
        ' Setting the principal policy first makes Thread.CurrentPrincipal a WindowsPrincipal.
        ' That lets the DirectCast below work and IsInRole tell whether the process may write
        ' under HKEY_LOCAL_MACHINE.
        AppDomain.CurrentDomain.SetPrincipalPolicy(Security.Principal.PrincipalPolicy.WindowsPrincipal)
        Dim principal As Security.Principal.WindowsPrincipal = DirectCast(Thread.CurrentPrincipal, Security.Principal.WindowsPrincipal)
        If principal.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator) Then

            '------------------------------------
            '管理者としてアクセスした場合の処理
            '------------------------------------

            ' レジストリに保存しておく
            Dim regKey As Microsoft.Win32.RegistryKey
            ' CreateSubKey opens the key if it exists and creates it otherwise, giving write
            ' access in the administrator branch.
            regKey = My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\eltabex")
            Try
                If regKey Is Nothing Then
                    MsgBox("Faild CreateSubKey(SOFTWARE\eltabex)")
                    Exit Try
                End If
                ' With no registry value yet, the start date comes from the settings copy if it
                ' decrypts, otherwise from now. The format yyyy/MM/dd HH:mm is always 16
                ' characters (4+1+2+1+2+1+2+1+2), the length IsRegisted and GiveMeRegist check
                ' for.
                If regKey.GetValue("galravel", Nothing) Is Nothing Then
                    Setting1st = CheckSetting1st(Setting1stCrypted)
                    If Setting1st = "" Then
                        Setting1st = t.ToString("yyyy") & "/" & t.ToString("MM") & "/" & t.ToString("dd") & " " & t.ToString("HH") & ":" & t.ToString("mm")
                    End If
                    Setting1stCrypted = EncryptString(Setting1st, Setting1stSalt)
                    regKey.SetValue("galravel", Setting1stCrypted, Microsoft.Win32.RegistryValueKind.String)
                    My.Settings("Setting") = Setting1stCrypted
                Else
                    ' An existing registry value wins over the settings copy. The copy is
                    ' overwritten only if the registry value decrypts to a date.
                    Setting1stCrypted = regKey.GetValue("galravel").ToString
                    If "" = CheckSetting1st(Setting1stCrypted) Then
                        MsgBox("レジストリから読み込んだ値(" & Setting1stCrypted & ")が不正です。")
                    Else
                        Setting1st = CheckSetting1st(Setting1stCrypted)
                        My.Settings("Setting") = Setting1stCrypted
                    End If
                End If

                ' Setting1st が 過去にコピーされていた場合のために 設定に保存しておく
                My.Settings.Save()

            Catch ex As Exception
                DebugMsgBox("Registry ", ex)
            Finally
                If regKey IsNot Nothing Then regKey.Close()
            End Try

            ' Second administrator step: offer to start the program at logon through the Run key.
            ' The command line is the quoted executable path followed by Setting1st. Declining for
            ' all users closes this key and then offers the current user's Run key instead.
            regKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            Dim p As Process = Process.GetCurrentProcess
            Try
                If regKey Is Nothing Then
                    MsgBox("Faild OpenSubKey(\Software\Microsoft\Windows\CurrentVersion\Run, True)")
                    Exit Try
                End If
                If regKey.GetValue("galravel", Nothing) Is Nothing Then
                    If MsgBoxResult.Yes = MsgBox("すべてのユーザで自動起動するように設定しますか？", MsgBoxStyle.YesNo) Then
                        regKey.SetValue("galravel", """" & p.MainModule.FileName.ToString & """ " & Setting1st, Microsoft.Win32.RegistryValueKind.String)
                    Else
                        regKey.Close()
                        If MsgBoxResult.Yes = MsgBox("現在のユーザで自動起動するように設定しますか？", MsgBoxStyle.YesNo) Then
                            ' The current user's Run key. The value is written only if it is not
                            ' already present.
                            regKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
                            If regKey.GetValue("galravel", Nothing) Is Nothing Then
                                regKey.SetValue("galravel", """" & p.MainModule.FileName.ToString & """ " & Setting1st, Microsoft.Win32.RegistryValueKind.String)
                            End If
                        End If
                    End If
                Else
                    ' An existing all-users Run entry is kept as is, and its command line is
                    ' stored in RegRun.
                    RegRun = regKey.GetValue("galravel", Nothing)
                End If
            Catch ex As Exception
                DebugMsgBox("CurrentVersion\Run ", ex)
            Finally
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        Else

            '------------------------------------
            '一般ユーザでアクセスした場合の処理
            '------------------------------------
            Dim regKey As Microsoft.Win32.RegistryKey
            ' Non-administrators only read the start date from HKEY_LOCAL_MACHINE. It must have
            ' been written by an earlier administrator run; otherwise the user is told to repeat
            ' setup.
            regKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\eltabex", False)
            Try
                If regKey Is Nothing Then
                    MsgBox("Faild OpenSubKey(SOFTWARE\eltabex, False) for Read.")
                ElseIf regKey.GetValue("galravel", Nothing) Is Nothing Then
                    MsgBox("管理者ユーザでセットアップをやり直してください。")
                    Application.Exit()
                Else
                    Setting1stCrypted = regKey.GetValue("galravel").ToString
                    Setting1st = CheckSetting1st(Setting1stCrypted)
                    If Setting1st = "" Then
                        MsgBox("レジストリから読み込んだ値(" & Setting1stCrypted & ")が不正です。")
                    Else
                        ' The registry value is copied into the settings only when it decrypts to
                        ' a valid date.
                        My.Settings("Setting") = Setting1stCrypted
                        My.Settings.Save()
                    End If
                End If
            Catch ex As Exception
                DebugMsgBox("Setting ", ex)
            Finally
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End If

        ' With no start date, the trial check below is skipped entirely and EndTrial keeps its
        ' current value.
        If Setting1st = "" Then
            DebugMsgBox("Setting1st =" & Setting1st & "って困るんですが　どんなとき？" & vbCrLf & "Setting1stCrypted =" & Setting1stCrypted)
        Else
            Try
                ' span is start minus now, so its days are negative and grow in size as time
                ' passes. Ten days after the start, CInt(span.TotalDays) is -10.
                Dim s As DateTime = DateTime.Parse(Setting1st)
                Dim span As TimeSpan = s.Subtract(t)
                ' Past day 14 (ExpireTrial is -14), registered copies are left alone; otherwise
                ' every fourth day is restricted. For 18 days, (-18 - -14) Mod 4 = -4 Mod 4 = 0,
                ' so EndTrial is set. For 15 days the remainder is -1, so only a warning appears.
                ' VB's Mod keeps the dividend's sign, but a zero remainder is still zero.
                If ExpireTrial > CInt(span.TotalDays) Then
                    If IsRegisted() Then
                        '処理なし
                    ElseIf 0 = (CInt(span.TotalDays) - ExpireTrial) Mod 4 Then
                        MsgBox("使用開始(" & Setting1st & ")から " & CInt(-span.TotalDays) & " 日目です。" & vbCrLf & "本日は、いくつかの機能が制限されます。")
                        EndTrial = True
                    Else
                        MsgBox("使用開始(" & Setting1st & ")から " & CInt(-span.TotalDays) & " 日目です。" & vbCrLf & "４日に１度は、いくつかの機能が制限されます。")
                    End If
                ElseIf CInt(span.TotalDays) < -10 Then
                    MsgBox("使用開始(" & Setting1st & ")から " & CInt(-span.TotalDays) & " 日目です。" & vbCrLf & -ExpireTrial & " 日目を過ぎると、 いくつかの機能が制限されます。")
                End If
            Catch ex As Exception
                DebugMsgBox("エラー(" & Setting1st & ")", ex)
                ' A start date that cannot be parsed is treated as a restricted day.
                MsgBox("使用開始日付が特定できませんでした。" & vbCrLf & "いくつかの機能が制限されます。")
                EndTrial = True
            End Try
        End If

#End Region


#Region "環境情報読み込み"

#Region "アラート"
        ' My.Settings values are read by name. Prefix, Postfix and the sound fields feed
        ' AddRemainMsg and TimeHasCome.
        Prefix = My.Settings("Prefix").ToString
        Postfix = My.Settings("Postfix").ToString
        AlermSound = My.Settings("AlermSound").ToString
        AlermSoundEnable = My.Settings("AlermSoundEnable")
#End Region
#Region "アラート しばらくやすみ"
        LockSound = My.Settings("LockSound").ToString
        LockSoundEnable = My.Settings("LockSoundEnable")
        LockMsg = My.Settings("LockMsg").ToString
        LockPeriod = My.Settings("LockPeriod")
        If LockPeriod < 3 Then
            LockPeriod = 3
        End If
        LockMinutes = My.Settings("LockMinutes")
        BackEnable = My.Settings("BackEnable")
        LockAfter = My.Settings("LockAfter").ToString
        ' A restricted day overrides the stored break settings: a shorter cycle, a lower maximum,
        ' and no way to leave the break early.
        If EndTrial Then
            LockPeriod = 25
            LockPeriodMax = 40
            BackEnable = False
        End If
#End Region
#Region "通知タイミング"
        NoticeBefore = My.Settings("NoticeBefore")
        Mod0day = My.Settings("Mod0day")
        Mod1day = My.Settings("Mod1day")
        Mod2day = My.Settings("Mod2day")
        ' Mod0day, Mod1day and Mod2day divide the current minute in CheckToDo. An integer Mod by
        ' zero throws, so zero is replaced by 1, which means every minute.
        If 0 = Mod0day Then Mod0day = 1
        If 0 = Mod1day Then Mod1day = 1
        If 0 = Mod2day Then Mod2day = 1
#End Region

#End Region

#Region "Initialize Form"

        ' These buttons belong to the full-screen break view. ShowMaximized enables them and
        ' ShowNormal disables them again.
        btnLittleMore.Enabled = False
        btnLock.Enabled = False
        btnLogoff.Enabled = False
        btnShutdown.Enabled = False
        btnReboot.Enabled = False

        ' Starts the first break cycle; for example, LockPeriod 50 puts 3000 seconds on the
        ' countdown.
        LockRemain = LockPeriod
        LockRemainCountDown = LockRemain * 60

        ' Timer1 and Timer2 only get their intervals here. Timer3 polls every 50 ms and starts
        ' them when the clock reaches second zero.
        Timer1.Interval = Interval
        Timer2.Interval = 1000
        Timer3.Interval = 50  '何秒ごとに実行するか (50msごと)
        Timer3.Start()

        SX = My.Settings("SX")
        SY = My.Settings("SY")

        ' A saved position is used only if it is inside the working area with a 16-pixel margin.
        ' Otherwise the window's top-left corner goes to the middle of the working area.
        If (0 < SX And 0 < SY And SX < Screen.GetWorkingArea(Me).Width - 16 And SY < Screen.GetWorkingArea(Me).Height - 16) Then
        Else
            SX = Screen.GetWorkingArea(Me).Width \ 2
            SY = Screen.GetWorkingArea(Me).Height \ 2
        End If

        Me.Width = 180
        Me.Height = 21

        btnLock.Text = LockCaption
        ' Loads the reminders and builds the initial message list before the window is first
        ' shown.
        CheckToDo()

        ShowNormal()

#End Region

    End Sub

#Region "has Setting-1st"
    ''' <summary>
    ''' Returns True when the registration value under HKEY_LOCAL_MACHINE decrypts, with
    ''' ValidDateSalt (computer name plus Setting1stSalt), to a date that matches the start date or
    ''' is still in the future. As a side effect it sets the shared ValidDate, which GiveMeRegist
    ''' reads afterwards. A missing key or value leaves the result False.
    ''' </summary>
    Public Function IsRegisted() As Boolean
        Dim m As Boolean = False
        ' Requires the 16-character start date. With any other length the function returns False
        ' without touching the registry.
        If 0 < My.Computer.Name.Length And Setting1st.Length = 16 Then

            Dim regKey As Microsoft.Win32.RegistryKey
            regKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\eltabex", False)

            Dim s1 As String = ""
            Dim s2 As String = ""

            Try
                If regKey Is Nothing Then
                    DebugMsgBox("Faild OpenSubKey(SOFTWARE\eltabex, False) for Read.")
                ElseIf regKey.GetValue("soro9reg", Nothing) Is Nothing Then
                    m = False
                Else
                    ' The salt includes the computer name, so a value copied from another machine
                    ' either fails to decrypt or decrypts to text that is not a date.
                    ValidDate = DecryptString(regKey.GetValue("soro9reg"), ValidDateSalt)
                    '機能制限解除 ver.4.6 　生成パラメタ減につき3種を2種へ
                    If 10 <= ValidDate.Length Then
                        ' Equal first ten characters (the yyyy/MM/dd part) mean the value was
                        ' written by the three-letter key branch of GiveMeRegist, which encrypts
                        ' Setting1st itself.
                        If (0 = ValidDate.Substring(0, 10).CompareTo(Setting1st.Substring(0, 10))) Then
                            m = True
                        ElseIf 0 < CInt(DateTime.Parse(ValidDate).Subtract(DateTime.Now).TotalDays.ToString()) Then
                            DebugMsgBox("有効期間:" & CInt(DateTime.Parse(ValidDate).Subtract(DateTime.Now).TotalDays.ToString) & "日")
                            m = True
                        ElseIf 0.0 < DateTime.Parse(ValidDate).Subtract(DateTime.Parse(Setting1st)).TotalDays Then
                            DebugMsgBox("有効期限:" & ValidDate.Substring(0, 10) & " が終了しました。")
                        Else
                            DebugMsgBox(Setting1st & " と " & ValidDate & "は一致しません。")
                            m = False
                        End If
                    End If
                End If
            Catch ex As Exception
                DebugMsgBox("IsRegisted ", ex)
                MsgBox("ユーザ登録が確認できませんでした。")
            Finally
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End If
        Return m
    End Function

    ''' <summary>
    ''' Shows the registration dialog. For a registered copy it shows status only and returns True.
    ''' Otherwise it reads a key and interprets it by length: three letters derived from the start
    ''' date, an encrypted date of 16 or more characters, or a 13-character input that shows a hint.
    ''' It returns True only after a key is written to the registry.
    ''' </summary>
    Public Function GiveMeRegist() As Boolean

        Dim m As Boolean = False
        Dim one As String = ""
        ' Uses the dialog's default form instance, so its controls keep the values set here
        ' between calls.
        Dim f As dlgRegist = dlgRegist
        f.Width = 292
        f.Height = 129
        f.lblGuidance.Text = ""

        ' IsRegisted also refreshes ValidDate, which both branches below read.
        If IsRegisted() Then
            f.Label1.Text = "登録(済)"
            If 10 <= ValidDate.Length Then
                Try
                    ' A ValidDate in the future is shown as the expiry. Otherwise the copy was
                    ' registered with the start-date key, so the start date is shown.
                    If 0 < CInt(DateTime.Parse(ValidDate).Subtract(DateTime.Now).TotalDays.ToString()) Then
                        f.lblGuidance.Text = "" & ValidDate.Substring(0, 10) & " まで有効"
                    Else
                        f.lblGuidance.Text = "利用開始日:" & Setting1st.Substring(0, 10) & ""
                    End If
                Catch ex As Exception
                    f.lblGuidance.Text = ("登録キーが確認できませんでした。")
                    DebugMsgBox(ex.Message, ex)
                End Try
            End If
            f.txtRegist.Visible = False
            f.btnQuery.Visible = False
            f.Cancel_Button.Visible = False
            f.ShowDialog(Me)
            m = True
        Else
            ' ValidDate still holds the value IsRegisted read, so an expired key is reported
            ' before a new one is requested.
            If 10 <= ValidDate.Length Then
                Try
                    If 0.0 < DateTime.Parse(ValidDate).Subtract(DateTime.Parse(Setting1st)).TotalDays Then
                        f.lblGuidance.Text = "有効期限:" & ValidDate.Substring(0, 10) & " が終了しました。"
                    End If
                Catch ex As Exception
                    f.lblGuidance.Text = ("登録キーが確認できませんでした。")
                    DebugMsgBox("GiveMeRegist ", ex)
                End Try
            End If
            f.Label1.Text = "登録キー"
            f.txtRegist.Text = ""
            f.txtRegist.ReadOnly = False
            f.txtRegist.Visible = True
            f.btnQuery.Visible = True
            f.Cancel_Button.Visible = True
            If DialogResult.OK = f.ShowDialog(Me) Then
                ' Three-letter key: each letter comes from two two-digit fields of Setting1st.
                ' Both operands are String, so + joins them as text into a four-digit number,
                ' which is reduced Mod 26 and offset by 65. For fields "24" and "09", "2409" Mod
                ' 26 = 17, and Chr(82) is R. The pairs are year digits 3–4 with the hour, year
                ' digits 1–2 with the minute, and month with day.
                If 16 = Setting1st.Length And f.txtRegist.Text.Length = 3 Then
                    '機能制限解除 ver.4.1
                    Dim s As String = Setting1st
                    If f.txtRegist.Text.Substring(0, 1) = Chr((s.Substring(2, 2) + s.Substring(11, 2)) Mod 26 + 65) _
                    And f.txtRegist.Text.Substring(1, 1) = Chr((s.Substring(0, 2) + s.Substring(14, 2)) Mod 26 + 65) _
                    And f.txtRegist.Text.Substring(2, 1) = Chr((s.Substring(5, 2) + s.Substring(8, 2)) Mod 26 + 65) Then
                        Dim regKey As Microsoft.Win32.RegistryKey
                        regKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\eltabex", True)
                        Try
                            ' Stores the start date itself, encrypted with the machine-bound salt,
                            ' so IsRegisted's ten-character comparison succeeds afterwards.
                            one = EncryptString(Setting1st, ValidDateSalt)
                            regKey.SetValue("soro9reg", one, Microsoft.Win32.RegistryValueKind.String)
                            MsgBox("利用登録ありがとうございます。")
                            m = True
                        Catch ex As Exception
                            DebugMsgBox("IsRegisted ", ex)
                            MsgBox("登録キーが確認できませんでした。")
                        Finally
                            regKey.Close()
                        End Try
                    End If
                ElseIf 16 = Setting1st.Length And 16 <= f.txtRegist.Text.Length Then
                    '機能制限解除　ver.2 の場合 (暗号文に年月日を含む場合)
                    Dim regKey As Microsoft.Win32.RegistryKey
                    regKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\eltabex", True)
                    Try
                        DateTime.Parse(DecryptString(f.txtRegist.Text, ValidDateSalt))
                        regKey.SetValue("soro9reg", f.txtRegist.Text, Microsoft.Win32.RegistryValueKind.String)
                        MsgBox("利用登録ありがとうございます。")
                        m = True
                    Catch ex As Exception
                        DebugMsgBox("IsRegisted ", ex)
                        MsgBox("登録キーが確認できませんでした。")
                    Finally
                        regKey.Close()
                    End Try
                ElseIf 16 = Setting1st.Length And f.txtRegist.Text.Length = 13 Then
                    Dim s As String = Setting1st
                    MsgBox("(ヒント) " _
                     & "登録キーは、" _
                     & Chr((s.Substring(2, 2) + s.Substring(11, 2)) Mod 26 + 65) _
                     & Chr((s.Substring(0, 2) + s.Substring(14, 2)) Mod 26 + 65) _
                     & Chr((s.Substring(5, 2) + s.Substring(8, 2)) Mod 26 + 65) _
                     & "です。")
                Else
                    MsgBox("登録キーが確認できませんでした。")
                End If
            End If
        End If
        Return m
    End Function

    ''' <summary>
    ''' Decrypts enc with Setting1stSalt, parses the result as a date and reformats it to the
    ''' 16-character yyyy/MM/dd HH:mm form. Empty input, text that does not decrypt and text that is
    ''' not a date all return an empty string, which callers treat as no start date.
    ''' </summary>
    Private Function CheckSetting1st(ByVal enc As String) As String
        Dim m As String = ""
        If enc = "" Then
            m = ""
        Else
            Try
                Dim dec As String = DecryptString(enc, Setting1stSalt)
                Try
                    Dim s As DateTime = DateTime.Parse(DecryptString(enc, Setting1stSalt))
                    m = s.ToString("yyyy") & "/" & s.ToString("MM") & "/" & s.ToString("dd") & " " & s.ToString("HH") & ":" & s.ToString("mm")
                Catch ex As Exception
                    DebugMsgBox("DateTime.Parse(" & dec & ")", ex)
                    m = ""
                End Try
            Catch ex As Exception
                DebugMsgBox("DecryptString(" & enc & ", ***)", ex)
                m = ""
            End Try
        End If
        Return m
    End Function

#End Region



#Region "Form 表示"

    ''' <summary>
    ''' While the window is minimized, its title mirrors the alert text, so the taskbar button shows
    ''' the current message.
    ''' </summary>
    Private Sub lblAlert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlert.TextChanged
        If Me.WindowState() = FormWindowState.Minimized Then
            Me.Text = lblAlert.Text
        Else
            Me.Text = "galravel"
        End If
    End Sub

    Private Sub lblAlert_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlert.DoubleClick
        ' Minimizing by double-click is refused during the break (countdown at or below zero).
        If 0 < LockRemainCountDown Then
            Me.WindowState() = FormWindowState.Minimized
        End If
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Form_X = e.X
        Form_Y = e.Y
    End Sub

    ''' <summary>
    ''' Moves the window by the distance between the pointer and the offset recorded at mouse-down.
    ''' Because e.X and e.Y are relative to the control, that offset stays constant while dragging.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - Form_X
            Me.Top = Me.Top + e.Y - Form_Y

            SX = Me.Left

            SY = Me.Top

        End If
    End Sub


    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' Uses the same bounds rule as Form1_Load, so a position saved here is always accepted on
        ' the next start.
        If (0 < SX And 0 < SY And SX < Screen.GetWorkingArea(Me).Width - 16 And SY < Screen.GetWorkingArea(Me).Height - 16) Then
            My.Settings("SX") = SX
            My.Settings("SY") = SY
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Mouse events on the label are forwarded so the window can also be dragged by the label.
    ''' </summary>
    Private Sub lblAlert_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAlert.MouseDown
        Form1_MouseDown(sender, e)
    End Sub

    Private Sub lblAlert_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAlert.MouseMove
        Form1_MouseMove(sender, e)
    End Sub

    Private Sub lblAlert_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAlert.MouseUp
        Form1_MouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Lays out btnSetAlerm, btnPlusMinus, Zzz and lblAlert left to right, starting wherever
    ''' btnSetAlerm currently is. It returns the window width this needs, at least 150. The layout
    ''' is a side effect, which is why one caller uses it only to reposition.
    ''' </summary>
    Private Function MyWidth() As Integer
        btnPlusMinus.Left = btnSetAlerm.Left + btnSetAlerm.Width
        Zzz.Left = btnPlusMinus.Left + btnPlusMinus.Width
        Zzz.Top = btnSetAlerm.Top
        btnPlusMinus.Top = btnSetAlerm.Top
        lblAlert.Left = Zzz.Left + Zzz.Width + 4
        ' A label shorter than Zzz is centred vertically against it, plus one pixel.
        If (lblAlert.Height < Zzz.Height) Then
            lblAlert.Top = Zzz.Top + (Zzz.Height - lblAlert.Height) \ 2 + 1
        Else
            lblAlert.Top = Zzz.Top
        End If
        ' The width is the label plus the three buttons, plus 16 pixels for the frame and the
        ' 4-pixel gap before the label.
        Dim m As Integer = lblAlert.Width + 16 + btnSetAlerm.Width + btnPlusMinus.Width + Zzz.Width + 4
        If 150 > m Then m = 150
        Return m
    End Function


    Private Function MyHeight() As Integer
        If (lblAlert.Height < Zzz.Height) Then
            Return Zzz.Height
        Else
            Return lblAlert.Height
        End If
    End Function


    ''' <summary>
    ''' Shows the small window at the saved position SX, SY, not topmost. The break buttons are
    ''' disabled and Zzz is re-enabled. Used for ordinary display and after each break.
    ''' </summary>
    Private Sub ShowNormal(Optional ByVal msg As String = "")
        '   常駐していないときに 通常表示する ( タスクバー：表示, GroupOtherButton：隠す )

        If 0 <> msg.Length Then
            lblAlert.Text = msg
        End If
        Me.Opacity = 1

        Me.BackColor = bgColorNormal
        lblAlert.BackColor = bgColorNormal


        lblAlert.Font = New Font("MS UI Gothic", 12, FontStyle.Regular, GraphicsUnit.Pixel)

        Me.Left = SX
        Me.Top = SY
        btnSetAlerm.Top = 0
        btnSetAlerm.Left = 0
        Me.Width = MyWidth()
        Me.Height = MyHeight()

        Zzz.Enabled = True
        btnLittleMore.Enabled = False
        btnLock.Enabled = False
        btnLogoff.Enabled = False
        btnShutdown.Enabled = False
        btnReboot.Enabled = False

        lblAlert.Focus()
        Me.TopMost = False
        Me.Visible = True
        Me.WindowState() = FormWindowState.Normal
    End Sub


    ''' <summary>
    ''' Like the normal view, but topmost and placed above and to the left of the mouse pointer,
    ''' clamped to the primary screen.
    ''' </summary>
    Private Sub ShowNearMouse(Optional ByVal msg As String = "")
        '
        '   常駐していないときに 通常表示する ( タスクバー：表示, GroupOtherButton：隠す )

        If 0 <> msg.Length Then
            lblAlert.Text = msg
        End If
        Me.Width = MyWidth()
        Me.Height = MyHeight()
        ' / is floating division, so for a width of 200 the pointer sits 80 pixels from the left
        ' edge (two fifths of the width). The window sits four heights above the pointer, and the
        ' result becomes Integer on assignment.
        Dim x As Integer = System.Windows.Forms.Cursor.Position.X - MyWidth() / 5 * 2
        Dim y As Integer = System.Windows.Forms.Cursor.Position.Y - MyHeight() * 4
        If 0 > x Then x = 0
        If 0 > y Then y = 0
        If (x + MyWidth() > Screen.PrimaryScreen.Bounds.Width) Then x = Screen.PrimaryScreen.Bounds.Width - MyWidth()
        If (y + MyHeight() > Screen.PrimaryScreen.Bounds.Height) Then y = Screen.PrimaryScreen.Bounds.Height - MyHeight()
        Me.SetBounds(x, y, MyWidth(), MyHeight())

        btnSetAlerm.Top = 0
        btnSetAlerm.Left = 0
        btnLittleMore.Enabled = False
        btnLock.Enabled = False
        btnLogoff.Enabled = False
        btnShutdown.Enabled = False
        btnReboot.Enabled = False

        Me.Opacity = 1
        Me.TopMost = True
        Me.Visible = True
        Me.WindowState() = FormWindowState.Normal
    End Sub


    ''' <summary>
    ''' Full-screen view, used both when a countdown reaches zero and during the break. A message
    ''' passed in is also added to the rotation list verbatim (remain -999), so Timer2_Tick keeps
    ''' showing it.
    ''' </summary>
    Private Sub ShowMaximized(Optional ByVal msg As String = "")
        If 0 <> msg.Length Then
            lblAlert.Text = msg
            AddRemainMsg(-999, msg)
        End If


        '   常駐中

        If (0 < LockRemainCountDown) Then

            ' Before the break (for example, a reminder reaching zero), the screen is opaque and
            ' btnLittleMore simply returns to normal. During the break the screen is translucent,
            ' Zzz is disabled, and leaving early depends on BackEnable.
            Me.Opacity = 1

            Zzz.BackColor = bgColorNormal
            btnLittleMore.Enabled = True
            btnLittleMore.Focus()
        Else

            Me.Opacity = LockOpacity

            Zzz.Enabled = False
            Zzz.BackColor = bgColorActive
            btnLittleMore.Enabled = BackEnable
            btnPlusMinus.Focus()
        End If

        ' Layout happens only on the transition to Maximized, so the minute-by-minute calls from
        ' Timer2_Tick do not move the controls again.
        If Me.WindowState() <> FormWindowState.Maximized Then

            Me.BackColor = bgColorNormal
            lblAlert.BackColor = bgColorNormal

            Me.TopMost = True
            Me.Visible = True
            lblAlert.Font = New Font("MS UI Gothic", 20, FontStyle.Bold, GraphicsUnit.Pixel)
            ' The control row starts at two fifths of the screen height and is centred
            ' horizontally using the width of the current text.
            btnSetAlerm.Top = (Screen.PrimaryScreen.Bounds.Height \ 5) * 2
            btnSetAlerm.Left = Screen.PrimaryScreen.Bounds.Width \ 2 - MyWidth() \ 2

            ' Called again only for its layout side effect, to move the other controls along with
            ' the repositioned btnSetAlerm.
            MyWidth()

            LayoutOtherButtons()

            btnLock.Enabled = True
            btnLogoff.Enabled = True
            btnShutdown.Enabled = True
            btnReboot.Enabled = True

            Me.WindowState() = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' btnLittleMore goes centred below the label. The other four buttons form a two-by-two block
    ''' in the bottom-right corner of the primary screen, placed using their own widths and heights.
    ''' </summary>
    Private Sub LayoutOtherButtons()
        btnLittleMore.SetBounds(Screen.PrimaryScreen.Bounds.Width \ 2, lblAlert.Top + lblAlert.Height + 8, 0, 0, BoundsSpecified.Location)

        Dim wid As Integer
        Dim btnTop As Integer
        btnTop = Screen.PrimaryScreen.Bounds.Height - btnLittleMore.Height - btnLogoff.Height
        wid = Screen.PrimaryScreen.Bounds.Width - btnLittleMore.Width - btnLogoff.Width
        btnLock.SetBounds(wid, btnTop, 0, 0, BoundsSpecified.Location)
        btnLogoff.SetBounds(wid + btnLock.Width, btnTop, 0, 0, BoundsSpecified.Location)
        btnShutdown.SetBounds(wid, btnTop + btnLock.Height, 0, 0, BoundsSpecified.Location)
        btnReboot.SetBounds(wid + btnShutdown.Width, btnTop + btnLogoff.Height, 0, 0, BoundsSpecified.Location)
    End Sub

    ''' <summary>
    ''' Shows a countdown message and picks the view from remain, in minutes. index -1 means msg is
    ''' already formatted and already in the rotation list (LockRemainMsg adds it), so it is shown
    ''' as is. Any other index formats msg through AddRemainMsg, which also appends it. index is
    ''' passed on to PopNotice as the stacking offset.
    ''' </summary>
    Private Sub ShowCountDown(ByVal remain As Integer, ByVal msg As String, Optional ByVal index As Integer = 0)
        '   通知チェック

        If msg.Length Then
            If index = -1 Then
                lblAlert.Text = msg
            Else
                lblAlert.Text = AddRemainMsg(remain, msg)
            End If
        End If

        ' Fonts and colours are reset only outside the full-screen view, so a reminder does not
        ' shrink a break screen. The font grows as remain drops through 5, 3, 1 and 0 minutes.
        If (Me.WindowState() <> FormWindowState.Maximized) Then


            '   表示中 (FormWindowState.Maximized Or Normal のときはリフレッシュ)

            btnLittleMore.Enabled = False
            btnLock.Enabled = False
            btnLogoff.Enabled = False
            btnShutdown.Enabled = False
            btnReboot.Enabled = False

            Me.BackColor = bgColorNormal
            lblAlert.BackColor = bgColorNormal

            Select Case remain

                Case 0
                    lblAlert.Font = New Font("MS UI Gothic", 28, FontStyle.Bold, GraphicsUnit.Pixel)

                Case 1
                    lblAlert.Font = New Font("MS UI Gothic", 20, FontStyle.Bold, GraphicsUnit.Pixel)
                    Me.BackColor = bgColorNotice
                    lblAlert.BackColor = bgColorNotice

                Case 3
                    lblAlert.Font = New Font("MS UI Gothic", 18, FontStyle.Bold, GraphicsUnit.Pixel)

                Case 5
                    lblAlert.Font = New Font("MS UI Gothic", 16, FontStyle.Regular, GraphicsUnit.Pixel)

                Case Else
                    lblAlert.Font = New Font("MS UI Gothic", 12, FontStyle.Regular, GraphicsUnit.Pixel)

            End Select
        End If

        ' During the break, the full-screen view wins regardless of remain.
        If (0 >= LockRemainCountDown) Then

            ShowMaximized()

        Else

            ' At 0 minutes the view goes full screen. At 1, 3 and 5 minutes it shows the small
            ' window plus a pop-up near the pointer. Other values show only the small window.
            Select Case remain

                Case 0

                    ShowMaximized()

                Case 1

                    ShowNormal()
                    PopNotice(lblAlert.Text, index)

                Case 3

                    ShowNormal()
                    PopNotice(lblAlert.Text, index)

                Case 5

                    ShowNormal()
                    PopNotice(lblAlert.Text, index)

                Case Else
                    ShowNormal()

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Edits prefix, postfix and alert sound, and optionally starts a new one-off alert. A previous
    ''' value below 0 or at 60 and above resets the dialog default to 10 minutes.
    ''' </summary>
    Private Sub btnSetAlerm_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnSetAlerm.Click

        If 0 > AlertRemain Or 60 <= AlertRemain Then
            AlertRemain = 10
            AlertRemainCountDown = AlertRemain * 60
        End If

        Dim dlg As New dlgAlert
        dlg.Prefix.Text = My.Settings("Prefix")
        dlg.Postfix.Text = My.Settings("Postfix")
        dlg.nudRemain.Value = AlertRemain

        dlg.txtAlert.Text = AlertMsg

        dlg.chkAlermSound.Checked = AlermSoundEnable
        dlg.lblAlermSound.Text = AlermSound


        If DialogResult.OK = dlg.ShowDialog(Me) Then

            Prefix = dlg.Prefix.Text
            Postfix = dlg.Postfix.Text
            My.Settings("Prefix") = Prefix
            My.Settings("Postfix") = Postfix
            AlermSound = dlg.lblAlermSound.Text
            My.Settings("AlermSound") = AlermSound
            AlermSoundEnable = dlg.chkAlermSound.Checked
            My.Settings("AlermSoundEnable") = AlermSoundEnable
            My.Settings.Save()
            ' CheckToDo rebuilds the message list so the new prefix and postfix appear at once.
            CheckToDo()
            ' An empty alert text leaves any running alert unchanged.
            If 0 <> dlg.txtAlert.Text.Length Then
                AlertMsg = dlg.txtAlert.Text
                AlertRemain = CInt(dlg.nudRemain.Value)
                AlertRemainCountDown = AlertRemain * 60
                ShowCountDown(AlertRemain, AlertMsg, 0)
            End If

        End If

    End Sub

    ''' <summary>
    ''' On OK, CheckToDo reloads the reminders from settings through LoadToDo.
    ''' </summary>
    Private Sub btnPlusMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlusMinus.Click
        Dim dlg As New dlgToDoList
        If DialogResult.OK = dlg.ShowDialog(Me) Then
            CheckToDo()
        End If
    End Sub

    ''' <summary>
    ''' Break options dialog; ignored during the break. The remaining-time control is capped at
    ''' LockPeriod, so a longer countdown is first cut down to LockPeriod minutes.
    ''' </summary>
    Private Sub Zzz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zzz.Click

        If 0 >= LockRemainCountDown Then Exit Sub

        Dim dlg As New dlgOption
        dlg.Prefix.Text = Prefix
        If LockPeriodMax < LockPeriod Then LockPeriod = LockPeriodMax
        dlg.LockRemain.Maximum = LockPeriod
        dlg.LockRemain.Minimum = 0
        If LockPeriod < LockRemainCountDown \ 60 Then
            LockRemain = LockPeriod
            LockRemainCountDown = LockRemain * 60
        End If
        dlg.LockRemain.Value = LockRemainCountDown \ 60
        dlg.LockMsg.Text = LockMsg
        dlg.Postfix.Text = Postfix
        dlg.lblAlermSound.Text = LockSound
        dlg.chkAlermSound.Checked = LockSoundEnable

        dlg.LockPeriod.Maximum = LockPeriodMax
        dlg.LockPeriod.Value = LockPeriod
        dlg.LockPeriod.Minimum = 1
        dlg.LockMinutes.Maximum = 24 * 60
        ' On a restricted day the break length starts at 5 and cannot be set lower.
        If EndTrial Then
            dlg.LockMinutes.Value = 5
            dlg.LockMinutes.Minimum = 5
        Else
            dlg.LockMinutes.Value = LockMinutes
            dlg.LockMinutes.Minimum = 0
        End If
        dlg.BackEnable.Checked = BackEnable
        dlg.WhenTimeOut.Text = LockAfter


        If DialogResult.OK = dlg.ShowDialog(Me) Then
            Dim one As String

            ' Prefix, LockMsg, Postfix and the lock sound fields are assigned to My.Settings
            ' before the EndTrial check. On a restricted day only the Save call below is skipped,
            ' so a later Save elsewhere writes these values too.
            Prefix = dlg.Prefix.Text
            My.Settings("Prefix") = Prefix

            ' The dialog's remaining minutes restart the countdown; for example, 7 gives 420
            ' seconds.
            LockRemain = dlg.LockRemain.Value
            LockRemainCountDown = LockRemain * 60

            LockMsg = dlg.LockMsg.Text
            My.Settings("LockMsg") = LockMsg

            Postfix = dlg.Postfix.Text
            My.Settings("Postfix") = Postfix

            LockSound = dlg.lblAlermSound.Text
            My.Settings("LockSound") = LockSound
            LockSoundEnable = dlg.chkAlermSound.Checked

            My.Settings("LockSoundEnable") = LockSoundEnable


            LockPeriod = dlg.LockPeriod.Value

            LockMinutes = dlg.LockMinutes.Value
            ' Keeps the remaining time within a newly shortened period.
            If LockPeriod < LockRemain Then
                LockRemain = LockPeriod
                LockRemainCountDown = LockRemain * 60
            End If

            If dlg.BackEnable.Checked Then
                BackEnable = True
            Else
                BackEnable = False
            End If
            LockAfter = dlg.WhenTimeOut.Text

            If EndTrial Then
                MsgBox("本日は機能が制限されているため、今回の設定は保存されません。")
            Else
                My.Settings("LockPeriod") = LockPeriod
                My.Settings("LockMinutes") = LockMinutes
                My.Settings("BackEnable") = BackEnable
                My.Settings("LockAfter") = LockAfter
                My.Settings.Save()
            End If

            ' Warns when the break will end in an automatic logoff, shutdown or reboot. The delay
            ' shown is the minutes until the break starts plus LockMinutes.
            If 0 < LockRemain And (LockAfter = "シャットダウン" _
            Or LockAfter = "再起動" _
            Or LockAfter = "ログオフ") Then
                MsgBox("注意: " & LockRemain & "分後の 休憩開始から " & LockMinutes & "分経過で自動的に " & LockAfter & " となります。")

            End If

            CheckToDo()

            one = ""

            ' A remaining time of 0 starts the break right away, including the break alarm. A time
            ' within NoticeBefore minutes shows the countdown message in the small window.
            If 0 >= LockRemainCountDown Then
                one = LockRemainMsg()
                Zzz.BackColor = bgColorActive
                ShowMaximized(one)
                If 0 = LockRemainCountDown Then TimeHasCome(one)

            ElseIf LockRemainCountDown <= NoticeBefore * 60 Then
                one = LockRemainMsg()
                ' remain -999 makes AddRemainMsg keep the text verbatim and ShowCountDown use the
                ' plain small view.
                ShowCountDown(-999, one)  '起動と同時につかまる
            End If

        End If
        dlg.Dispose()

    End Sub

#End Region

#Region "Form Timer Events"

#Region "その他"

    ''' <summary>
    ''' Aligns Timer1 and Timer2 with the wall clock by shortening the polling interval as second
    ''' zero approaches. A tick at :10 waits 30 s to :40, then steps 1 s until :45, 500 ms until
    ''' :50, 100 ms until :56, then 50 ms. A tick at second 0 within its first 75 ms starts both
    ''' timers and stops Timer3, so Timer2's ticks fall just after each whole second.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        Dim n As DateTime = DateTime.Now

        If 0 = n.Second Then
            If 0 <= n.Millisecond And n.Millisecond < 75 Then
                Timer1.Start()
                Timer2.Start()
                Timer3.Stop()
            End If
        Else
            ' Through second 50 the counters keep running while synchronising, so the countdowns
            ' do not pause.
            If n.Second <= 50 Then
                If Timer1.Enabled = False Then Timer1.Start()
                If Timer2.Enabled = False Then Timer2.Start()
            End If
            If n.Second < 15 Then
                Timer3.Interval = 30000
            ElseIf n.Second < 30 Then
                Timer3.Interval = 15000
            ElseIf n.Second < 45 Then
                Timer3.Interval = 1000
            ElseIf n.Second < 50 Then
                Timer3.Interval = 500
            ElseIf n.Second < 56 Then
                Timer3.Interval = 100
            ElseIf n.Second < 58 Then
                ' At :56 and :57 the counters stop so they can restart in step at :00. At :58 and
                ' :59 the interval stays at the 50 ms set on the previous tick.
                Timer1.Stop()
                Timer2.Stop()
                Timer3.Interval = 50
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub

    ''' <summary>
    ''' Once-per-second driver. It rebuilds the message list at second 0, counts down the one-off
    ''' alert and the break, and rotates lblAlert through the collected messages or shows the clock.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Dim one As String

        ' The final 30 seconds of a countdown, during which its button blinks.
        Const VisualLimit As Integer = 30 * 1

        Dim n As DateTime = DateTime.Now

        Select Case n.Second
            ' At second 0, CheckToDo rebuilds the rotation list and fires any reminder due this
            ' minute.
            Case 0
                '計時開始
                CheckToDo()
            Case Else
                '処理なし
        End Select

#Region "ALERME"

        If AlertMsg.Length Then

            ' The alert counts only while AlertMsg is set. In its last 30 seconds btnSetAlerm
            ' alternates each second between normal and a highlight: the notice colour above 10 s,
            ' the active colour from 10 s down. Within 5 minutes it shows the near colour.
            AlertRemainCountDown = AlertRemainCountDown - 1
            If 0 <= AlertRemainCountDown And AlertRemainCountDown <= VisualLimit Then
                If 0 <> AlertRemainCountDown Mod 2 Then
                    btnSetAlerm.BackColor = bgColorNormal
                Else
                    If 10 < AlertRemainCountDown Then
                        btnSetAlerm.BackColor = bgColorNotice
                    Else
                        btnSetAlerm.BackColor = bgColorActive
                    End If
                End If
            ElseIf VisualLimit < AlertRemainCountDown And AlertRemainCountDown <= 300 Then
                btnSetAlerm.BackColor = bgColorNear
            End If

            ' At zero the alarm pop-up appears with index -2, which selects AlermSound in
            ' TimeHasCome and places the pop-up below the pointer. Twenty seconds later the alert
            ' is cleared.
            If 0 = AlertRemainCountDown Then

                ' Count Down
                one = AddRemainMsg(0, AlertMsg)
                btnSetAlerm.BackColor = bgColorActive
                TimeHasCome(one, -2)

            ElseIf -20 = AlertRemainCountDown Then

                btnSetAlerm.BackColor = bgColorNormal
                AlertMsg = ""

            ElseIf (AlertRemainCountDown <= (NoticeBefore * 60)) Then
                ' CountDown Count
                If 0 = AlertRemainCountDown Mod 60 Then
                    ' Shown once per whole minute within NoticeBefore. AlertRemain follows, so the
                    ' dialog defaults to the time actually left.
                    ShowCountDown((AlertRemainCountDown \ 60), AlertMsg, -2)
                    AlertRemain = AlertRemainCountDown \ 60
                End If
            End If

        End If

#End Region

#Region "しばらくやすみ"

        ' The break countdown always runs. The blink and near-colour rules match the alert's,
        ' applied to Zzz.
        LockRemainCountDown = LockRemainCountDown - 1
        If 0 <= LockRemainCountDown And LockRemainCountDown <= VisualLimit Then
            If 0 <> LockRemainCountDown Mod 2 Then
                Zzz.BackColor = bgColorNormal
            Else
                If 10 < LockRemainCountDown Then
                    Zzz.BackColor = bgColorNotice
                Else
                    Zzz.BackColor = bgColorActive
                End If
            End If
        ElseIf VisualLimit < LockRemainCountDown And LockRemainCountDown <= 300 Then
            Zzz.BackColor = bgColorNear
        End If
        ' Break actions are checked only on whole minutes. With LockMinutes 10, the break ends
        ' when the countdown reaches -600; the next cycle is set up and LockAfter decides what
        ' follows. With LockMinutes 0, that test already matches at zero, so the cycle restarts
        ' without a break screen.
        If 0 = LockRemainCountDown Mod 60 Then
            If LockRemainCountDown = -LockMinutes * 60 Then
                Zzz.BackColor = bgColorNormal
                LockRemain = LockPeriod
                LockRemainCountDown = LockRemain * 60
                If LockAfter = "もどる" Then
                    ShowNormal()
                ElseIf LockAfter = "ロック" Then
                    LockNow()
                    ShowNormal()
                ElseIf LockAfter = "ログオフ" Then
                    LogOffNow()
                ElseIf LockAfter = "シャットダウン" Then
                    ShutDownNow()
                ElseIf LockAfter = "再起動" Then
                    RebootNow()
                ElseIf BackEnable = False Then
                    ShowNormal()
                End If
            ElseIf (0 >= LockRemainCountDown) Then
                one = LockRemainMsg()

                Zzz.BackColor = bgColorActive
                ShowMaximized(one)

                If 0 = LockRemainCountDown Then TimeHasCome(one)

            ElseIf (LockRemainCountDown <= (NoticeBefore * 60)) Then
                ' End Count
                one = LockRemainMsg()
                ' Before the break, within NoticeBefore minutes, a countdown appears each minute.
                ' index is -1 because LockRemainMsg has already added the text to the rotation
                ' list.
                ShowCountDown(LockRemainCountDown \ 60, one, -1)
            End If
        End If

#End Region

#Region "００秒適用外"
        ' Rotates the collected messages. During seconds 0–5 the current text is kept; after that
        ' the text changes every 3 seconds. With 3 messages at second 12, i = (12 \ 3) Mod 3 = 1,
        ' because in VB \ binds tighter than Mod.
        If 0 < RemainCount Then
            If 6 > n.Second Then
                Exit Sub
            ElseIf 0 = n.Second Mod 3 Then
                Dim i As Integer = n.Second \ 3 Mod RemainCount
                lblAlert.Text = RemainMsg(i)
                lblAlert.Refresh()

                Me.Width = MyWidth()

                ' A topmost normal window (from ShowNearMouse) moves back to the saved position
                ' and plain style with the new text.
                If Me.WindowState() = FormWindowState.Normal And Me.TopMost Then
                    ShowNormal(RemainMsg(i))
                ElseIf Me.WindowState() = FormWindowState.Minimized Then
                    lblAlert.Font = New Font("MS UI Gothic", 12, FontStyle.Regular, GraphicsUnit.Pixel)
                End If
            End If
        Else
            ' Without messages the label is a clock. At seconds 5, 15, 25 and so on it shows the
            ' date with weekday; at all other seconds, the time with seconds.
            If 5 = n.Second Mod 10 Then
                lblAlert.Text = n.ToString("MM") & "/" & n.ToString("dd") & "(" & n.ToString("ddd") & ")"
            Else
                lblAlert.Text = n.ToString("HH") & ":" & n.ToString("mm") & "'" & n.ToString("ss")
            End If
            Me.Width = MyWidth()
        End If

#End Region
    End Sub


    ''' <summary>
    ''' Ends the break early or, before the break, restarts the cycle.
    ''' </summary>
    Private Sub LittleMore_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnLittleMore.Click


        ' During the break the countdown is negative, so only BackEnable allows this.
        ' ShowMaximized also leaves the button disabled then unless BackEnable is True.
        If (BackEnable Or 0 <= LockRemainCountDown) Then

            ' Count Down

            LockRemain = LockPeriod
            LockRemainCountDown = LockRemain * 60
            CheckToDo()
            Zzz.BackColor = bgColorNormal
            ShowNormal()

        End If
    End Sub

#End Region

#End Region

#End Region

#Region "Button Events"

#Region "ロック"

    Private Sub Lock_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnLock.Click
        If MsgBoxResult.Yes = MsgBox(LockCaption & " します。よろしいですか？", MsgBoxStyle.YesNo) Then
            LockNow()
        End If

    End Sub

    ''' <summary>
    ''' Locks the workstation by running rundll32 with user32.dll's LockWorkStation entry, from the
    ''' folder named by the SystemRoot environment variable. Any failure is ignored.
    ''' </summary>
    Private Sub LockNow()
        Try
            Dim path As String = System.Environment.GetEnvironmentVariable("Systemroot") & "\system32\rundll32.exe"
            Dim opt As String = System.Environment.GetEnvironmentVariable("Systemroot") & "\system32\user32.dll,LockWorkStation"
            System.Diagnostics.Process.Start(path, opt)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "ログオフ"

    Private Sub Logoff_Click(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles btnLogoff.Click
        If MsgBoxResult.Yes = MsgBox("ログオフします。よろしいですか？", MsgBoxStyle.YesNo) Then
            LogOffNow()
        End If

    End Sub

    ''' <summary>
    ''' Calls clsShutdown's ExitWindowsEx with the logoff flag after its AdjustToken call;
    ''' exceptions are ignored. ShutDownNow and RebootNow follow the same steps with other flags.
    ''' </summary>
    Private Sub LogOffNow()
        Try
            clsShutdown.AdjustToken()
            Call clsShutdown.ExitWindowsEx(clsShutdown.ExitWindows.EWX_LOGOFF, 0)
            ShowNormal("ログオフ ")
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "シャットダウン"

    Private Sub Shutdown_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnShutdown.Click

        If MsgBoxResult.Yes = MsgBox("シャットダウンします。よろしいですか？", MsgBoxStyle.YesNo) Then
            ShutDownNow()
        End If


    End Sub

    ''' <summary>
    ''' Same sequence as LogOffNow, with the power-off flag.
    ''' </summary>
    Private Sub ShutDownNow()
        Try
            clsShutdown.AdjustToken()
            Call clsShutdown.ExitWindowsEx(clsShutdown.ExitWindows.EWX_POWEROFF, 0)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "再起動"

    Private Sub btnReboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReboot.Click

        If MsgBoxResult.Yes = MsgBox("再起動します。よろしいですか？", MsgBoxStyle.YesNo) Then
            RebootNow()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as LogOffNow, with the reboot flag.
    ''' </summary>
    Private Sub RebootNow()
        Try
            clsShutdown.AdjustToken()
            Call clsShutdown.ExitWindowsEx(clsShutdown.ExitWindows.EWX_REBOOT, 0)
        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

#Region "Timer Functions"


    Public Sub LoadToDo()
        '　用途　：　おしらせ予定を読み込む
        '　該当箇所　：　CheckToDo  /  Form_Load .. 通常起動時
        Dim one As String

        Dim d As Integer = 0
        Dim i As Integer = 0

        ReDim ToDo(0)
        ReDim ToDoSlot(0)

        For d = 0 To 99
            Try
                ' Reading stops at the first slot number that is not a defined setting, because
                ' its lookup throws.
                one = My.Settings("ToDo" & d.ToString("00"))
            Catch ex As Exception
                DebugMsgBox("ToDo" & d.ToString("00"), ex)
                Exit For
            End Try
            Dim part() As Object
            If one.Length Then
                part = one.Split(",")
                If ToDoColumnsMIN <= part.Length And part.Length <= ToDoColumnsMAX Then
                    ReDim Preserve ToDo(i)
                    ReDim Preserve ToDoSlot(i)
                    ToDoSlot(i) = d
                    Select Case part.Length
                        Case 10
                            ToDo(i) = New CToDo(part(0), part(1), part(2), part(3), part(4), part(5), part(6), part(7).Replace("&#44;", ","), part(8).Replace("&#44;", ","), part(9).Replace("&#44;", ","), True)
                        Case 11
                            ToDo(i) = New CToDo(part(0), part(1), part(2), part(3), part(4), part(5), part(6), part(7).Replace("&#44;", ","), part(8).Replace("&#44;", ","), part(9).Replace("&#44;", ","), part(10))
                        Case Else
                            ToDo(i) = New CToDo(part(0), part(1), part(2), part(3), part(4), part(5), part(6), part(7).Replace("&#44;", ","), "", "", True)
                    End Select
                    WashToDo(i)
                    i = i + 1
                Else
                    MsgBox(d + 1 & " 番目の [" & one & "] が読み込めませんでした。" & vbCrLf & "おしらせ予定をチェックしてください。")
                End If
            End If
        Next d

        ' With no usable entries, a single placeholder entry is created so the list is never
        ' empty.
        If ToDo(0) Is Nothing Then
            ReDim Preserve ToDo(0)
            ToDo(0) = New CToDo("True", "False", "", "", "", "", "", "覚え書きをどうぞ", "", "", False)
        End If
    End Sub


    ''' <summary>
    ''' Normalises entry i in place. It unescapes commas in the text, clears month, day, hour or
    ''' minute values outside their ranges and zero-pads valid ones (7 becomes "07"). It also clears
    ''' an unknown weekday and clamps the day to the month's length. Non-numeric field text makes
    ''' CInt throw to the caller.
    ''' </summary>
    Private Sub WashToDo(ByVal i As Integer)
        '　用途　：　表示不可な値を加工
        '　該当箇所　：　LoadToDo .. 読み込み時
        '               ToDo_Click .... 入力取込時

        If ToDo(i) Is Nothing Then
            Exit Sub
        End If

        With ToDo(i)

            If ToDo(i).todo Is Nothing Then
                ToDo(i).todo = ""
            Else
                ToDo(i).todo = ToDo(i).todo.Replace("&#44;", ",")
            End If
            If Not "" = .month Then
                If CInt(.month) < 1 Or 12 < CInt(.month) Then
                    .month = ""
                Else
                    .month = CInt(.month).ToString("D2")
                End If
            End If
            If Not "" = .day Then
                If CInt(.day) < 1 Or 31 < CInt(.day) Then
                    .day = ""
                Else
                    .day = CInt(.day).ToString("D2")
                End If
            End If
            If Not "" = .weekday Then
                If Not .weekday = "日" And _
                    Not .weekday = "月" And _
                    Not .weekday = "火" And _
                    Not .weekday = "水" And _
                    Not .weekday = "木" And _
                    Not .weekday = "金" And _
                    Not .weekday = "土" Then
                    .weekday = ""
                End If
            End If
            If Not "" = .hour Then
                If CInt(.hour) < 0 Or 23 < CInt(.hour) Then
                    .hour = ""
                Else
                    .hour = CInt(.hour).ToString("D2")
                End If
            End If
            If Not "" = .minutes Then
                If CInt(.minutes) < 0 Or 59 < CInt(.minutes) Then
                    .minutes = ""
                Else
                    .minutes = CInt(.minutes).ToString("D2")
                End If
            End If

            ' February days above 28 become 29 or 28, depending on whether the year of the next
            ' occurrence (from translateNextTime) is a leap year. The 30-day months turn 31 into
            ' 30. Other months are not checked beyond 31.
            If "" <> .month And "" <> .day Then
                Select Case CInt(.month)
                    Case 2
                        If 28 < CDbl(.day) Then
                            Dim s As String
                            Dim d As DateTime
                            s = dlgToDoList.translateNextTime(.repeat, .month, .day, .weekday, .hour, .minutes)
                            d = DateTime.Parse(s)
                            If DateTime.IsLeapYear(d.Year) Then
                                .day = 29
                            Else
                                .day = 28
                            End If
                        End If
                    Case 4, 6, 9, 11
                        If 30 < CDbl(.day) Then
                            .day = 30
                        End If
                    Case Else
                        '処理しない
                End Select
            End If
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the rotation list from scratch. It first adds the alert and break messages when
    ''' they are within NoticeBefore minutes, then each enabled reminder according to how far away
    ''' its next occurrence is. It also fires reminders due this minute and disables one-shot
    ''' reminders that have passed.
    ''' </summary>
    Private Sub CheckToDo()
        ReDim Preserve RemainMin(0)
        RemainMin(0) = 0
        ReDim Preserve RemainMsg(0)
        RemainMsg(0) = ""
        RemainCount = 0
        If AlertMsg.Length And AlertRemainCountDown <= (NoticeBefore * 60) Then
            AddRemainMsg(AlertRemainCountDown \ 60, AlertMsg)
        End If
        If LockRemainCountDown <= (NoticeBefore * 60) Then
            LockRemainMsg()
        End If

        ' Reloading on every call makes edits in the reminder dialog take effect with no other
        ' bookkeeping.
        LoadToDo()

        If ToDo Is Nothing Then Exit Sub

        Dim d As Integer
        Dim m As DateTime = DateTime.Now
        Dim notice As String = ""
        ' btnPlusMinus is recoloured below: the active colour when a reminder fires, the near
        ' colour while one counts down.
        btnPlusMinus.BackColor = bgColorNormal
        Try
            For d = 0 To ToDo.Length - 1

                ' A reminder with no text ends the whole scan, not just this entry.
                If ToDo(d).todo Is Nothing Then
                    Exit Sub
                End If

                If ToDo(d).enable And Not "" = ToDo(d).todo Then

                    WashToDo(d)

                    ' translateNextTime returns the next occurrence as date text. remain is that
                    ' time minus now, and it is negative once the time has passed.
                    Dim w As String = dlgToDoList.translateNextTime(ToDo(d).repeat, ToDo(d).month, ToDo(d).day, ToDo(d).weekday, ToDo(d).hour, ToDo(d).minutes)
                    Dim x As DateTime = DateTime.Parse(w)
                    Dim remain As TimeSpan = x.Subtract(m)

                    ' A one-shot reminder more than 5 seconds past is disabled and saved back into
                    ' its original slot. Commas in its text columns are escaped again as &#44;, so
                    ' LoadToDo splits the line the same way.
                    If -5 > remain.TotalSeconds AndAlso ToDo(d).repeat = False Then

                        '過去設定へ変更
                        Try
                            ToDo(d).enable = False
                        Catch ex As Exception
                            DebugMsgBox("Form1.CheckToDo ToDo(" & d & "i).enable = False ", ex)
                        End Try


                        notice = ""
                        Try
                            notice = ToDo(d).enable & "," & ToDo(d).repeat & "," & ToDo(d).month & "," & ToDo(d).day & "," & ToDo(d).weekday & "," & ToDo(d).hour & "," & ToDo(d).minutes & "," & ToDo(d).todo.Replace(",", "&#44;") & "," & ToDo(d).notice.Replace(",", "&#44;") & "," & ToDo(d).run.Replace(",", "&#44;") & "," & ToDo(d).notice_enable
                            My.Settings("ToDo" & ToDoSlot(d).ToString("00")) = notice
                        Catch ex As Exception
                            DebugMsgBox("Form1.CheckToDo i=" & d & " one=" & notice & " ", ex)
                            Exit Sub
                        End Try


                        My.Settings.Save()
                    End If


                    ' Reminders within NoticeBefore minutes. Those with a minute set fire at the
                    ' exact minute, but only in its first two seconds, so CheckToDo calls from
                    ' buttons later in that minute do not fire them again. With more than 60
                    ' seconds left they show a countdown instead. Entries without a minute are
                    ' only added to the list, gated by Mod0day.
                    If 0 <= CInt(remain.TotalMinutes) And CInt(remain.TotalMinutes) <= NoticeBefore Then

                        '<アラートタイムOK

                        If "" <> ToDo(d).minutes Then

                            If 0 = CInt(remain.TotalMinutes) And m.Second < 2 Then
                                TimeHasCome(AddRemainMsg(0, makeMessageFromToDo(d)), d)
                                btnPlusMinus.BackColor = bgColorActive
                            ElseIf 60 < remain.TotalSeconds Then
                                ShowCountDown(remain.TotalMinutes, makeMessageFromToDo(d), d)
                                If btnPlusMinus.BackColor = bgColorNormal Then btnPlusMinus.BackColor = bgColorNear
                            End If

                        Else
                            If "" <> ToDo(d).hour And "" = ToDo(d).minutes Then

                                If 0 = m.Minute Mod Mod0day Then AddRemainMsg(remain.TotalMinutes, makeMessageFromToDo(d))

                            Else

                                If 0 = m.Minute Mod Mod0day Then AddRemainMsg(-999, makeMessageFromToDo(d))

                            End If

                        End If

                    ElseIf 12 >= remain.TotalHours Then


                        ' Within 12 hours the message shows the remaining time; AddRemainMsg turns
                        ' 150 minutes into 2 hours.
                        If 0 = m.Minute Mod Mod0day Then AddRemainMsg(remain.TotalMinutes, makeMessageFromToDo(d))

                    ElseIf 4 >= remain.TotalDays Then
                        ' Parsing month/day without a time gives midnight today, so remain.Days
                        ' counts calendar days: 0 today, 1 tomorrow, 2 the day after. Each message
                        ' is added only on minutes divisible by its Mod value; with Mod1day 5,
                        ' that is at :00, :05, :10 and so on.
                        Dim s As DateTime = DateTime.Parse(DateTime.Now.Month & "/" & DateTime.Now.Day)
                        remain = x.Subtract(s)
                        Select Case remain.Days
                            Case 0
                                If 0 = m.Minute Mod Mod0day Then AddRemainMsg(-999, "きょうは、" & makeMessageFromToDo(d))
                            Case 1
                                If 0 = m.Minute Mod Mod1day Then AddRemainMsg(-999, "あしたは、" & makeMessageFromToDo(d))
                            Case 2
                                If 0 = m.Minute Mod Mod2day Then AddRemainMsg(-999, "あさっては、" & makeMessageFromToDo(d))
                            Case Else
                                '無し
                        End Select
                    End If

                End If
            Next d
        Catch ex As Exception
            DebugMsgBox("Form1.CheckToDo i=" & d, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a notice pop-up near the pointer, positioned after Show and clamped to the primary
    ''' screen. Its top is the pointer's Y minus i heights minus i, so pop-ups for different
    ''' reminder indexes stack upward. With height 60 and i 2, the top is 122 pixels above the
    ''' pointer; the alert's -2 places it below.
    ''' </summary>
    Private Sub PopNotice(ByVal msg As String, Optional ByVal i As Integer = 0)

        Dim x As Integer
        Dim y As Integer

        Dim alm As New AlermMsg
        With alm

            .lblMsg.Text = msg
            .BackColor = bgColorNotice

            .lblNotice.Text = ""
            .lblRun.Text = ""

            .Timer1.Interval = 12000
            .Timer1.Start()

            .TopMost = True

            .Owner = Me
            .Show()

            x = System.Windows.Forms.Cursor.Position.X - .Width
            y = System.Windows.Forms.Cursor.Position.Y - .Height * i - i
            If 0 > x Then x = 0
            If 0 > y Then y = 0
            If (x + .Width > Screen.PrimaryScreen.Bounds.Width) Then x = Screen.PrimaryScreen.Bounds.Width - .Width
            If (y + .Height > Screen.PrimaryScreen.Bounds.Height) Then y = Screen.PrimaryScreen.Bounds.Height - .Height
            .SetBounds(x, y, 0, 0, BoundsSpecified.Location)

        End With

    End Sub

    ''' <summary>
    ''' Shows the alarm pop-up when a time is reached, and i chooses what goes with it. -2 gives the
    ''' alert sound and -1 (the default) the break sound. A valid reminder index gives its run text
    ''' plus its own notice, or AlermSound when that notice is empty. Any other value shows the text
    ''' only.
    ''' </summary>
    Public Sub TimeHasCome(ByVal msg As String, Optional ByVal i As Integer = -1)

        Dim alm As New AlermMsg
        Try
            With alm
                Dim x As Integer
                Dim y As Integer

                .lblMsg.Text = msg
                .BackColor = bgColorActive
                .lblNotice.Text = ""
                .lblRun.Text = ""
                If -2 = i Then
                    If AlermSoundEnable And AlermSound.Length Then
                        .lblNotice.Text = AlermSound
                    End If
                ElseIf -1 = i Then
                    If LockSoundEnable And LockSound.Length Then
                        .lblNotice.Text = LockSound
                    End If
                ElseIf 0 <= i And i <= ToDo.Length - 1 Then
                    .lblRun.Text = ToDo(i).run
                    If ToDo(i).notice_enable = True Then

                        If 0 <> ToDo(i).notice.Length Then
                            .lblNotice.Text = ToDo(i).notice
                        Else
                            .lblNotice.Text = AlermSound
                        End If

                    End If
                End If
                .Timer1.Interval = 15000
                .Timer1.Start()
                ' Pending window messages are processed before and after Show; the position is
                ' then computed from the shown pop-up's size.
                Application.DoEvents()

                .Owner = Me
                .Show()
                Application.DoEvents()

                x = System.Windows.Forms.Cursor.Position.X - .Width
                ' Same stacking formula as PopNotice. The default -1 puts the pop-up one height
                ' plus one pixel below the pointer, and -2 puts it two heights plus two pixels
                ' below.
                y = System.Windows.Forms.Cursor.Position.Y - .Height * i - i
                If 0 > x Then x = 0
                If 0 > y Then y = 0
                If (x + .Width > Screen.PrimaryScreen.Bounds.Width) Then x = Screen.PrimaryScreen.Bounds.Width - .Width
                If (y + .Height > Screen.PrimaryScreen.Bounds.Height) Then y = Screen.PrimaryScreen.Bounds.Height - .Height

                .SetBounds(x, y, 0, 0, BoundsSpecified.Location)

            End With
        Catch ex As Exception
            DebugMsgBox("TimeHasCome " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Formats msg by remain in minutes, appends it to the rotation list and returns the text. A
    ''' negative remain keeps msg as is, and 0 means now. 1 to 60 gives minutes, up to 1440 whole
    ''' hours, and above that whole days: 90 gives 1 hour and 3000 gives 2 days. An empty msg
    ''' returns an empty string and adds nothing.
    ''' </summary>
    Private Function AddRemainMsg(ByVal remain As Integer, ByVal msg As String, Optional ByVal add As String = "") As String
        Dim t As String = ""
        If 0 <> msg.Length Then
            If remain < 0 Then
                t = msg
            ElseIf 0 = remain Then
                t = "ただいま " & msg & " の時間 " & Postfix
            ElseIf (0 < remain) And (remain <= 60) Then
                t = Prefix & " " & remain & " 分で " & msg & " " & Postfix
            ElseIf remain <= (60 * 24) Then
                t = Prefix & " " & remain \ 60 & " 時間もすると " & msg & " " & Postfix
            Else
                t = Prefix & " " & remain \ 60 \ 24 & " 日もすると " & msg & " " & Postfix
            End If
            If t.Length Then

                If add.Length <> 0 Then t = t & " ( " & add & " )"

                Try
                    ' Growing to RemainCount + 1 keeps one spare slot, matching the one-element
                    ' arrays CheckToDo starts with.
                    ReDim Preserve RemainMin(RemainCount + 1)
                    ReDim Preserve RemainMsg(RemainCount + 1)
                    RemainMin(RemainCount) = remain
                    RemainMsg(RemainCount) = t
                    RemainCount = RemainCount + 1
                Catch ex As Exception
                    DebugMsgBox("AddRemainMsg RemainMsg(" & RemainCount & ") = " & t, ex)
                End Try
            End If

        End If

        AddRemainMsg = t
    End Function

    ''' <summary>
    ''' Builds the break message and adds it to the rotation list. Before the break it counts down,
    ''' naming any logoff, shutdown or reboot that will follow. During the break it shows the break
    ''' time left: with a countdown of -120 and LockMinutes 10, 480 seconds remain and the note
    ''' reads 8 minutes.
    ''' </summary>
    Private Function LockRemainMsg() As String
        Dim add As String = ""

        Dim one As String
        If 0 < LockRemainCountDown Then
            If LockAfter = "シャットダウン" Or LockAfter = "再起動" Or LockAfter = "ログオフ" Then
                add = LockAfter
            End If
            ' From 65 seconds up the minutes form is used, so 125 seconds shows 2 minutes. At 64
            ' seconds or less the fixed "soon" text is used.
            If 65 <= LockRemainCountDown Then
                one = AddRemainMsg(LockRemainCountDown \ 60, LockMsg, add)
            Else
                one = AddRemainMsg(-999, "まもなく " & LockMsg & " の時間 " & Postfix, add)
            End If
        Else
            If 65 < LockRemainCountDown + LockMinutes * 60 Then
                add = "あと " & (LockRemainCountDown + LockMinutes * 60) \ 60 & " 分"
            Else
                add = "あとすこし"
            End If
            If LockAfter = "シャットダウン" Or LockAfter = "再起動" Or LockAfter = "ログオフ" Then
                add = add & "で" & LockAfter
            End If
            one = AddRemainMsg(0, LockMsg, add)

        End If

        Return one
    End Function

    ''' <summary>
    ''' Returns the reminder text followed by its set date and time fields in parentheses. Unset
    ''' fields are left out, and a disabled entry or an index past the end gives an empty string.
    ''' </summary>
    Private Function makeMessageFromToDo(ByVal i As Integer) As String
        Dim one As String
        Dim add As String = ""
        one = ""
        If i < ToDo.Length Then
            With ToDo(i)
                If .enable = True Then
                    add = .todo
                    If Not "" = .month Then
                        one = one & .month & "月 "
                    End If
                    If Not "" = .day Then
                        one = one & .day & "日 "
                    End If
                    If Not "" = .weekday Then
                        one = one & .weekday & "曜 "
                    End If
                    If Not "" = .hour Then
                        one = one & .hour & "時 "
                    End If
                    If Not "" = .minutes Then
                        one = one & .minutes & "分 "
                    End If
                    If Not "" = one Then
                        add = add & " ( " & one & ")"
                    End If
                End If
            End With
        End If

        makeMessageFromToDo = add

    End Function

#End Region

#Region "Form Closing"

#Region "管理パスワード問合せ"

    ''' <summary>
    ''' Closing asks for the administrator password and is cancelled unless it matches Passwd. When
    ''' Windows itself is shutting down the check is skipped, so this handler never cancels a system
    ''' shutdown.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If CloseReason.WindowsShutDown <> e.CloseReason Then

            Dim lf As New LoginForm
            lf.Text = "管理パスワード入力"
            lf.UsernameTextBox.Text = My.User.Name
            lf.ShowDialog(Me)
            If Passwd <> lf.PasswordTextBox.Text Then
                e.Cancel = True
                Exit Sub
            End If

        End If

    End Sub

#End Region

#End Region

#Region "cryption"
    ''' <summary>
    ''' Encrypts str as UTF-8 with DES and returns Base64. Key and IV both come from the same key
    ''' string, fitted to DES's 8 bytes by ResizeBytesArray, so DecryptString with the same key
    ''' string reverses it.
    ''' </summary>
    Public Shared Function EncryptString(ByVal str As String, ByVal key As String) As String
        '文字列をバイト配列に変換する
        Dim bytesIn As Byte() = System.Text.Encoding.UTF8.GetBytes(str)

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        'キーを生成するためのSalt（ソルト）
        Dim sk As Byte() = System.Text.Encoding.UTF8.GetBytes(key)

        '共有キーと初期化ベクタを作成
        des.Key = ResizeBytesArray(sk, des.Key.Length)
        des.IV = ResizeBytesArray(sk, des.IV.Length)

        '暗号化されたデータを書き込むためのMemoryStream
        Dim msOut As New System.IO.MemoryStream()

        '暗号化するためのICryptoTransformを作成
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = des.CreateEncryptor()

        '書き込むためのCryptoStreamの作成
        Dim cs As New System.Security.Cryptography.CryptoStream(msOut, _
            encryptor, System.Security.Cryptography.CryptoStreamMode.Write)

        '暗号化するデータを書き込む
        cs.Write(bytesIn, 0, bytesIn.Length)

        '最後の処理
        cs.FlushFinalBlock()

        '暗号化されたデータを取得する
        Dim bytesOut As Byte() = msOut.ToArray()

        '閉じる
        cs.Close()
        msOut.Close()

        ' Base64 keeps the result storable as a registry string and as a settings value.
        Return System.Convert.ToBase64String(bytesOut)
    End Function

    ''' <summary>
    ''' Reverses EncryptString with the same key derivation. Invalid Base64 or a failed decryption
    ''' throws, and CheckSetting1st and IsRegisted wrap their calls in Try.
    ''' </summary>
    Public Shared Function DecryptString(ByVal str As String, ByVal key As String) As String

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        '復号化キーを生成するためのSalt
        '暗号化のときと合わせる 
        Dim sk As Byte() = System.Text.Encoding.UTF8.GetBytes(key)

        '共有キーと初期化ベクタを作成
        des.Key = ResizeBytesArray(sk, des.Key.Length)
        des.IV = ResizeBytesArray(sk, des.IV.Length)

        '暗号化されたデータをメモリ上に読み込む
        Dim bytesIn As Byte() = System.Convert.FromBase64String(str)

        '読み込むためのMemoryStreamを作成
        Dim msOut As New System.IO.MemoryStream(bytesIn)

        '復号化するためのICryptoTransformを作成
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor()

        '読み込むためのCryptoStreamの作成
        Dim cs As New System.Security.Cryptography.CryptoStream(msOut, _
            decryptor, System.Security.Cryptography.CryptoStreamMode.Read)

        '復号化されたデータを読み込む
        Dim sr As New System.IO.StreamReader(cs, System.Text.Encoding.UTF8)
        Dim result As String = sr.ReadToEnd()

        '閉じる
        sr.Close()
        cs.Close()
        msOut.Close()

        Return result
    End Function

    ''' <summary>
    ''' Fits a key to newSize bytes. A shorter array is copied and zero-padded; a longer one is
    ''' folded by XOR-ing each byte into position i Mod newSize. With 10 bytes and newSize 8, bytes
    ''' 8 and 9 are XORed into positions 0 and 1.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        Dim newBytes(newSize - 1) As Byte
        If bytes.Length <= newSize Then
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            Dim j As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(j) = CType((newBytes(j) Xor bytes(i)), Byte)
                j += 1
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next i
        End If
        Return newBytes
    End Function
#End Region

End Class
