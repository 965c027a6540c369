Imports System.IO
Imports System.Text

Public Class SoundTests

    ' A WAV header that says 3 seconds of 8 kHz, 8-bit mono sound.
    Private Function WriteWav() As String
        ' Only the header is written, no samples: the data chunk claims 24000 bytes, 8000 bytes a
        ' second for 3 seconds.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "galravel-3s.wav")
        Using w As New BinaryWriter(File.Create(path))
            w.Write(Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 24000) : w.Write(Encoding.ASCII.GetBytes("WAVEfmt "))
            ' In order: format chunk size 16, PCM 1, one channel, 8000 samples a second, 8000
            ' bytes a second, block align 1, 8 bits.
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write(Encoding.ASCII.GetBytes("data")) : w.Write(24000)
        End Using
        Return path
    End Function

    <Fact>
    Sub APopupStaysOpenWhileItsSoundLasts()
        Dim wav As String = WriteWav()
        Ui.Run(Sub()
                   Dim bar As Form1 = StartBar()
                   Dim m As New AlermMsg
                   m.lblMsg.Text = "ただいま テスト の時間"
                   m.lblNotice.Text = wav
                   m.lblRun.Text = ""
                   ' The popup starts with a one-second timer and must switch to the sound's 3000
                   ' ms length within 2 seconds.
                   m.Timer1.Interval = 1000
                   m.Timer1.Start()
                   m.Owner = bar
                   m.Show()
                   Assert.True(WaitFor(Function() m.Timer1.Interval = 3000, 2))
                   ' Not closed after 2 more seconds but closed within 3 after that, bracketing
                   ' the 3-second sound.
                   Assert.False(WaitFor(Function() m.IsDisposed, 2))
                   Assert.True(WaitFor(Function() m.IsDisposed, 3))
                   Assert.NotEqual(clsMMCI.PlayerState.Playing, data.ObjMMC.Status)
               End Sub)
    End Sub

End Class
