Public Class AlermMsg

    Private Sub AlermMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Me.lblNotice.Visible = False
        Me.lblRun.Visible = False
        ' Shrinks the form to just the message label. The hidden labels only carry the command and
        ' sound path.
        Me.Height = Me.lblMsg.Height + 2
    End Sub

    Private Sub AlermMsg_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The launch and the sound have separate Try blocks, so a failed launch still lets the
        ' sound play.
        Try
            Dim buf As String
            buf = ""
            If (Me.lblRun.Text.Length <> 0) Then
                buf = Me.lblRun.Text
                If (buf.Length <> 0) Then
                    Try
                        ' Process.Start returns Nothing when no new process is started, for
                        ' example when an existing one is reused. That case is logged as a
                        ' failure.
                        If (Process.Start(buf) Is Nothing) Then
                            DebugMsgBox(buf & " の実行に失敗しました。", Nothing)
                        End If
                    Catch ex As Exception
                        DebugMsgBox("AlermMsg_Load Process.Start " & buf & vbCrLf & ex.Message, Nothing)
                    End Try
                End If
            End If
        Catch ex As Exception
            DebugMsgBox("AlermMsg_Load " & Me.lblRun.Text & " " & ex.Message, Nothing)
        End Try
        Try
            If (Me.lblNotice.Text.Length <> 0) Then
                If (IO.File.Exists(Me.lblNotice.Text)) Then
                    If (ObjMMC IsNot Nothing) Then
                        DebugMsgBox("ObjMMC.Status=" & ObjMMC.Status & " ( 0:playing )", Nothing)
                        If (ObjMMC.Status = clsMMCI.PlayerState.Playing) Then
                            ' The previous clip gets about 1.5 seconds more before being stopped.
                            ' The UI is blocked during the sleep.
                            Application.DoEvents()
                            System.Threading.Thread.Sleep(1500)
                            Application.DoEvents()

                            ObjMMC.StopPlayer()
                        End If
                        ObjMMC.Close()
                    Else
                        ObjMMC = New clsMMCI
                    End If
                    ObjMMC.FileName = Me.lblNotice.Text
                    ObjMMC.Open()
                    ObjMMC.Play(0)
                    ' Extends the auto-close to the clip length. For example, with an interval of
                    ' 5000 and a Length of 8000, the form closes after 8000.
                    If (ObjMMC.Length > Me.Timer1.Interval) Then
                        Me.Timer1.Interval = CInt(ObjMMC.Length)
                    End If
                ElseIf (0 = Me.lblNotice.Text.IndexOf("http://")) Then
                    Try
                        Process.Start(Me.lblNotice.Text)
                    Catch ex As Exception
                        DebugMsgBox("AlermMsg_Load Process.Start " & Me.lblNotice.Text & vbCrLf & ex.Message, Nothing)
                    End Try
                End If
            End If
        Catch ex As Exception
            DebugMsgBox("AlermMsg_Load " & Me.lblNotice.Text & " " & ex.Message, Nothing)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

    Private Sub lblMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMsg.Click
        Me.Close()
    End Sub

    Private Sub AlermMsg_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
    End Sub

    Private Sub AlermMsg_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If (ObjMMC IsNot Nothing) Then
            If (ObjMMC.Status = clsMMCI.PlayerState.Playing) Then
                ObjMMC.StopPlayer()
            End If
            ObjMMC.Close()
        End If
        ' Puts a maximized owner back on top once this topmost pop-up has gone.
        If (Me.Owner.WindowState = FormWindowState.Maximized) Then
            Me.Owner.TopMost = True
        End If
    End Sub
End Class
