''' <summary>
''' A plain data holder for one entry: two on/off flags, five time fields kept as text (month, day,
''' weekday, hour, minutes), the entry text, and optional notice and run strings with their own
''' on/off flag. Values are stored exactly as given, with no validation or parsing. Each value can
''' be read and replaced through a property, and none of these properties has side effects, so
''' callers alone decide what the text fields mean.
''' </summary>
Public Class CToDo
    Private _enable As Boolean
    Private _repeat As Boolean
    Private _month As String
    Private _day As String
    Private _weekday As String
    Private _hour As String
    Private _minutes As String
    Private _todo As String
    Private _notice As String
    Private _run As String
    Private _notice_enable As Boolean

    ''' <summary>
    ''' The enable and repeat flags arrive as strings and are converted to Boolean on assignment.
    ''' They must be text such as "True" or "False", or a number, where any nonzero value gives
    ''' True. Other text throws at construction. When omitted, notice and run default to empty
    ''' strings and notice_enable defaults to True.
    ''' </summary>
    Sub New(ByVal enable As String, _
            ByVal repeat As String, _
            ByVal month As String, _
            ByVal day As String, _
            ByVal weekday As String, _
            ByVal hour As String, _
            ByVal minutes As String, _
            ByVal todo As String, _
            Optional ByVal notice As String = "", _
            Optional ByVal run As String = "", _
            Optional ByVal notice_enable As Boolean = True)
        _enable = enable
        _repeat = repeat
        _month = month
        _day = day
        _weekday = weekday
        _hour = hour
        _minutes = minutes
        _todo = todo
        _notice = notice
        _run = run
        _notice_enable = notice_enable

    End Sub

    ''' <summary>
    ''' Both flags below expose their Boolean fields directly, unlike notice_enable, which goes
    ''' through text.
    ''' </summary>
    Public Property enable() As Boolean
        Get
            Return _enable
        End Get
        Set(ByVal value As Boolean)
            _enable = value
        End Set
    End Property

    Public Property repeat() As Boolean
        Get
            Return _repeat
        End Get
        Set(ByVal value As Boolean)
            _repeat = value
        End Set
    End Property

    ''' <summary>
    ''' The five time properties accept any text. An empty string or a non-numeric value is kept as
    ''' is, and callers must interpret it.
    ''' </summary>
    Public Property month() As String
        Get
            Return _month
        End Get
        Set(ByVal value As String)
            _month = value
        End Set
    End Property
    Public Property day() As String
        Get
            Return _day
        End Get
        Set(ByVal value As String)
            _day = value
        End Set
    End Property
    Public Property weekday() As String
        Get
            Return _weekday
        End Get
        Set(ByVal value As String)
            _weekday = value
        End Set
    End Property
    Public Property hour() As String
        Get
            Return _hour
        End Get
        Set(ByVal value As String)
            _hour = value
        End Set
    End Property
    Public Property minutes() As String
        Get
            Return _minutes
        End Get
        Set(ByVal value As String)
            _minutes = value
        End Set
    End Property
    Public Property todo() As String
        Get
            Return _todo
        End Get
        Set(ByVal value As String)
            _todo = value
        End Set
    End Property
    Public Property notice() As String
        Get
            Return _notice
        End Get
        Set(ByVal value As String)
            _notice = value
        End Set
    End Property
    Public Property run() As String
        Get
            Return _run
        End Get
        Set(ByVal value As String)
            _run = value
        End Set
    End Property

    ''' <summary>
    ''' The Boolean flag is exposed as text. Reading it gives "True" or "False". A value assigned
    ''' must convert to Boolean, as in the constructor, or the setter throws.
    ''' </summary>
    Public Property notice_enable() As String
        Get
            ' Assigning to the property name sets the Get result, which turns the stored Boolean
            ' into its string form.
            notice_enable = _notice_enable
        End Get
        Set(ByVal value As String)
            _notice_enable = value
        End Set

    End Property

End Class
