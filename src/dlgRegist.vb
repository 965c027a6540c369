''' <summary>
''' Modal dialog that reports OK or Cancel to its caller through DialogResult; its query button,
''' after confirmation, opens a registration web form in the default browser with data.Setting1st
''' and the machine name as query parameters.
''' </summary>
Public Class dlgRegist
   Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
      ' Setting DialogResult before closing lets the ShowDialog caller tell which button ended the
      ' dialog.
      DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
   End Sub

   Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
      DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.Close()
   End Sub

   Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
      If MsgBoxResult.Ok = MsgBox("ブラウザを起動して WEBフォームから利用登録の申請を行います。" + vbCrLf + "よろしいですか？", MsgBoxStyle.OkCancel, Nothing) Then
         Try
            System.Diagnostics.Process.Start("http://registration.example/galravel/regkey.php?d=" & data.Setting1st & "&m=" & My.Computer.Name)
         Catch ex As Exception
            ' Launch failures are reported here rather than thrown, so the dialog stays open.
            data.DebugMsgBox("dlgRegist 登録申請 Process.Start " & vbCrLf & ex.Message, Nothing)
         End Try
      End If
   End Sub

   Private Sub btnMakeKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeKey.Click

   End Sub

   Private Sub dlgRegist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

   End Sub
End Class
