Imports System.Text.RegularExpressions

Public Class BarTests

    <Fact>
    Sub StartRecordsTheFirstUseAndShowsTheTime()
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   Assert.True(WaitFor(Function() Regex.IsMatch(bar.lblAlert.Text, "^\d\d:\d\d'\d\d$"), 15), bar.lblAlert.Text)
                   ' the first-use date, encrypted, in the registry and in the setting "Setting"
                   Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\eltabex")
                   Dim crypted As String = key.GetValue("galravel")
                   Assert.Equal(crypted, Settings.Setting)
                   Dim first As DateTime = DateTime.Parse(Form1.DecryptString(crypted, data.Setting1stSalt))
                   Assert.InRange(first, DateTime.Now.AddHours(-1), DateTime.Now)
                   Assert.Contains(data.Setting1st, Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("galravel"))
                   Assert.False(data.EndTrial)
               End Sub)
    End Sub

End Class
