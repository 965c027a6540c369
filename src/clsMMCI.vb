''' <summary>
''' Plays an audio file through the Windows MCI command-string interface in winmm.dll, addressing
''' the opened file by an alias. Callers set FileName (and optionally DevName), then call Open,
''' which opens the file under the alias, switches the time format to milliseconds and caches the
''' length. After that, play, pause, resume, stop, status and close commands all reuse that alias.
''' Every command goes through mciCmd, which shares one reply buffer and one error buffer and cuts
''' each result at the first null character. Millisecond values from the length and position queries
''' feed cnvHMS for display.
''' </summary>
Public Class clsMMCI
    Private WaveFileName As String = ""
    ''' <summary>
    ''' Every command names the device by this alias, so it must stay the same from Open through
    ''' Close.
    ''' </summary>
    Private DeviceName As String = "x1"
    Private FileLength As Long
    Private Const l_reply As Integer = 512
    Private Const l_error As Integer = 256
    ''' <summary>
    ''' The API writes a null-terminated reply into this buffer of 512 spaces. It is reused by every
    ''' call and never cleared.
    ''' </summary>
    Private reply As String = Space(l_reply)
    Private errmes As String = Space(l_error)


    ''' <summary>
    ''' The function returns 0 on success and a nonzero MCI error code on failure.
    ''' </summary>
    Public Declare Ansi Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" _
    (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As UInteger, ByVal hwndCallback As Integer) As Integer


    ''' <summary>
    ''' This function returns nonzero when it fills the buffer, so mciCmd treats 0 as failure.
    ''' </summary>
    Public Declare Ansi Function mciGetErrorString Lib "winmm.dll" Alias "mciGetErrorStringA" _
    (ByVal dwError As Integer, ByVal lpstrBuffer As String, ByVal uLength As UInteger) As Long


    Sub New()
        WaveFileName = ""
        DeviceName = "x1"
        FileLength = 0

    End Sub


    Property DevName() As String
        Get
            DevName = DeviceName
        End Get
        Set(ByVal Value As String)
            DeviceName = Value
        End Set
    End Property


    Property FileName() As String
        Get
            FileName = WaveFileName
        End Get
        Set(ByVal Value As String)
            WaveFileName = Value
        End Set
    End Property


    ''' <summary>
    ''' The device mode is queried and matched case-insensitively. Any reply not listed, including
    ''' error text, maps to notready.
    ''' </summary>
    ReadOnly Property Status() As PlayerState
        Get
            Dim s As String
            Call mciCmd("status " & DeviceName & " mode", s)
            Select Case s.ToLower
                Case "playing" : Status = PlayerState.Playing
                Case "stopped" : Status = PlayerState.Stopped
                Case "paused" : Status = PlayerState.Paused
                Case "not ready" : Status = PlayerState.notready
                Case "open" : Status = PlayerState.open
                Case "parked" : Status = PlayerState.parked
                Case "recording" : Status = PlayerState.recording
                Case "seeking" : Status = PlayerState.seeking
                Case Else : Status = PlayerState.notready
            End Select
        End Get
    End Property

    Property Length() As Long
        Get
            Length = FileLength
        End Get
        Set(ByVal Value As Long)
            FileLength = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns -1 for an empty command, the MCI error code with its message on failure, and 0 with
    ''' the reply text on success.
    ''' </summary>
    Public Function mciCmd(ByVal mcicommand As String, ByRef retStr As String) As Integer
        If mcicommand <> "" Then
            Dim ret As Integer
            ret = mciSendString(mcicommand, reply, l_reply, 0)
            If ret <> 0 Then
                If mciGetErrorString(ret, errmes, l_error) = 0 Then
                    retStr = "Error (文字列の取得に失敗しました)"
                Else
                    ' InStr gives the 1-based position of the first null, so subtracting 1 gives
                    ' the text length. For "stopped" with its null at 8, the result is
                    ' Mid(...,1,7) = "stopped". If no null is found, InStr gives 0, and Math.Max
                    ' turns the length into 0, giving an empty string.
                    retStr = Mid(errmes, 1, Math.Max(InStr(errmes, vbNullChar) - 1, 0))
                End If
                mciCmd = ret
            Else
                retStr = Mid(reply, 1, Math.Max(InStr(reply, vbNullChar) - 1, 0))
                mciCmd = 0
            End If
        Else
            retStr = "Error (コマンド文字列が指定されていません)"
            mciCmd = -1
        End If
    End Function

    Enum PlayerState
        Playing
        Stopped
        Paused
        notready
        open
        parked
        recording
        seeking
    End Enum


    Public Function Open() As Integer
        If WaveFileName Is Nothing OrElse WaveFileName = "" Then Return -2
        Dim s As String
        ' Quoting the file name keeps a path that contains spaces as one MCI argument.
        If mciCmd("open """ & WaveFileName & """ alias " & DeviceName, s) = -1 Then
            Return -1
        End If
        ' Milliseconds make length, position and Play offsets all use the unit that cnvHMS
        ' expects.
        mciCmd("set " & DeviceName & " time format milliseconds", s)
        Dim fileLen As Long
        fileLen = GetLength()
        ' A failed or zero length query leaves the previously stored length unchanged.
        If fileLen > 0 Then
            FileLength = fileLen
        End If
        Return 0

    End Function

    ''' <summary>
    ''' The pos argument is in milliseconds once Open has set the time format, and 0 starts from the
    ''' beginning.
    ''' </summary>
    Public Function Play(Optional ByVal pos As Long = 0) As Integer
        Dim s As String
        Return mciCmd("play " & DeviceName & " from " & pos, s)
    End Function


    ''' <summary>
    ''' A non-numeric reply, such as error text, becomes 0. A negative value keeps its low 15 bits
    ''' plus 32768, so -1 becomes 32767 + 32768 = 65535.
    ''' </summary>
    Public Function GetLength() As Long
        Dim s As String
        Call mciCmd("status " & DeviceName & " length", s)
        If Not IsNumeric(s) Then s = "0"
        If Long.Parse(s) < 0 Then
            Return (Long.Parse(s) And 32767) + 32768
        Else
            Return Long.Parse(s)
        End If
    End Function

    ''' <summary>
    ''' Same parsing as GetLength, formatted by cnvHMS.
    ''' </summary>
    Public Function GetLengthTimeString() As String
        Dim s As String
        Call mciCmd("status " & DeviceName & " length", s)
        If Not IsNumeric(s) Then s = "0"
        If Long.Parse(s) < 0 Then
            Return cnvHMS((Long.Parse(s) And 32767) + 32768)
        Else
            Return cnvHMS(Long.Parse(s))
        End If
    End Function

    ''' <summary>
    ''' Same parsing as GetLength, applied to the current playback position.
    ''' </summary>
    Public Function GetPosition() As Long
        Dim s As String
        Call mciCmd("status " & DeviceName & " position", s)
        If Not IsNumeric(s) Then s = "0"
        If Long.Parse(s) < 0 Then
            Return (Long.Parse(s) And 32767) + 32768
        Else
            Return Long.Parse(s)
        End If
    End Function


    Public Function GetPositionTimeString() As String
        Dim s As String
        Call mciCmd("status " & DeviceName & " position", s)
        If Not IsNumeric(s) Then s = "0"
        If Long.Parse(s) < 0 Then
            Return cnvHMS((Long.Parse(s) And 32767) + 32768)
        Else
            Return cnvHMS(Long.Parse(s))
        End If
    End Function

    Public Sub Pause()
        Dim s As String
        mciCmd("pause " & DeviceName, s)
    End Sub

    Public Sub ResumePlayer()
        Dim s As String
        mciCmd("resume " & DeviceName, s)
    End Sub

    Public Sub StopPlayer()
        Dim s As String
        mciCmd("stop " & DeviceName, s)
    End Sub

    ''' <summary>
    ''' This releases the alias, so Open must run again before any further commands.
    ''' </summary>
    Public Sub Close()
        Dim s As String
        mciCmd("close " & DeviceName, s)
    End Sub

    ''' <summary>
    ''' Sends any raw command string and returns either the reply or the error text. The numeric
    ''' code is discarded.
    ''' </summary>
    Public Function Cmd(ByVal str As String) As String
        Dim s As String
        mciCmd(str, s)
        Cmd = s
    End Function




    ''' <summary>
    ''' For example, 3,725,400 milliseconds gives "01:02:05.4". Only tenths of a second are shown.
    ''' </summary>
    Function cnvHMS(ByVal milliseconds As Long) As String
        Dim hour, min, sec, msec As Integer
        hour = milliseconds \ 3600000
        ' Each unit subtracts the larger units already counted. Hours over 99 print with more than
        ' two digits.
        min = (milliseconds - (hour * 3600000)) \ 60000
        sec = (milliseconds - (hour * 3600000) - (min * 60000)) \ 1000
        ' Mod 1000 \ 100 keeps only the tenths digit, so 5,450 ms shows ".4".
        msec = (milliseconds Mod 1000) \ 100
        cnvHMS = Format(hour, "00") & ":" & Format(min, "00") & ":" & _
                 Format(sec, "00") & "." & Format(msec, "0")
    End Function

End Class
