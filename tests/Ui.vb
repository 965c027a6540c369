Imports System.Reflection
Imports System.Threading

' Runs a test on its own STA thread as the program's UI thread, and answers the modal boxes it opens.
' One test at a time: the program keeps its state in the module data and in My.Settings.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    Private ReadOnly answers As New List(Of Func(Of Form, Boolean))
    Public ReadOnly Boxes As New List(Of String)

    Public ReadOnly Property Settings() As galravel.My.MySettings
        Get
            Return galravel.My.MySettings.Default
        End Get
    End Property

    ' My.Forms' Form1 of this thread: the running bar.
    Public ReadOnly Property Bar() As Form1
        Get
            Return galravel.My.MyProject.Forms.Form1
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf AnswerOpenForms
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = ex
                                Finally
                                    timer.Dispose()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Dispose()
                                    Next
                                    answers.Clear()
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(4)) Then Throw New TimeoutException("the test's UI thread hangs")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ' Answers the next modal form of type T by act (run from the message loop, so it may open more).
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        answers.Add(Function(f)
                        If Not TypeOf f Is T Then Return False
                        f.BeginInvoke(act, f)
                        Return True
                    End Function)
    End Sub

    ' Answers the next message box whose text holds text.
    Public Sub Answer(ByVal text As String, ByVal result As DialogResult)
        answers.Add(Function(f)
                        If Not BoxText(f).Contains(text) Then Return False
                        f.DialogResult = result
                        Return True
                    End Function)
    End Sub

    ' Answers the next LoginForm with password and OK.
    Public Sub Login(ByVal password As String)
        Answer(Of LoginForm)(Sub(f)
                                 f.PasswordTextBox.Text = password
                                 f.OK_Button.PerformClick()
                             End Sub)
    End Sub

    Private Function BoxText(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field Is Nothing Then Return ""
        Return CStr(field.GetValue(f))
    End Function

    ' Each modal form is answered once; each message box is noted in Boxes, and closed when no answer fits.
    Private ReadOnly seen As New HashSet(Of Form)
    Private Sub AnswerOpenForms(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal OrElse seen.Contains(f) Then Continue For
            seen.Add(f)
            Dim a As Func(Of Form, Boolean) = answers.FirstOrDefault(Function(x) x(f))
            Dim text As String = BoxText(f)
            If text <> "" Then Boxes.Add(text)
            If a IsNot Nothing Then
                answers.Remove(a)
            ElseIf text <> "" Then
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ' Pumps messages until done gives True; False after seconds.
    Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < limit
            Application.DoEvents()
            If done() Then Return True
            Thread.Sleep(20)
        End While
        Return done()
    End Function

    ' Starts the bar as the program does, with one disabled notice, so the bar shows the time.
    Public Function StartBar() As Form1
        For d As Integer = 0 To 99
            Settings("ToDo" & d.ToString("00")) = If(d = 0, "False,False,,,,,,メモ", "")
        Next
        Settings.Save()
        Answer("すべてのユーザで自動起動", DialogResult.Yes)
        Bar.Show()
        WaitFor(Function() Bar.Visible)
        Return Bar
    End Function
End Module
