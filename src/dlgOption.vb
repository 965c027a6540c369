''' <summary>
''' Options dialog that opens collapsed to a height of 198 and expands to its designer height only
''' after Button1's password prompt, which also shows the registration button and enables the
''' lock-period and timeout controls when the typed password equals data.Passwd. The alarm sound is
''' kept as a path or URL in the hidden label lblAlermSound. It can be set from the file picker,
''' from a drag-drop onto the checkbox, or by reusing data.AlermSound, and each of these refreshes
''' the checkbox caption through data.StretchString. OK and LockNow close with DialogResult.OK,
''' LockNow first zeroing LockRemain, while Cancel closes with Cancel.
''' </summary>
Public Class dlgOption
    ''' <summary>
    ''' Designer height, captured in Load before the form is shrunk and restored by Button1_Click.
    ''' </summary>
    Private FullHeight As Integer
    Private Sub dlgOption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FullHeight = Me.Height
        Me.Height = 198

        ' Prefix and Postfix start read-only, and a double-click on either makes it editable and
        ' focuses it.
        Prefix.ReadOnly = True
        Postfix.ReadOnly = True

        lblAlermSound.Visible = False
        ' A sound path already in the label gives a caption of the file name without extension,
        ' cut to 22 by data.StretchString, plus a suffix; an empty label gives the generic prompt
        ' asking for a file or a dropped URL.
        If lblAlermSound.Text = "" Then
            chkAlermSound.Text = "音で知らせる(ファイルを選択または URLをドロップ)"
        Else
            chkAlermSound.Text = data.StretchString(System.IO.Path.GetFileNameWithoutExtension(lblAlermSound.Text), 22) & " で知らせる"
        End If

        ' These controls stay disabled until Button1_Click checks the password.
        LockPeriod.Enabled = False
        LockMinutes.Enabled = False
        BackEnable.Enabled = False
        WhenTimeOut.Enabled = False
        If Form1.IsRegisted Then
            btnRegist.Text = "登録(済)"
        Else
            btnRegist.Text = "登録(未)"
        End If
        btnRegist.Visible = False
        btnRegist.Enabled = False

    End Sub

    Private Sub Prefix_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Prefix.MouseDoubleClick
        Prefix.ReadOnly = False
        Prefix.Focus()
    End Sub

    Private Sub Postfix_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Postfix.DoubleClick
        Postfix.ReadOnly = False
        Postfix.Focus()

    End Sub

    Private Sub LockPeriod_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LockPeriod.Leave
        ' The remaining value is capped to the period before the period becomes its maximum; for
        ' example, remain 30 and period 20 give remain 20 with maximum 20.
        If LockRemain.Value > LockPeriod.Value Then
            LockRemain.Value = LockPeriod.Value
        End If
        LockRemain.Maximum = LockPeriod.Value
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub LockNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockNow.Click
        ' Zeroes the remaining count, then closes exactly as OK_Button does.
        LockRemain.Value = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lf As New LoginForm

        lf.UsernameTextBox.Text = My.User.Name
        lf.Text = "管理パスワード入力"
        lf.ShowDialog(Me)
        ' A wrong or empty password still expands the dialog and shows the registration button;
        ' only the lock and timeout controls stay disabled.
        Dim mkCanChange As Boolean = False
        If data.Passwd = lf.PasswordTextBox.Text Then
            mkCanChange = True
        End If
        btnRegist.Visible = True
        btnRegist.Enabled = True
        LockPeriod.Enabled = mkCanChange
        LockMinutes.Enabled = mkCanChange
        ' With data.EndTrial set, BackEnable is forced off and WhenTimeOut is fixed to the return
        ' text and disabled, whatever the password was.
        If data.EndTrial Then
            BackEnable.Checked = False
            BackEnable.Enabled = False
            WhenTimeOut.Text = "もどる"
            WhenTimeOut.Enabled = False
        Else
            BackEnable.Enabled = mkCanChange
            WhenTimeOut.Enabled = mkCanChange
        End If
        Me.Height = FullHeight
        lf.Dispose()
    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        Try
            ' The trial flag is cleared and the caption set to registered only when
            ' Form1.GiveMeRegist returns True; any exception is shown with its stack trace.
            If Form1.GiveMeRegist Then
                data.EndTrial = False
                btnRegist.Text = "登録(済)"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    Private Sub chkAlermSound_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlermSound.CheckStateChanged
        ' Acts only when the box becomes checked with no sound chosen yet, so unchecking keeps the
        ' stored path; a stored data.AlermSound is offered for reuse, with No as the default
        ' button, before falling back to the picker.
        If chkAlermSound.Checked AndAlso lblAlermSound.Text.Length = 0 Then
            If data.AlermSound.Length <> 0 Then

                If MsgBox("たちまちアラームに設定された音を再生しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    lblAlermSound.Text = data.AlermSound
                Else
                    SelectFile()
                End If
            Else
                SelectFile()
            End If
        End If
    End Sub

    Private Sub SelectFile()
        With OpenFileDialog1
            .FileName = ""
            .Title = LockMsg.Text & " の時刻に再生するファイルを選択"
            If lblAlermSound.Text.Length <> 0 Then
                ' GetDirectoryName and GetFileName can throw on a value that is not a valid path,
                ' such as some URLs; the error is ignored and the defaults remain.
                Try
                    .InitialDirectory = System.IO.Path.GetDirectoryName(lblAlermSound.Text)
                    .FileName = System.IO.Path.GetFileName(lblAlermSound.Text)

                Catch ex As Exception

                End Try
            End If
            ' With no directory derived, the picker starts in the Windows media folder with no
            ' file name.
            If .InitialDirectory.Length = 0 Then
                .InitialDirectory = "C:\WINDOWS\Media\"
                .FileName = ""
            End If
            .Filter = "サウンドファイル(*.mp3;*.mid;*.au;*.wav)|*.mp3;*.mid;*.au;*.wav"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK AndAlso .FileName.Length <> 0 Then

                lblAlermSound.Text = .FileName
                chkAlermSound.Text = data.StretchString(System.IO.Path.GetFileNameWithoutExtension(lblAlermSound.Text), 22) & " で知らせる"
                chkAlermSound.Checked = True
            End If
        End With
        ' A cancelled pick with no earlier sound leaves the label empty, so the box is unchecked
        ' again and the prompt caption restored.
        If lblAlermSound.Text = "" Then
            chkAlermSound.Text = "音で知らせる(ファイルを選択または URLをドロップ)"
            chkAlermSound.Checked = False
        End If
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        SelectFile()
    End Sub

    Private Sub chkAlermSound_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlermSound.Resize
        ' Keeps the select button directly right of the checkbox as its caption width changes.
        btnSelectFile.Left = chkAlermSound.Left + chkAlermSound.Width
    End Sub

    Private Sub chkAlermSound_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles chkAlermSound.DragEnter
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub chkAlermSound_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles chkAlermSound.DragDrop
        ' A URL drag takes the link's text, which is checked first; a file drop takes only the
        ' first dropped file.
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            lblAlermSound.Text = CStr(e.Data.GetData(DataFormats.Text))
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            lblAlermSound.Text = e.Data.GetData(DataFormats.FileDrop)(0)
        End If
        If lblAlermSound.Text.Length <> 0 Then
            chkAlermSound.Text = data.StretchString(System.IO.Path.GetFileNameWithoutExtension(lblAlermSound.Text), 22) & " で知らせる"
            chkAlermSound.Checked = True
        End If

    End Sub
End Class
