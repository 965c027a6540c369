Imports System.Threading

Public Class ToDoListTests

    Private Sub OpenList(ByVal act As Action(Of dlgToDoList))
        Settings.ToDo00 = "True,True,,,月,07,30,可燃ごみ,a&#44;b.wav,/bin/true,False"
        Settings.ToDo02 = "True,False,12,25,,10,00,x&#44;y"
        Answer(Of dlgToDoList)(act)
        ' btnPlusMinus opens the list dialog; the answer queued above edits it and closes it.
        Bar.btnPlusMinus.PerformClick()
    End Sub

    <Fact>
    Sub OkWritesTheRowsBackAsLoadToDoReadsThem()
        Ui.Run(Sub()
                   StartBar()
                   OpenList(Sub(d)
                                ' The detail answer is queued before btnDetail opens it; only the
                                ' run path changes.
                                Answer(Of dlgToDoDetail)(Sub(x)
                                                             x.txtRun.Text = "/bin/echo"
                                                             x.OK_Button.PerformClick()
                                                         End Sub)
                                d.DataGridView1.CurrentCell = d.DataGridView1.Rows(0).Cells(0)
                                d.btnDetail.PerformClick()
                                ' The added row becomes row 2; its blank cells are stored as empty
                                ' fields.
                                d.btnAdd.PerformClick()
                                Dim row As DataGridViewRow = d.DataGridView1.Rows(2)
                                row.Cells(d.colMonth.Index).Value = "02"
                                row.Cells(d.colHour.Index).Value = "09"
                                row.Cells(d.colToDo.Index).Value = "p,q"
                                d.OK_Button.PerformClick()
                            End Sub)
                   Assert.Equal("True,True,,,月,07,30,可燃ごみ,a&#44;b.wav,/bin/echo,False", Settings.ToDo00)
                   Assert.Equal("True,False,12,25,,10,00,x&#44;y,,,True", Settings.ToDo01)
                   ' "p,q" is stored as "p&#44;q" and read back by LoadToDo as "p,q", so the
                   ' escape survives the round trip.
                   Assert.Equal("True,False,02,,,09,,p&#44;q,,,True", Settings.ToDo02)
                   Assert.Equal("", Settings.ToDo03)
                   Bar.LoadToDo()
                   Assert.Equal(3, Bar.ToDo.Length)
                   Assert.Equal("a,b.wav", Bar.ToDo(0).notice)
                   Assert.Equal("p,q", Bar.ToDo(2).todo)
                   Assert.Equal("02", Bar.ToDo(2).month)
               End Sub)
    End Sub

    <Fact>
    Sub APastOneOffIsUntickedInItsOwnSlot()
        Ui.Run(Sub()
                   StartBar()
                   Settings.ToDo00 = ""
                   Settings.ToDo01 = "False,False,,,,,,メモ"
                   Settings.ToDo02 = "True,False,,,,00,00,過ぎた"
                   Answer(Of dlgAlert)(Sub(d)
                                           d.txtAlert.Text = ""
                                           d.OK_Button.PerformClick()
                                       End Sub)
                   Bar.btnSetAlerm.PerformClick()
                   Assert.Equal("", Settings.ToDo00)
                   Assert.Equal("False,False,,,,,,メモ", Settings.ToDo01)
                   Assert.Equal("False,False,,,,00,00,過ぎた,,,True", Settings.ToDo02)
               End Sub)
    End Sub

    <Fact>
    Sub CancelWritesNothing()
        Ui.Run(Sub()
                   StartBar()
                   OpenList(Sub(d)
                                ' Clearing every row and then cancelling must leave all slots as
                                ' stored.
                                d.DataGridView1.Rows.Clear()
                                d.Cancel_Button.PerformClick()
                            End Sub)
                   Assert.Equal("True,True,,,月,07,30,可燃ごみ,a&#44;b.wav,/bin/true,False", Settings.ToDo00)
                   Assert.Equal("", Settings.ToDo01)
               End Sub)
    End Sub

    <Fact>
    Sub NoticeTimingIsSavedFromTheList()
        Ui.Run(Sub()
                   StartBar()
                   OpenList(Sub(d)
                                Answer(Of dlgToDoAlerm)(Sub(a)
                                                            a.NoticeBefore.Value = 7
                                                            a.OK_Button.PerformClick()
                                                        End Sub)
                                ' NoticeBefore is saved by the timing dialog itself, so it
                                ' survives although the list is cancelled.
                                d.btnAlerm.PerformClick()
                                d.Cancel_Button.PerformClick()
                            End Sub)
                   Assert.Equal(7, data.NoticeBefore)
               End Sub)
        Settings.Reload()
        Assert.Equal(7, Settings.NoticeBefore)
        ' Puts the default back for later tests.
        Settings.NoticeBefore = 5
        Settings.Save()
    End Sub

    Private Function Slot(ByVal d As DateTime) As String
        ' Same format as translateNextTime returns, so whole results compare as strings.
        Return d.ToString("yyyy'/'MM'/'dd HH:mm")
    End Function

    <Fact>
    Sub TranslateNextTimeFindsTheNextSlot()
        ' away from a minute's and a day's end, so that now stays the same minute and day
        While DateTime.Now.Second >= 55 OrElse DateTime.Now.TimeOfDay.TotalMinutes < 2
            Thread.Sleep(1000)
        End While
        Dim n As DateTime = DateTime.Now
        Dim today As DateTime = n.Date
        Dim weekdays As String = "日月火水木金土"
        ' the current minute and hour still count, and so does the whole day when neither is set
        Assert.Equal(Slot(today.AddHours(n.Hour).AddMinutes(n.Minute)), dlgToDoList.translateNextTime(True, "", "", "", n.ToString("HH"), n.ToString("mm")))
        Assert.Equal(Slot(today.AddHours(n.Hour)), dlgToDoList.translateNextTime(True, "", "", "", n.ToString("HH"), ""))
        Assert.Equal(Slot(today), dlgToDoList.translateNextTime(True, "", "", weekdays(n.DayOfWeek), "", ""))
        ' a repeated slot that is over comes tomorrow; a one-off stays in the past
        Assert.Equal(Slot(today.AddDays(1)), dlgToDoList.translateNextTime(True, "", "", "", "00", "00"))
        Assert.Equal(Slot(today), dlgToDoList.translateNextTime(False, "", "", "", "00", "00"))
        ' a weekday: the next such day
        Assert.Equal(Slot(today.AddDays(3).AddHours(7)), dlgToDoList.translateNextTime(True, "", "", weekdays(today.AddDays(3).DayOfWeek), "07", ""))
        ' 29 February: the next leap year's
        Dim leap As Integer = n.Year
        ' Stops at the first leap year whose 29 February is still to come; this year counts only
        ' before 1 March.
        While Not DateTime.IsLeapYear(leap) OrElse New DateTime(leap, 3, 1) <= today
            leap = leap + 1
        End While
        Assert.Equal(Slot(New DateTime(leap, 2, 29)), dlgToDoList.translateNextTime(True, "02", "29", "", "", ""))
        ' a date that never comes: what DateSerial makes of it this year
        Assert.Equal(Slot(New DateTime(n.Year, 3, 2)), dlgToDoList.translateNextTime(False, "02", "30", "", "", ""))
    End Sub

End Class
