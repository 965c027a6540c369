Imports System.Reflection
Imports System.Text.RegularExpressions

Public Class BarTests

    <Fact>
    Sub StartRecordsTheFirstUseAndShowsTheTime()
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   ' The clock text, like 12:34'56, shows that start-up, including the answered
                   ' autostart box, has finished.
                   Assert.True(WaitFor(Function() Regex.IsMatch(bar.lblAlert.Text, "^\d\d:\d\d'\d\d$"), 15), bar.lblAlert.Text)
                   ' the first-use date, encrypted, in the registry and in the setting "Setting"
                   Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\eltabex")
                   ' The registry value and the setting must be the same string, and DecryptString
                   ' with Setting1stSalt must turn it back into a date.
                   Dim crypted As String = key.GetValue("galravel")
                   Assert.Equal(crypted, Settings.Setting)
                   Dim first As DateTime = DateTime.Parse(Form1.DecryptString(crypted, data.Setting1stSalt))
                   ' The one-hour window also accepts a first-use date stored by an earlier test
                   ' in the same run.
                   Assert.InRange(first, DateTime.Now.AddHours(-1), DateTime.Now)
                   Assert.Contains(data.Setting1st, Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("galravel"))
                   Assert.False(data.EndTrial)
               End Sub)
    End Sub

    <Fact>
    Sub ClosingNeedsTheAdminPassword()
        Ui.Run(Sub()
                   Settings.Password = "pw"
                   Dim bar As Form1 = StartBar()
                   ' Each Login answers one LoginForm: the wrong password leaves the bar open, the
                   ' right one lets Close dispose it.
                   Login("wrong")
                   bar.Close()
                   Assert.True(bar.Visible)
                   Login("pw")
                   bar.Close()
                   Assert.True(bar.IsDisposed)
               End Sub)
    End Sub

    Private Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' Calls Control's protected OnXxx method by reflection, so the label's handlers run as if
        ' the mouse had acted, without moving the real cursor.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    <Fact>
    Sub DraggingKeepsThePlaceAndADoubleClickMinimizes()
        Dim place As Point
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   Dim start As Point = bar.Location
                   ' Pressed at 5,5 and moved to 35,25: the bar must move by the difference, 30
                   ' right and 20 down.
                   Raise(bar.lblAlert, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Raise(bar.lblAlert, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 35, 25, 0))
                   Raise(bar.lblAlert, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 35, 25, 0))
                   place = bar.Location
                   Assert.Equal(New Point(start.X + 30, start.Y + 20), place)
                   Raise(bar.lblAlert, "OnDoubleClick", EventArgs.Empty)
                   Assert.True(WaitFor(Function() bar.WindowState = FormWindowState.Minimized, 5))
               End Sub)
        ' Reload and a fresh Ui.Run show that the dragged place was written to the settings and is
        ' used at the next start.
        Settings.Reload()
        Ui.Run(Sub() Assert.Equal(place, StartBar().Location))
    End Sub

End Class
