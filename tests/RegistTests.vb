''' <summary>
''' Checks that a wrong registration key is refused: after logging in to dlgOption, the test answers
''' dlgRegist with a bad key and expects the refusal box in Boxes and an unregistered bar. The
''' button caption read before registering shows the copy starts unregistered.
''' </summary>
Public Class RegistTests

    <Fact>
    Sub AnUnregisteredCopyRefusesAWrongKey()
        Ui.Run(Sub()
                   Settings.Password = "pw"
                   Dim bar As Form1 = StartBar()
                   Dim before As String = ""
                   Answer(Of dlgOption)(Sub(d)
                                            Login("pw")
                                            d.Button1.PerformClick()
                                            before = d.btnRegist.Text
                                            Answer(Of dlgRegist)(Sub(r)
                                                                     r.txtRegist.Text = "WRONGKEY"
                                                                     r.OK_Button.PerformClick()
                                                                 End Sub)
                                            ' The dlgRegist answer was queued first because
                                            ' btnRegist shows it modally.
                                            d.btnRegist.PerformClick()
                                            d.Cancel_Button.PerformClick()
                                        End Sub)
                   bar.Zzz.PerformClick()
                   Assert.Equal("登録(未)", before)
                   Assert.Contains("登録キーが確認できませんでした。", Boxes)
                   Assert.False(bar.IsRegisted())
               End Sub)
    End Sub

End Class
