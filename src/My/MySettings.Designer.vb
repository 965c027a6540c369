Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("あと")>  _
        Public Property Prefix() As String
            Get
                Return CType(Me("Prefix"),String)
            End Get
            Set
                Me("Prefix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("です。")>  _
        Public Property Postfix() As String
            Get
                Return CType(Me("Postfix"),String)
            End Get
            Set
                Me("Postfix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,月,00,,▼　月曜日,,,False")>  _
        Public Property ToDo07() As String
            Get
                Return CType(Me("ToDo07"),String)
            End Get
            Set
                Me("ToDo07") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,火,00,,▼　火曜日,,,False")>  _
        Public Property ToDo08() As String
            Get
                Return CType(Me("ToDo08"),String)
            End Get
            Set
                Me("ToDo08") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,水,00,,▼　水曜日,,,False")>  _
        Public Property ToDo09() As String
            Get
                Return CType(Me("ToDo09"),String)
            End Get
            Set
                Me("ToDo09") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,木,00,,▼　木曜日,,,False")>  _
        Public Property ToDo10() As String
            Get
                Return CType(Me("ToDo10"),String)
            End Get
            Set
                Me("ToDo10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,金,00,,▼　金曜日,,,False")>  _
        Public Property ToDo11() As String
            Get
                Return CType(Me("ToDo11"),String)
            End Get
            Set
                Me("ToDo11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,土,00,,▼　土曜日,,,False")>  _
        Public Property ToDo12() As String
            Get
                Return CType(Me("ToDo12"),String)
            End Get
            Set
                Me("ToDo12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False,True,,,日,00,,▼　日曜日,,,False")>  _
        Public Property ToDo13() As String
            Get
                Return CType(Me("ToDo13"),String)
            End Get
            Set
                Me("ToDo13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo14() As String
            Get
                Return CType(Me("ToDo14"),String)
            End Get
            Set
                Me("ToDo14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo15() As String
            Get
                Return CType(Me("ToDo15"),String)
            End Get
            Set
                Me("ToDo15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo16() As String
            Get
                Return CType(Me("ToDo16"),String)
            End Get
            Set
                Me("ToDo16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo17() As String
            Get
                Return CType(Me("ToDo17"),String)
            End Get
            Set
                Me("ToDo17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo18() As String
            Get
                Return CType(Me("ToDo18"),String)
            End Get
            Set
                Me("ToDo18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo19() As String
            Get
                Return CType(Me("ToDo19"),String)
            End Get
            Set
                Me("ToDo19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo20() As String
            Get
                Return CType(Me("ToDo20"),String)
            End Get
            Set
                Me("ToDo20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo21() As String
            Get
                Return CType(Me("ToDo21"),String)
            End Get
            Set
                Me("ToDo21") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo22() As String
            Get
                Return CType(Me("ToDo22"),String)
            End Get
            Set
                Me("ToDo22") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo23() As String
            Get
                Return CType(Me("ToDo23"),String)
            End Get
            Set
                Me("ToDo23") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo24() As String
            Get
                Return CType(Me("ToDo24"),String)
            End Get
            Set
                Me("ToDo24") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo25() As String
            Get
                Return CType(Me("ToDo25"),String)
            End Get
            Set
                Me("ToDo25") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo26() As String
            Get
                Return CType(Me("ToDo26"),String)
            End Get
            Set
                Me("ToDo26") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo27() As String
            Get
                Return CType(Me("ToDo27"),String)
            End Get
            Set
                Me("ToDo27") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo28() As String
            Get
                Return CType(Me("ToDo28"),String)
            End Get
            Set
                Me("ToDo28") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo29() As String
            Get
                Return CType(Me("ToDo29"),String)
            End Get
            Set
                Me("ToDo29") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo30() As String
            Get
                Return CType(Me("ToDo30"),String)
            End Get
            Set
                Me("ToDo30") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo31() As String
            Get
                Return CType(Me("ToDo31"),String)
            End Get
            Set
                Me("ToDo31") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo32() As String
            Get
                Return CType(Me("ToDo32"),String)
            End Get
            Set
                Me("ToDo32") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo33() As String
            Get
                Return CType(Me("ToDo33"),String)
            End Get
            Set
                Me("ToDo33") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo34() As String
            Get
                Return CType(Me("ToDo34"),String)
            End Get
            Set
                Me("ToDo34") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo35() As String
            Get
                Return CType(Me("ToDo35"),String)
            End Get
            Set
                Me("ToDo35") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo36() As String
            Get
                Return CType(Me("ToDo36"),String)
            End Get
            Set
                Me("ToDo36") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo37() As String
            Get
                Return CType(Me("ToDo37"),String)
            End Get
            Set
                Me("ToDo37") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo38() As String
            Get
                Return CType(Me("ToDo38"),String)
            End Get
            Set
                Me("ToDo38") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo39() As String
            Get
                Return CType(Me("ToDo39"),String)
            End Get
            Set
                Me("ToDo39") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo40() As String
            Get
                Return CType(Me("ToDo40"),String)
            End Get
            Set
                Me("ToDo40") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo41() As String
            Get
                Return CType(Me("ToDo41"),String)
            End Get
            Set
                Me("ToDo41") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo42() As String
            Get
                Return CType(Me("ToDo42"),String)
            End Get
            Set
                Me("ToDo42") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo43() As String
            Get
                Return CType(Me("ToDo43"),String)
            End Get
            Set
                Me("ToDo43") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo44() As String
            Get
                Return CType(Me("ToDo44"),String)
            End Get
            Set
                Me("ToDo44") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo45() As String
            Get
                Return CType(Me("ToDo45"),String)
            End Get
            Set
                Me("ToDo45") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo46() As String
            Get
                Return CType(Me("ToDo46"),String)
            End Get
            Set
                Me("ToDo46") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo47() As String
            Get
                Return CType(Me("ToDo47"),String)
            End Get
            Set
                Me("ToDo47") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo48() As String
            Get
                Return CType(Me("ToDo48"),String)
            End Get
            Set
                Me("ToDo48") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo49() As String
            Get
                Return CType(Me("ToDo49"),String)
            End Get
            Set
                Me("ToDo49") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes0() As String
            Get
                Return CType(Me("TotalMinutes0"),String)
            End Get
            Set
                Me("TotalMinutes0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes1() As String
            Get
                Return CType(Me("TotalMinutes1"),String)
            End Get
            Set
                Me("TotalMinutes1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes2() As String
            Get
                Return CType(Me("TotalMinutes2"),String)
            End Get
            Set
                Me("TotalMinutes2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes3() As String
            Get
                Return CType(Me("TotalMinutes3"),String)
            End Get
            Set
                Me("TotalMinutes3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes4() As String
            Get
                Return CType(Me("TotalMinutes4"),String)
            End Get
            Set
                Me("TotalMinutes4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes5() As String
            Get
                Return CType(Me("TotalMinutes5"),String)
            End Get
            Set
                Me("TotalMinutes5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TotalMinutes6() As String
            Get
                Return CType(Me("TotalMinutes6"),String)
            End Get
            Set
                Me("TotalMinutes6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property LockMinutes() As Integer
            Get
                Return CType(Me("LockMinutes"),Integer)
            End Get
            Set
                Me("LockMinutes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("もどる")>  _
        Public Property LockAfter() As String
            Get
                Return CType(Me("LockAfter"),String)
            End Get
            Set
                Me("LockAfter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BackEnable() As Boolean
            Get
                Return CType(Me("BackEnable"),Boolean)
            End Get
            Set
                Me("BackEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property Mod0day() As Integer
            Get
                Return CType(Me("Mod0day"),Integer)
            End Get
            Set
                Me("Mod0day") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Mod1day() As Integer
            Get
                Return CType(Me("Mod1day"),Integer)
            End Get
            Set
                Me("Mod1day") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property Mod2day() As Integer
            Get
                Return CType(Me("Mod2day"),Integer)
            End Get
            Set
                Me("Mod2day") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AlermSound() As String
            Get
                Return CType(Me("AlermSound"),String)
            End Get
            Set
                Me("AlermSound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Setting() As String
            Get
                Return CType(Me("Setting"),String)
            End Get
            Set
                Me("Setting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Password() As String
            Get
                Return CType(Me("Password"),String)
            End Get
            Set
                Me("Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,,06,10,起きる？")>  _
        Public Property ToDo00() As String
            Get
                Return CType(Me("ToDo00"),String)
            End Get
            Set
                Me("ToDo00") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,,07,15,出かける時刻？")>  _
        Public Property ToDo01() As String
            Get
                Return CType(Me("ToDo01"),String)
            End Get
            Set
                Me("ToDo01") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,月,07,30,可燃ごみ？")>  _
        Public Property ToDo02() As String
            Get
                Return CType(Me("ToDo02"),String)
            End Get
            Set
                Me("ToDo02") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,火,07,00,紙ごみ？")>  _
        Public Property ToDo03() As String
            Get
                Return CType(Me("ToDo03"),String)
            End Get
            Set
                Me("ToDo03") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,水,07,30,プラ？びんカン？")>  _
        Public Property ToDo04() As String
            Get
                Return CType(Me("ToDo04"),String)
            End Get
            Set
                Me("ToDo04") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,木,07,30,可燃ごみ？")>  _
        Public Property ToDo05() As String
            Get
                Return CType(Me("ToDo05"),String)
            End Get
            Set
                Me("ToDo05") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True,True,,,,23,30,おやすみ時刻？")>  _
        Public Property ToDo06() As String
            Get
                Return CType(Me("ToDo06"),String)
            End Get
            Set
                Me("ToDo06") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property LockPeriod() As Integer
            Get
                Return CType(Me("LockPeriod"),Integer)
            End Get
            Set
                Me("LockPeriod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("きゅうけい")>  _
        Public Property LockMsg() As String
            Get
                Return CType(Me("LockMsg"),String)
            End Get
            Set
                Me("LockMsg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo50() As String
            Get
                Return CType(Me("ToDo50"),String)
            End Get
            Set
                Me("ToDo50") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo51() As String
            Get
                Return CType(Me("ToDo51"),String)
            End Get
            Set
                Me("ToDo51") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo52() As String
            Get
                Return CType(Me("ToDo52"),String)
            End Get
            Set
                Me("ToDo52") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo53() As String
            Get
                Return CType(Me("ToDo53"),String)
            End Get
            Set
                Me("ToDo53") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo54() As String
            Get
                Return CType(Me("ToDo54"),String)
            End Get
            Set
                Me("ToDo54") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo55() As String
            Get
                Return CType(Me("ToDo55"),String)
            End Get
            Set
                Me("ToDo55") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo56() As String
            Get
                Return CType(Me("ToDo56"),String)
            End Get
            Set
                Me("ToDo56") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo57() As String
            Get
                Return CType(Me("ToDo57"),String)
            End Get
            Set
                Me("ToDo57") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo58() As String
            Get
                Return CType(Me("ToDo58"),String)
            End Get
            Set
                Me("ToDo58") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo59() As String
            Get
                Return CType(Me("ToDo59"),String)
            End Get
            Set
                Me("ToDo59") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo60() As String
            Get
                Return CType(Me("ToDo60"),String)
            End Get
            Set
                Me("ToDo60") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo61() As String
            Get
                Return CType(Me("ToDo61"),String)
            End Get
            Set
                Me("ToDo61") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo62() As String
            Get
                Return CType(Me("ToDo62"),String)
            End Get
            Set
                Me("ToDo62") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo63() As String
            Get
                Return CType(Me("ToDo63"),String)
            End Get
            Set
                Me("ToDo63") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo64() As String
            Get
                Return CType(Me("ToDo64"),String)
            End Get
            Set
                Me("ToDo64") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo65() As String
            Get
                Return CType(Me("ToDo65"),String)
            End Get
            Set
                Me("ToDo65") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo66() As String
            Get
                Return CType(Me("ToDo66"),String)
            End Get
            Set
                Me("ToDo66") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo67() As String
            Get
                Return CType(Me("ToDo67"),String)
            End Get
            Set
                Me("ToDo67") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo68() As String
            Get
                Return CType(Me("ToDo68"),String)
            End Get
            Set
                Me("ToDo68") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo69() As String
            Get
                Return CType(Me("ToDo69"),String)
            End Get
            Set
                Me("ToDo69") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo70() As String
            Get
                Return CType(Me("ToDo70"),String)
            End Get
            Set
                Me("ToDo70") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo71() As String
            Get
                Return CType(Me("ToDo71"),String)
            End Get
            Set
                Me("ToDo71") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo72() As String
            Get
                Return CType(Me("ToDo72"),String)
            End Get
            Set
                Me("ToDo72") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo73() As String
            Get
                Return CType(Me("ToDo73"),String)
            End Get
            Set
                Me("ToDo73") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo74() As String
            Get
                Return CType(Me("ToDo74"),String)
            End Get
            Set
                Me("ToDo74") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo75() As String
            Get
                Return CType(Me("ToDo75"),String)
            End Get
            Set
                Me("ToDo75") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo76() As String
            Get
                Return CType(Me("ToDo76"),String)
            End Get
            Set
                Me("ToDo76") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo77() As String
            Get
                Return CType(Me("ToDo77"),String)
            End Get
            Set
                Me("ToDo77") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo78() As String
            Get
                Return CType(Me("ToDo78"),String)
            End Get
            Set
                Me("ToDo78") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo79() As String
            Get
                Return CType(Me("ToDo79"),String)
            End Get
            Set
                Me("ToDo79") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo80() As String
            Get
                Return CType(Me("ToDo80"),String)
            End Get
            Set
                Me("ToDo80") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo81() As String
            Get
                Return CType(Me("ToDo81"),String)
            End Get
            Set
                Me("ToDo81") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo82() As String
            Get
                Return CType(Me("ToDo82"),String)
            End Get
            Set
                Me("ToDo82") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo83() As String
            Get
                Return CType(Me("ToDo83"),String)
            End Get
            Set
                Me("ToDo83") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo84() As String
            Get
                Return CType(Me("ToDo84"),String)
            End Get
            Set
                Me("ToDo84") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo85() As String
            Get
                Return CType(Me("ToDo85"),String)
            End Get
            Set
                Me("ToDo85") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo86() As String
            Get
                Return CType(Me("ToDo86"),String)
            End Get
            Set
                Me("ToDo86") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo88() As String
            Get
                Return CType(Me("ToDo88"),String)
            End Get
            Set
                Me("ToDo88") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo87() As String
            Get
                Return CType(Me("ToDo87"),String)
            End Get
            Set
                Me("ToDo87") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo89() As String
            Get
                Return CType(Me("ToDo89"),String)
            End Get
            Set
                Me("ToDo89") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo90() As String
            Get
                Return CType(Me("ToDo90"),String)
            End Get
            Set
                Me("ToDo90") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo91() As String
            Get
                Return CType(Me("ToDo91"),String)
            End Get
            Set
                Me("ToDo91") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo92() As String
            Get
                Return CType(Me("ToDo92"),String)
            End Get
            Set
                Me("ToDo92") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo93() As String
            Get
                Return CType(Me("ToDo93"),String)
            End Get
            Set
                Me("ToDo93") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo94() As String
            Get
                Return CType(Me("ToDo94"),String)
            End Get
            Set
                Me("ToDo94") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo95() As String
            Get
                Return CType(Me("ToDo95"),String)
            End Get
            Set
                Me("ToDo95") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo96() As String
            Get
                Return CType(Me("ToDo96"),String)
            End Get
            Set
                Me("ToDo96") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo97() As String
            Get
                Return CType(Me("ToDo97"),String)
            End Get
            Set
                Me("ToDo97") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo98() As String
            Get
                Return CType(Me("ToDo98"),String)
            End Get
            Set
                Me("ToDo98") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToDo99() As String
            Get
                Return CType(Me("ToDo99"),String)
            End Get
            Set
                Me("ToDo99") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SX() As Integer
            Get
                Return CType(Me("SX"),Integer)
            End Get
            Set
                Me("SX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SY() As Integer
            Get
                Return CType(Me("SY"),Integer)
            End Get
            Set
                Me("SY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Update() As Boolean
            Get
                Return CType(Me("Update"),Boolean)
            End Get
            Set
                Me("Update") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property NoticeBefore() As Integer
            Get
                Return CType(Me("NoticeBefore"),Integer)
            End Get
            Set
                Me("NoticeBefore") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LockSound() As String
            Get
                Return CType(Me("LockSound"),String)
            End Get
            Set
                Me("LockSound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LockSoundEnable() As Boolean
            Get
                Return CType(Me("LockSoundEnable"),Boolean)
            End Get
            Set
                Me("LockSoundEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AlermSoundEnable() As Boolean
            Get
                Return CType(Me("AlermSoundEnable"),Boolean)
            End Get
            Set
                Me("AlermSoundEnable") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.galravel.My.MySettings
            Get
                Return Global.galravel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
