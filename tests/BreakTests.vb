''' <summary>
''' Drives the break screen through Ui's queued answers: each test starts the bar, queues a
''' dlgOption answer that presses LockNow, clicks Zzz and watches the window state change. Admin
''' controls in dlgOption are reached by queuing Login answers before Button1 is pressed, one per
''' LoginForm it opens. The tests share My.Settings with later ones, so values changed inside Ui.Run
''' are checked after Reload and then saved back to what other tests expect. The trial flag in data
''' and the message boxes collected in Boxes show whether a change was kept or refused.
''' </summary>
Public Class BreakTests

    <Fact>
    Sub BreakNowComesAndGoesBackAndTheAdminSettingsAreKept()
        Ui.Run(Sub()
                   Settings.Password = "pw"
                   Settings.BackEnable = True
                   Dim bar As Form1 = StartBar()
                   Answer(Of dlgOption)(Sub(d) d.LockNow.PerformClick())
                   bar.Zzz.PerformClick()
                   Assert.True(WaitFor(Function() bar.WindowState = FormWindowState.Maximized, 5))
                   Assert.Contains("ただいま きゅうけい の時間", bar.lblAlert.Text)
                   ' With BackEnable on, the button is enabled and pressing it returns the window
                   ' to Normal.
                   Assert.True(bar.btnLittleMore.Enabled)
                   bar.btnLittleMore.PerformClick()
                   Assert.True(WaitFor(Function() bar.WindowState = FormWindowState.Normal, 5))

                   Dim locked, unlocked As Boolean
                   Answer(Of dlgOption)(Sub(d)
                                            Login("wrong")
                                            d.Button1.PerformClick()
                                            ' The wrong password keeps all four admin controls
                                            ' disabled; after the right one all four are enabled.
                                            locked = Not d.LockPeriod.Enabled And Not d.LockMinutes.Enabled And Not d.BackEnable.Enabled And Not d.WhenTimeOut.Enabled
                                            Login("pw")
                                            d.Button1.PerformClick()
                                            unlocked = d.LockPeriod.Enabled And d.LockMinutes.Enabled And d.BackEnable.Enabled And d.WhenTimeOut.Enabled
                                            d.BackEnable.Checked = False
                                            d.LockPeriod.Value = 30
                                            d.LockNow.PerformClick()
                                        End Sub)
                   bar.Zzz.PerformClick()
                   Assert.True(locked)
                   Assert.True(unlocked)
                   Assert.True(WaitFor(Function() bar.WindowState = FormWindowState.Maximized, 5))
                   ' With BackEnable cleared, the break screen offers no way back.
                   Assert.False(bar.btnLittleMore.Enabled)
               End Sub)
        Settings.Reload()
        Assert.False(Settings.BackEnable)
        Assert.Equal(30, Settings.LockPeriod)
        ' LockPeriod 50 is what SettingsAreNotSavedWhileTheTrialRestrictsThem expects after its
        ' Reload.
        Settings.BackEnable = True
        Settings.LockPeriod = 50
        Settings.Save()
    End Sub

    <Fact>
    Sub SettingsAreNotSavedWhileTheTrialRestrictsThem()
        Ui.Run(Sub()
                   Settings.Password = "pw"
                   data.EndTrial = True
                   Dim bar As Form1 = StartBar()
                   Answer(Of dlgOption)(Sub(d)
                                            Login("pw")
                                            d.Button1.PerformClick()
                                            d.LockPeriod.Value = 30
                                            d.OK_Button.PerformClick()
                                        End Sub)
                   bar.Zzz.PerformClick()
                   ' The refusal is a message box; Ui records its text in Boxes and closes it.
                   Assert.Contains("本日は機能が制限されているため、今回の設定は保存されません。", Boxes)
               End Sub)
        data.EndTrial = False
        Settings.Reload()
        ' LockPeriod is still 50 after Reload, so the 30 chosen under the trial was not saved.
        Assert.Equal(50, Settings.LockPeriod)
    End Sub

    <Fact>
    Sub AfterTheBreakMinutesTheBarComesBack()
        Ui.Run(Sub()
                   ' A one-minute break with "もどる" after it: the bar must return to Normal within
                   ' 90 seconds.
                   Settings.LockMinutes = 1
                   Settings.LockAfter = "もどる"
                   Dim bar As Form1 = StartBar()
                   Answer(Of dlgOption)(Sub(d) d.LockNow.PerformClick())
                   bar.Zzz.PerformClick()
                   Assert.True(WaitFor(Function() bar.WindowState = FormWindowState.Maximized, 5))
                   Assert.True(WaitFor(Function() bar.WindowState = FormWindowState.Normal, 90))
               End Sub)
        ' Puts LockMinutes back for later tests.
        Settings.LockMinutes = 10
        Settings.Save()
    End Sub

    <Fact>
    Sub LogOffFromTheBreakScreenGoesThroughClsShutdown()
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   Answer(Of dlgOption)(Sub(d) d.LockNow.PerformClick())
                   bar.Zzz.PerformClick()
                   ' The confirmation box is answered Yes, and the label text then shows the
                   ' logoff was carried out.
                   Answer("ログオフします。よろしいですか？", DialogResult.Yes)
                   bar.btnLogoff.PerformClick()
                   Assert.Equal("ログオフ ", bar.lblAlert.Text)
               End Sub)
    End Sub

End Class
