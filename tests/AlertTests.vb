Imports System.Text.RegularExpressions

Public Class AlertTests

    ''' <summary>
    ''' Finds an open AlermMsg by its message text, or Nothing; tests poll it with WaitFor while the
    ''' program's timers run.
    ''' </summary>
    Private Function Popup(ByVal text As String) As AlermMsg
        Return Application.OpenForms.OfType(Of AlermMsg).FirstOrDefault(Function(m) m.lblMsg.Text = text)
    End Function

    <Fact>
    Sub QuickAlarmCountsDownAndPopsUpAtZero()
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   ' Each answer is queued before the click that opens its dialog, because
                   ' ShowDialog blocks until Ui's timer finds the dialog and runs the answer.
                   Answer(Of dlgAlert)(Sub(d)
                                           d.txtAlert.Text = "お茶"
                                           d.Cancel_Button.PerformClick()
                                       End Sub)
                   bar.btnSetAlerm.PerformClick()
                   Answer(Of dlgAlert)(Sub(d)
                                           ' An empty text with OK is expected to leave no alarm
                                           ' set, so the bar shows the clock in the form 12:34'56.
                                           d.txtAlert.Text = ""
                                           d.OK_Button.PerformClick()
                                       End Sub)
                   bar.btnSetAlerm.PerformClick()
                   Assert.True(WaitFor(Function() Regex.IsMatch(bar.lblAlert.Text, "^\d\d:\d\d'\d\d$"), 15), bar.lblAlert.Text)

                   Answer(Of dlgAlert)(Sub(d)
                                           d.txtAlert.Text = "お茶"
                                           ' One minute left: the countdown text must appear at
                                           ' once, and the popup within 90 seconds, which leaves a
                                           ' margin over the minute.
                                           d.nudRemain.Value = 1
                                           d.OK_Button.PerformClick()
                                       End Sub)
                   bar.btnSetAlerm.PerformClick()
                   Assert.Equal("あと 1 分で お茶 です。", bar.lblAlert.Text)
                   Assert.True(WaitFor(Function() Popup("ただいま お茶 の時間 です。") IsNot Nothing, 90))
               End Sub)
    End Sub

    <Fact>
    Sub TryShowsThePopupAtOnceByTheCursorAndTheSoundsNameFitsTheCheckBox()
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   Dim shown As String = ""
                   Dim caption As String = ""
                   Dim place As Point
                   ' The cursor is placed first because the popup is expected to open with its
                   ' top-right corner at the cursor's X and just below its Y.
                   Cursor.Position = New Point(400, 100)
                   Answer(Of dlgAlert)(Sub(d)
                                           ' The caption is read when the answer runs, after the
                                           ' dialog has opened, which is after data.AlermSound has
                                           ' been set below.
                                           caption = d.chkAlermSound.Text
                                           d.txtAlert.Text = "お茶"
                                           ' Under Mono, a window manager still framing the popup now and then moves it to 0,0:
                                           ' up to five tries, where the old code showed each one at its default place.
                                           For i As Integer = 1 To 5
                                               ' Each try queues the popup's answer before TestNow
                                               ' opens it; the answer records the text and the
                                               ' top-right corner, then closes the popup.
                                               Answer(Of AlermMsg)(Sub(m)
                                                                       shown = m.lblMsg.Text
                                                                       place = New Point(m.Right, m.Top)
                                                                       m.Close()
                                                                   End Sub)
                                               d.TestNow.PerformClick()
                                               ' Stops as soon as the right edge lands at the
                                               ' cursor's X; after five misses the assertions below
                                               ' fail.
                                               If place.X = Cursor.Position.X Then Exit For
                                           Next
                                           d.Cancel_Button.PerformClick()
                                       End Sub)
                   ' A 30-character file name is expected to shrink to 19 characters and "..." in
                   ' the check box caption; no such file is needed.
                   data.AlermSound = "/media/" & New String("a"c, 30) & ".wav"
                   bar.btnSetAlerm.PerformClick()
                   Assert.Equal("ただいま お茶 の時間 です。", shown)
                   Assert.Equal(Cursor.Position.X, place.X)
                   Assert.InRange(place.Y, Cursor.Position.Y, Cursor.Position.Y + 300)
                   Assert.Equal(New String("a"c, 19) & "... で知らせる", caption)

                   ' A dialog shown directly takes the sound's name from lblAlermSound, without
                   ' folder or .wav extension.
                   Dim dlg As New dlgAlert
                   dlg.lblAlermSound.Text = "/media/chimes.wav"
                   dlg.Show()
                   Assert.Equal("chimes で知らせる", dlg.chkAlermSound.Text)
               End Sub)
        ' data is shared module state, so the sound set above is cleared for later tests.
        data.AlermSound = ""
    End Sub

End Class
