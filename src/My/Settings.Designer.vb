' My.Settings: the program's user-scoped settings with their defaults.
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Code() As String
            Get
                Return CType(Me("Code"), String)
            End Get
            Set(ByVal value As String)
                Me("Code") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property birthdayYear() As Integer
            Get
                Return CType(Me("birthdayYear"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("birthdayYear") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property birthdayMonth() As Integer
            Get
                Return CType(Me("birthdayMonth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("birthdayMonth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property birthdayDay() As Integer
            Get
                Return CType(Me("birthdayDay"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("birthdayDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property KKType() As String
            Get
                Return CType(Me("KKType"), String)
            End Get
            Set(ByVal value As String)
                Me("KKType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoKidou() As Boolean
            Get
                Return CType(Me("AutoKidou"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoKidou") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3000")> _
        Public Property sleepTime() As Integer
            Get
                Return CType(Me("sleepTime"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("sleepTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5000")> _
        Public Property ServerTimeout() As Integer
            Get
                Return CType(Me("ServerTimeout"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ServerTimeout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property newsItemLength() As Integer
            Get
                Return CType(Me("newsItemLength"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("newsItemLength") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DebugMode() As Boolean
            Get
                Return CType(Me("DebugMode"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DebugMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property CheckDescription() As Boolean
            Get
                Return CType(Me("CheckDescription"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CheckDescription") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("312")> _
        Public Property NikoVideoWidth() As Integer
            Get
                Return CType(Me("NikoVideoWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NikoVideoWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("176")> _
        Public Property NikoVideoHeight() As Integer
            Get
                Return CType(Me("NikoVideoHeight"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NikoVideoHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property quoteLines() As Integer
            Get
                Return CType(Me("quoteLines"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("quoteLines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("話題のニュースをお届けします。")> _
        Public Property quoteTemplateBase1() As String
            Get
                Return CType(Me("quoteTemplateBase1"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplateBase1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<a href=""{0}"" target=""_blank"">{1}</a>")> _
        Public Property quoteTemplateBase2() As String
            Get
                Return CType(Me("quoteTemplateBase2"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplateBase2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("話題")> _
        Public Property quoteTemplateBaseWord1() As String
            Get
                Return CType(Me("quoteTemplateBaseWord1"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplateBaseWord1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public Property connectWordTemplate1() As String
            Get
                Return CType(Me("connectWordTemplate1"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public Property connectWordTemplate2() As String
            Get
                Return CType(Me("connectWordTemplate2"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public Property connectWordTemplate3() As String
            Get
                Return CType(Me("connectWordTemplate3"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public Property connectWordTemplate4() As String
            Get
                Return CType(Me("connectWordTemplate4"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public Property connectWordTemplate5() As String
            Get
                Return CType(Me("connectWordTemplate5"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public Property connectWordTemplate6() As String
            Get
                Return CType(Me("connectWordTemplate6"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public Property connectWordTemplate7() As String
            Get
                Return CType(Me("connectWordTemplate7"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public Property connectWordTemplate8() As String
            Get
                Return CType(Me("connectWordTemplate8"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public Property connectWordTemplate9() As String
            Get
                Return CType(Me("connectWordTemplate9"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public Property connectWordTemplate10() As String
            Get
                Return CType(Me("connectWordTemplate10"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public Property connectWordTemplate11() As String
            Get
                Return CType(Me("connectWordTemplate11"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public Property connectWordTemplate12() As String
            Get
                Return CType(Me("connectWordTemplate12"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public Property connectWordTemplate13() As String
            Get
                Return CType(Me("connectWordTemplate13"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public Property connectWordTemplate14() As String
            Get
                Return CType(Me("connectWordTemplate14"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public Property connectWordTemplate15() As String
            Get
                Return CType(Me("connectWordTemplate15"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public Property connectWordTemplate16() As String
            Get
                Return CType(Me("connectWordTemplate16"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public Property connectWordTemplate17() As String
            Get
                Return CType(Me("connectWordTemplate17"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public Property connectWordTemplate18() As String
            Get
                Return CType(Me("connectWordTemplate18"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public Property connectWordTemplate19() As String
            Get
                Return CType(Me("connectWordTemplate19"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public Property connectWordTemplate20() As String
            Get
                Return CType(Me("connectWordTemplate20"), String)
            End Get
            Set(ByVal value As String)
                Me("connectWordTemplate20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate1() As String
            Get
                Return CType(Me("quoteTemplate1"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate2() As String
            Get
                Return CType(Me("quoteTemplate2"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate3() As String
            Get
                Return CType(Me("quoteTemplate3"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate4() As String
            Get
                Return CType(Me("quoteTemplate4"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate5() As String
            Get
                Return CType(Me("quoteTemplate5"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate6() As String
            Get
                Return CType(Me("quoteTemplate6"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate7() As String
            Get
                Return CType(Me("quoteTemplate7"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate8() As String
            Get
                Return CType(Me("quoteTemplate8"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate9() As String
            Get
                Return CType(Me("quoteTemplate9"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate10() As String
            Get
                Return CType(Me("quoteTemplate10"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate11() As String
            Get
                Return CType(Me("quoteTemplate11"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate12() As String
            Get
                Return CType(Me("quoteTemplate12"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate13() As String
            Get
                Return CType(Me("quoteTemplate13"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate14() As String
            Get
                Return CType(Me("quoteTemplate14"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate15() As String
            Get
                Return CType(Me("quoteTemplate15"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate16() As String
            Get
                Return CType(Me("quoteTemplate16"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate17() As String
            Get
                Return CType(Me("quoteTemplate17"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate18() As String
            Get
                Return CType(Me("quoteTemplate18"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate19() As String
            Get
                Return CType(Me("quoteTemplate19"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate20() As String
            Get
                Return CType(Me("quoteTemplate20"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate21() As String
            Get
                Return CType(Me("quoteTemplate21"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate21") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate22() As String
            Get
                Return CType(Me("quoteTemplate22"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate22") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate23() As String
            Get
                Return CType(Me("quoteTemplate23"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate23") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate24() As String
            Get
                Return CType(Me("quoteTemplate24"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate24") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate25() As String
            Get
                Return CType(Me("quoteTemplate25"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate25") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate26() As String
            Get
                Return CType(Me("quoteTemplate26"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate26") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate27() As String
            Get
                Return CType(Me("quoteTemplate27"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate27") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate28() As String
            Get
                Return CType(Me("quoteTemplate28"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate28") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate29() As String
            Get
                Return CType(Me("quoteTemplate29"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate29") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate30() As String
            Get
                Return CType(Me("quoteTemplate30"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate30") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate31() As String
            Get
                Return CType(Me("quoteTemplate31"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate31") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate32() As String
            Get
                Return CType(Me("quoteTemplate32"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate32") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate33() As String
            Get
                Return CType(Me("quoteTemplate33"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate33") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate34() As String
            Get
                Return CType(Me("quoteTemplate34"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate34") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate35() As String
            Get
                Return CType(Me("quoteTemplate35"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate35") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate36() As String
            Get
                Return CType(Me("quoteTemplate36"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate36") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate37() As String
            Get
                Return CType(Me("quoteTemplate37"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate37") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate38() As String
            Get
                Return CType(Me("quoteTemplate38"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate38") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate39() As String
            Get
                Return CType(Me("quoteTemplate39"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate39") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate40() As String
            Get
                Return CType(Me("quoteTemplate40"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate40") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate41() As String
            Get
                Return CType(Me("quoteTemplate41"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate41") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate42() As String
            Get
                Return CType(Me("quoteTemplate42"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate42") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate43() As String
            Get
                Return CType(Me("quoteTemplate43"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate43") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate44() As String
            Get
                Return CType(Me("quoteTemplate44"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate44") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate45() As String
            Get
                Return CType(Me("quoteTemplate45"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate45") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate46() As String
            Get
                Return CType(Me("quoteTemplate46"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate46") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate47() As String
            Get
                Return CType(Me("quoteTemplate47"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate47") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate48() As String
            Get
                Return CType(Me("quoteTemplate48"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate48") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate49() As String
            Get
                Return CType(Me("quoteTemplate49"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate49") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate50() As String
            Get
                Return CType(Me("quoteTemplate50"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate50") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate51() As String
            Get
                Return CType(Me("quoteTemplate51"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate51") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate52() As String
            Get
                Return CType(Me("quoteTemplate52"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate52") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate53() As String
            Get
                Return CType(Me("quoteTemplate53"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate53") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate54() As String
            Get
                Return CType(Me("quoteTemplate54"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate54") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate55() As String
            Get
                Return CType(Me("quoteTemplate55"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate55") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public Property quoteTemplate56() As String
            Get
                Return CType(Me("quoteTemplate56"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate56") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public Property quoteTemplate57() As String
            Get
                Return CType(Me("quoteTemplate57"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate57") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public Property quoteTemplate58() As String
            Get
                Return CType(Me("quoteTemplate58"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate58") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public Property quoteTemplate59() As String
            Get
                Return CType(Me("quoteTemplate59"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate59") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public Property quoteTemplate60() As String
            Get
                Return CType(Me("quoteTemplate60"), String)
            End Get
            Set(ByVal value As String)
                Me("quoteTemplate60") = value
            End Set
        End Property
    End Class
End Namespace
