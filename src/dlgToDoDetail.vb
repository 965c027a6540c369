' A dialog for editing one to-do entry's details: a file to run at the entry's time and an
' optional alarm sound. The sound path is kept in the hidden label lblAlermSound. Load,
' SelectFile, the checkbox handlers and drag-drop all read or write that label, and each time it
' is set the checkbox caption is rebuilt from the file name without its extension. OK and Cancel
' only set DialogResult and close the form. TestNow previews the alarm window using the values
' currently entered.
Imports System.IO

Public Class dlgToDoDetail
    ''' <summary>
    ''' Hides the two bookkeeping labels and sets the checkbox caption. An empty sound path gives
    ''' the prompt to choose a file or drop a URL; otherwise, for example, "C:\Sounds\chime.wav"
    ''' becomes "chime で知らせる".
    ''' </summary>
    Private Sub dlgToDoDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblIndex.Visible = False
        lblAlermSound.Visible = False
        If lblAlermSound.Text = "" Then
            chkAlermSound.Text = "音で知らせる(ファイルを選択または URLをドロップ)"
        Else
            chkAlermSound.Text = Path.GetFileNameWithoutExtension(lblAlermSound.Text) & " で知らせる"
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick the file to run, starting in the Windows Media folder with text files as
    ''' the default filter (FilterIndex is 1-based); txtRun is updated only when FileName is
    ''' non-empty after the dialog closes.
    ''' </summary>
    Private Sub btnOpenRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenRun.Click
        Me.OpenFileDialog1.Title = Me.txtToDo.Text + "の時刻に実行するファイルを選択"
        Me.OpenFileDialog1.InitialDirectory = "C:\WINDOWS\Media\"
        ' Clearing FileName first means a cancelled dialog leaves it empty, so the check below
        ' leaves txtRun unchanged.
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Filter =
            "テキスト ファイル(*.txt;*.log)|*.txt;*.log|" &
             "実行可能ファイル(*.exe;*.cmd;*.bat)|*.exe;*.cmd;*.bat|" &
             "Officeドキュメント(*.xls;*.xlsx;*.xlsm;*.doc;*.docx;*.docm;*.ppt;*.pptx;*.pptm)|*.xls;*.xlsx;*.xlsm;*.doc;*.docx;*.docm;*.ppt;*.pptx;*.pptm|" &
            "すべてのファイル(*.*)|*.*"
        Me.OpenFileDialog1.FilterIndex = 1
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.OpenFileDialog1.Multiselect = False
        Me.OpenFileDialog1.ShowHelp = False
        Me.OpenFileDialog1.ShowReadOnly = True
        Me.OpenFileDialog1.ReadOnlyChecked = True
        Me.OpenFileDialog1.CheckFileExists = True
        Me.OpenFileDialog1.CheckPathExists = True
        Me.OpenFileDialog1.AddExtension = True
        Me.OpenFileDialog1.ValidateNames = True
        Me.OpenFileDialog1.ShowDialog(Me)
        If Me.OpenFileDialog1.CheckFileExists() AndAlso Me.OpenFileDialog1.FileName.Length > 0 Then
            Me.txtRun.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Shows a sound-file picker that opens in the folder of the current sound path; on OK it
    ''' stores the chosen path, updates the caption and checks the box. If no path is held
    ''' afterwards, the box is unchecked and the caption reset, so the checkbox stays checked only
    ''' when a sound is set.
    ''' </summary>
    Private Sub SelectFile()
        With Me.OpenFileDialog1
            '最初に表示されるフォルダを指定する
            .FileName = ""
            .Title = Me.txtToDo.Text + " の時刻に再生するファイルを選択"
            If Me.lblAlermSound.Text.Length <> 0 Then
                ' The stored text may be a dropped URL rather than a path, and the Path methods
                ' can throw on it; the exception is swallowed so the fallback below applies.
                Try
                    .InitialDirectory = Path.GetDirectoryName(Me.lblAlermSound.Text)
                    .FileName = Path.GetFileName(Me.lblAlermSound.Text)
                Catch ex As Exception
                End Try
            End If
            ' When no initial directory is set, falls back to the Windows Media folder and clears
            ' FileName so that a bare name is not pre-filled without its folder.
            If .InitialDirectory.Length = 0 Then
                .InitialDirectory = "C:\WINDOWS\Media\"
                .FileName = ""
            End If

            .Filter = "サウンドファイル(*.mp3;*.mid;*.au;*.wav)|*.mp3;*.mid;*.au;*.wav"
            If DialogResult.OK = .ShowDialog(Me) AndAlso .FileName.Length <> 0 Then
                Me.lblAlermSound.Text = .FileName
                Me.chkAlermSound.Text = Path.GetFileNameWithoutExtension(Me.lblAlermSound.Text) & " で知らせる"
                Me.chkAlermSound.Checked = True
            End If
            If Me.lblAlermSound.Text = "" Then
                chkAlermSound.Text = "音で知らせる(ファイルを選択または URLをドロップ)"
                chkAlermSound.Checked = False
            End If
        End With
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        SelectFile()
    End Sub


    ''' <summary>
    ''' Keeps the select button against the checkbox's right edge whenever the checkbox is resized;
    ''' for example, Left 10 and Width 200 put the button at 210.
    ''' </summary>
    Private Sub chkAlermSound_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlermSound.Resize
        Me.btnSelectFile.Left = Me.chkAlermSound.Left + Me.chkAlermSound.Width
    End Sub

    ''' <summary>
    ''' Checking the box with no sound path either offers the sound in data.AlermSound or opens the
    ''' picker. SelectFile may uncheck the box again, which re-enters this handler with Checked
    ''' False and does nothing.
    ''' </summary>
    Private Sub chkAlermSound_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlermSound.CheckedChanged
        If Me.chkAlermSound.Checked AndAlso Me.lblAlermSound.Text.Length = 0 Then
            If data.AlermSound.Length <> 0 Then
                ' No is the default button, so pressing Enter opens the picker instead.
                If vbYes = MsgBox("たちまちアラームに設定された音を再生しますか？", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) Then
                    Me.lblAlermSound.Text = data.AlermSound
                Else
                    SelectFile()
                End If
            Else
                SelectFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A dragged link is recognised by the "UniformResourceLocator" format and gets the link
    ''' cursor, and files get the copy cursor; anything else gets None, so it cannot be dropped.
    ''' </summary>
    Private Sub chkAlermSound_DragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles chkAlermSound.DragEnter
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then 'ドラッグされているものがファイルの場合
            'ドラッグ中のマウスカーソルをコピーの形にする
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub chkAlermSound_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles chkAlermSound.DragDrop
        'ファイルがドロップされたとき
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            ' For a link, the URL is read from the Text format of the same data object.
            Me.lblAlermSound.Text = CStr(e.Data.GetData(DataFormats.Text))
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ドロップされたすべてのファイル名を取得
            Me.lblAlermSound.Text = e.Data.GetData(DataFormats.FileDrop)(0) '(ファイル名)
        End If
        ' When several files are dropped, only the first one is stored above; the caption and
        ' check are updated only if something non-empty was stored.
        If Me.lblAlermSound.Text.Length <> 0 Then
            Me.chkAlermSound.Text = Path.GetFileNameWithoutExtension(Me.lblAlermSound.Text) & " で知らせる"
            Me.chkAlermSound.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the alarm window as a live preview with the current title, sound and run file, placed
    ''' near the mouse pointer and kept on the primary screen, and disposes it once it closes.
    ''' </summary>
    Private Sub TestNow_Click(sender As System.Object, e As System.EventArgs) Handles TestNow.Click
        Dim i As Integer = 0
        Dim frm As New AlermMsg
        Try
            With frm
                .lblNotice.Text = ""
                .lblRun.Text = ""
                .BackColor = bgColorActive
                .lblMsg.Text = "ただいま " & Me.txtToDo.Text & " の時間 " & data.Postfix
                ' The sound is shown only when the box is checked; an empty path falls back to
                ' data.AlermSound.
                If Me.chkAlermSound.Checked Then
                    If Me.lblAlermSound.Text.Length <> 0 Then
                        .lblNotice.Text = Me.lblAlermSound.Text
                    Else
                        .lblNotice.Text = data.AlermSound
                    End If
                End If
                frm.lblRun.Text = Me.txtRun.Text
                ' Sets the preview form's timer interval to 20000 ms, i.e. 20 seconds, and starts
                ' it before the form is shown.
                frm.Timer1.Interval = 20000
                frm.Timer1.Start()

                Dim intX As Integer
                Dim intY As Integer
                ' Puts the window's right edge at the pointer; with i at 0 the vertical term
                ' reduces to the pointer's Y minus nothing, so the top edge sits at the pointer.
                intX = System.Windows.Forms.Cursor.Position.X - .Width
                intY = System.Windows.Forms.Cursor.Position.Y - .Height * i - i

                ' Clamps to the top-left first, then to the primary screen's right and bottom
                ' edges; for example, on a 1920-wide screen an X of 1700 with width 400 becomes
                ' 1520.
                If intX < 0 Then
                    intX = 0
                End If
                If intY < 0 Then
                    intY = 0
                End If

                '画面からはみ出さないように
                If intX + frm.Width > Screen.PrimaryScreen.Bounds.Width Then
                    intX = Screen.PrimaryScreen.Bounds.Width - frm.Width
                End If
                If intY + frm.Height > Screen.PrimaryScreen.Bounds.Height Then
                    intY = Screen.PrimaryScreen.Bounds.Height - frm.Height
                End If

                ' Only the location is applied, since BoundsSpecified.Location makes the zero
                ' width and height ignored; the Manual start position keeps ShowDialog from moving
                ' the form elsewhere.
                .SetBounds(intX, intY, 0, 0, BoundsSpecified.Location)
                .StartPosition = FormStartPosition.Manual
                frm.ShowDialog(Me)
                frm.Dispose()
            End With
        Catch ex As Exception
            ' Any failure while building or showing the preview is reported through DebugMsgBox
            ' with the exception message.
            DebugMsgBox("TimeHasCome " & ex.Message, Nothing)
        End Try
    End Sub
End Class
