''' <summary> おしらせ予定の一覧 (設定 ToDo00 ～ ToDo99) </summary>
Public Class dlgToDoList

    ''' <summary>
    ''' Positions follow DayOfWeek, with index 0 as Sunday, so translateNextTime compares
    ''' Weekdays.IndexOf of a stored letter with a date's DayOfWeek.
    ''' </summary>
    Private Const Weekdays As String = "日月火水木金土"

    Private Sub dlgToDoList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' WashToDo が書く形 (空, 2 桁, 曜日 1 文字) だけを選べるようにする
        AddItems(colMonth, 1, 12)
        AddItems(colDay, 1, 31)
        ' The leading blank item lets the weekday be left empty, which translateNextTime treats as
        ' matching any day.
        colWeekday.Items.Add("")
        For Each c As Char In Weekdays
            colWeekday.Items.Add(c.ToString)
        Next
        AddItems(colHour, 0, 23)
        AddItems(colMinutes, 0, 59)

        Form1.LoadToDo()
        For Each t As CToDo In Form1.ToDo
            AddRow(t)
        Next
    End Sub

    Private Sub AddItems(ByVal col As DataGridViewComboBoxColumn, ByVal first As Integer, ByVal last As Integer)
        ' Each list starts with a blank item and pads numbers to two digits, e.g. 7 becomes "07",
        ' the form the stored strings use.
        col.Items.Add("")
        For i As Integer = first To last
            col.Items.Add(i.ToString("00"))
        Next
    End Sub

    Private Sub AddRow(ByVal t As CToDo)
        ' 通知音と実行ファイルは行の Tag の CToDo に持つ
        Dim i As Integer = DataGridView1.Rows.Add(t.enable, t.repeat, t.month, t.day, t.weekday, t.hour, t.minutes, t.todo)
        DataGridView1.Rows(i).Tag = t
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If DataGridView1.Rows.Count < 100 Then
            AddRow(New CToDo("True", "False", "", "", "", "", "", ""))
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            ' The removed row's CToDo goes with it; nothing reaches the settings until OK, so
            ' Cancel keeps the stored list.
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
        End If
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        If row Is Nothing Then Exit Sub
        ' EndEdit commits a cell still being edited, so the detail dialog gets the to-do text just
        ' typed.
        DataGridView1.EndEdit()
        Dim t As CToDo = row.Tag
        Dim dlg As New dlgToDoDetail
        dlg.lblIndex.Text = row.Index
        dlg.txtToDo.Text = CStr(row.Cells(colToDo.Index).Value)
        dlg.txtRun.Text = t.run
        ' パスを先に入れる。パスがあれば、チェックしてもファイル選択を求めない
        dlg.lblAlermSound.Text = t.notice
        dlg.chkAlermSound.Checked = t.notice_enable
        ' Changes go only to the row and its CToDo; they reach the settings when OK_Button_Click
        ' writes the whole list.
        If DialogResult.OK = dlg.ShowDialog(Me) Then
            row.Cells(colToDo.Index).Value = dlg.txtToDo.Text
            t.run = dlg.txtRun.Text
            t.notice = dlg.lblAlermSound.Text
            t.notice_enable = dlg.chkAlermSound.Checked
        End If
    End Sub

    Private Sub btnAlerm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlerm.Click
        Dim dlg As New dlgToDoAlerm
        dlg.NoticeBefore.Value = NoticeBefore
        dlg.Mod0day.Value = Mod0day
        dlg.Mod1day.Value = Mod1day
        dlg.Mod2day.Value = Mod2day
        ' Unlike the list, these values are saved at once, and stay saved even if the list dialog
        ' is then cancelled.
        If DialogResult.OK = dlg.ShowDialog(Me) Then
            NoticeBefore = dlg.NoticeBefore.Value
            Mod0day = dlg.Mod0day.Value
            Mod1day = dlg.Mod1day.Value
            Mod2day = dlg.Mod2day.Value
            My.Settings("NoticeBefore") = NoticeBefore
            My.Settings("Mod0day") = Mod0day
            My.Settings("Mod1day") = Mod1day
            My.Settings("Mod2day") = Mod2day
            My.Settings.Save()
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Form1.CheckToDo と同じ形で、すきまなく ToDo00 から書く
        DataGridView1.EndEdit()
        Dim d As Integer = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim t As CToDo = row.Tag
            Dim c As DataGridViewCellCollection = row.Cells
            ' CBool joined into the string gives "True" or "False"; commas in the to-do text,
            ' sound path and run path become "&#44;" so the string still splits into 11 fields,
            ' e.g. "p,q" is stored as "p&#44;q".
            My.Settings("ToDo" & d.ToString("00")) = CBool(c(colEnable.Index).Value) & "," & CBool(c(colRepeat.Index).Value) & "," _
                & CStr(c(colMonth.Index).Value) & "," & CStr(c(colDay.Index).Value) & "," & CStr(c(colWeekday.Index).Value) & "," _
                & CStr(c(colHour.Index).Value) & "," & CStr(c(colMinutes.Index).Value) & "," _
                & CStr(c(colToDo.Index).Value).Replace(",", "&#44;") & "," & t.notice.Replace(",", "&#44;") & "," _
                & t.run.Replace(",", "&#44;") & "," & t.notice_enable
            d = d + 1
        Next
        For d = d To 99
            My.Settings("ToDo" & d.ToString("00")) = ""
        Next
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' 次のその時刻を "yyyy/MM/dd HH:mm" で返す。空の月, 日, 曜はどれにも合い、空の時, 分は 00。
    ''' 繰り返しなら、きょうの枠 (分, 時, または 1 日) が過ぎたとき あした以降から探す。
    ''' 合う日が無い月日 (2/30 など) は、ことしの DateSerial の日付。
    ''' </summary>
    Public Shared Function translateNextTime(ByVal repeat As Boolean, ByVal month As String, ByVal day As String, ByVal weekday As String, ByVal hour As String, ByVal minutes As String) As String
        ' Now is read once so every comparison below uses the same instant.
        Dim n As DateTime = DateTime.Now
        Dim h As Integer = 0
        Dim m As Integer = 0
        If "" <> hour Then h = CInt(hour)
        If "" <> minutes Then m = CInt(minutes)

        Dim x As DateTime = n.Date
        If repeat Then
            If "" <> minutes Then
                ' With minutes set the slot lasts to the end of that minute: for 07:30, a repeated
                ' item counts today until 07:31:00 and moves to tomorrow from then.
                If n >= x.AddHours(h).AddMinutes(m + 1) Then x = x.AddDays(1)
            ElseIf "" <> hour Then
                ' With only the hour set the whole hour counts, e.g. "07" until 08:00; with
                ' neither set, x stays today for the whole day.
                If n >= x.AddHours(h + 1) Then x = x.AddDays(1)
            End If
        End If

        ' 28 年で 月日と曜日の組はひとめぐりする
        Dim found As Boolean = False
        ' The loop tries up to 10249 days from x and stops at the first date that matches every
        ' non-empty field; a one-off starts today too, so its date can be today even when the time
        ' has passed.
        For i As Integer = 0 To 366 * 28
            If ("" = month OrElse x.Month = CInt(month)) _
            AndAlso ("" = day OrElse x.Day = CInt(day)) _
            AndAlso ("" = weekday OrElse Weekdays.IndexOf(weekday) = x.DayOfWeek) Then
                found = True
                Exit For
            End If
            x = x.AddDays(1)
        Next
        ' Reached only when month and day never meet, e.g. 02/30: DateSerial rolls the extra days
        ' over, giving 2 March this year, or 1 March in a leap year.
        If Not found Then x = DateSerial(n.Year, CInt(month), CInt(day))

        ' The time comes from h and m, not from x, which holds only the date.
        Return x.ToString("yyyy'/'MM'/'dd") & " " & h.ToString("00") & ":" & m.ToString("00")
    End Function

End Class
