''' <summary> たちまちアラームの設定 </summary>
Public Class dlgAlert
    Private Sub dlgAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Prefix and Postfix start read-only and become editable only after a double-click on each
        ' of them.
        Prefix.ReadOnly = True
        Postfix.ReadOnly = True

        ' 書式をセットされていなければ、デフォルトを設定
        If txtAlert.Text.Length = 0 Then
            txtAlert.Text = "たちまちアラーム"
            ' Selecting the default text means the first keystroke replaces it.
            Call txtAlert.SelectAll()
        End If
        ' This hidden label holds the full sound path or URL; the checkbox text shows only the
        ' name derived from it.
        Me.lblAlermSound.Visible = False
        If lblAlermSound.Text = "" Then
            chkAlermSound.Text = "音で知らせる(ファイルを選択または URLをドロップ)"
        Else
            Me.chkAlermSound.Text = StretchString(IO.Path.GetFileNameWithoutExtension(Me.lblAlermSound.Text), 22) & " で知らせる"
        End If
    End Sub

    Private Sub dlgAlert_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'フォームの表示時にフォーカスを取得
        txtAlert.Focus()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Clearing the alert text on cancel means a caller reading txtAlert afterwards gets an
        ' empty string.
        Me.txtAlert.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub Prefix_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Prefix.MouseDoubleClick
        Prefix.ReadOnly = False
        Prefix.Focus()
    End Sub

    Private Sub Postfix_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Postfix.MouseDoubleClick
        Postfix.ReadOnly = False
        Postfix.Focus()
    End Sub

    Private Sub chkAlermSound_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlermSound.CheckedChanged
        '「音で知らせる」がチェックされて、サウンドファイルのフルパス名がセットされていなければ、ファイル選択ダイアログを実行
        If chkAlermSound.Checked And Me.lblAlermSound.Text.Length = 0 Then Call SelectFile()
    End Sub

    Private Sub SelectFile()
        With OpenFileDialog1
            .FileName = ""
            If Me.txtAlert.Text.Length <> 0 Then
                .Title = Me.txtAlert.Text & " の時刻に再生するファイルを選択"
            Else
                .Title = "たちまちアラーム の時刻に再生するファイルを選択"
            End If

            If Me.lblAlermSound.Text.Length <> 0 Then
                ' Exceptions from parsing the stored value, such as a URL that is not a valid
                ' path, are ignored, and the dialog falls back to the defaults below.
                Try
                    .InitialDirectory = IO.Path.GetDirectoryName(Me.lblAlermSound.Text)
                    .FileName = IO.Path.GetFileName(Me.lblAlermSound.Text)
                Catch ex As Exception
                End Try
            End If

            ' InitialDirectory is still empty when no path was stored or the stored value had no
            ' folder part, as with "a.wav".
            If .InitialDirectory.Length = 0 Then
                .InitialDirectory = "C:\WINDOWS\Media\"
                .FileName = ""
            End If

            '[Title/Filter/FilterIndex/RestoreDirectory プロパティ]
            .Filter = "サウンドファイル(*.mp3;*.mid;*.au;*.wav)|*.mp3;*.mid;*.au;*.wav"
            ' Cancelling the dialog leaves any earlier path unchanged.
            If Windows.Forms.DialogResult.OK = .ShowDialog(Me) Then
                If .FileName.Length <> 0 Then
                    Me.lblAlermSound.Text = .FileName
                    Me.chkAlermSound.Text = StretchString(IO.Path.GetFileNameWithoutExtension(Me.lblAlermSound.Text), 22) & " で知らせる"
                    ' Setting Checked raises CheckedChanged again, but the path is now set, so
                    ' SelectFile is not re-entered.
                    chkAlermSound.Checked = True
                End If
            End If
            ' If no path exists after the dialog, the box is unchecked; that event does nothing
            ' because Checked is false.
            If Me.lblAlermSound.Text = "" Then
                chkAlermSound.Text = "音で知らせる(ファイルを選択または URLをドロップ)"
                chkAlermSound.Checked = False
            End If
        End With
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        Call SelectFile()
    End Sub

    Private Sub chkAlermSound_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlermSound.Resize
        ' The button stays attached to the checkbox's right edge as its width changes, for example
        ' after its text is replaced.
        btnSelectFile.Left = chkAlermSound.Left + chkAlermSound.Width
    End Sub

    ''' <summary>
    ''' URL data is tested first, so a drop carrying both a URL and files is treated as a URL.
    ''' </summary>
    Private Sub chkAlermSound_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles chkAlermSound.DragEnter
        ' データが URL かどうか
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            ' URL なら、ドロップ許可
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイル かどうか調べる ' ファイルなら、ドロップ許可
            e.Effect = DragDropEffects.Copy
        Else
            ' URL でもファイルでもない時は、ドロップ不可にする
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub chkAlermSound_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles chkAlermSound.DragDrop
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            ' ドロップされたデータ (URL文字列) を取り出し
            Me.lblAlermSound.Text = CStr(e.Data.GetData(DataFormats.Text))
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first of several dropped files is used.
            Me.lblAlermSound.Text = e.Data.GetData(DataFormats.FileDrop)(0)
        End If
        If Me.lblAlermSound.Text.Length <> 0 Then
            Me.chkAlermSound.Text = StretchString(IO.Path.GetFileNameWithoutExtension(Me.lblAlermSound.Text), 22) & " で知らせる"
            Me.chkAlermSound.Checked = True
        End If
    End Sub

    ' 確認のための今すぐアラームを起動
    Private Sub TestNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestNow.Click
        ' Previews the alarm window with the current, unsaved settings.
        Dim SubForm As AlermMsg
        ' With index = -2, Y becomes cursor Y + 2 × Height + 2; for a 200×100 form and the cursor
        ' at (500, 300), the window goes to (300, 502) before clamping.
        Dim index As Integer = -2
        SubForm = New AlermMsg
        Try
            With SubForm
                .lblNotice.Text = ""
                .lblRun.Text = ""
                .BackColor = bgColorActive
                .lblMsg.Text = "ただいま " & Me.txtAlert.Text & " の時間 " & Me.Postfix.Text
                ' The sound path is shown only when the box is checked and a path exists.
                If Me.chkAlermSound.Checked = True And Me.lblAlermSound.Text.Length <> 0 Then .lblNotice.Text = Me.lblAlermSound.Text
                ' The timer is started before the form is shown modally.
                .Timer1.Interval = 20000 ' 20秒
                .Timer1.Start()

                Dim X As Integer = System.Windows.Forms.Cursor.Position.X - .Width
                Dim Y As Integer = System.Windows.Forms.Cursor.Position.Y - (.Height * index) - index
                ' These four checks keep the window fully on the primary screen, with the left and
                ' top edges taking priority over the right and bottom.
                If X < 0 Then X = 0
                If Y < 0 Then Y = 0
                If X + .Width > Screen.PrimaryScreen.Bounds.Width Then
                    X = Screen.PrimaryScreen.Bounds.Width - .Width
                End If
                If Y + .Height > Screen.PrimaryScreen.Bounds.Height Then
                    Y = Screen.PrimaryScreen.Bounds.Height - .Height
                End If
                ' Only the location is applied, so the zero width and height are ignored; Manual
                ' start position keeps ShowDialog from moving the window.
                Call .SetBounds(X, Y, 0, 0, System.Windows.Forms.BoundsSpecified.Location)
                .StartPosition = FormStartPosition.Manual
                SubForm.ShowDialog(Me)
                ' Dispose runs after the modal window closes.
                SubForm.Dispose()
            End With

        Catch ex As Exception
            ' Any error while building or showing the preview is reported through DebugMsgBox
            ' instead of propagating.
            Call DebugMsgBox("TimeHasCome " & ex.Message, Nothing)
        End Try
    End Sub

End Class
