' My.Settings: the program's settings with their defaults; the quote templates, which it only reads, are application-scoped.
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

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("話題のニュースをお届けします。")> _
        Public ReadOnly Property quoteTemplateBase1() As String
            Get
                Return CType(Me("quoteTemplateBase1"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<a href=""{0}"" target=""_blank"">{1}</a>")> _
        Public ReadOnly Property quoteTemplateBase2() As String
            Get
                Return CType(Me("quoteTemplateBase2"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("話題")> _
        Public ReadOnly Property quoteTemplateBaseWord1() As String
            Get
                Return CType(Me("quoteTemplateBaseWord1"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public ReadOnly Property connectWordTemplate1() As String
            Get
                Return CType(Me("connectWordTemplate1"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public ReadOnly Property connectWordTemplate2() As String
            Get
                Return CType(Me("connectWordTemplate2"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public ReadOnly Property connectWordTemplate3() As String
            Get
                Return CType(Me("connectWordTemplate3"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public ReadOnly Property connectWordTemplate4() As String
            Get
                Return CType(Me("connectWordTemplate4"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public ReadOnly Property connectWordTemplate5() As String
            Get
                Return CType(Me("connectWordTemplate5"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public ReadOnly Property connectWordTemplate6() As String
            Get
                Return CType(Me("connectWordTemplate6"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public ReadOnly Property connectWordTemplate7() As String
            Get
                Return CType(Me("connectWordTemplate7"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public ReadOnly Property connectWordTemplate8() As String
            Get
                Return CType(Me("connectWordTemplate8"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public ReadOnly Property connectWordTemplate9() As String
            Get
                Return CType(Me("connectWordTemplate9"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public ReadOnly Property connectWordTemplate10() As String
            Get
                Return CType(Me("connectWordTemplate10"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public ReadOnly Property connectWordTemplate11() As String
            Get
                Return CType(Me("connectWordTemplate11"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public ReadOnly Property connectWordTemplate12() As String
            Get
                Return CType(Me("connectWordTemplate12"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public ReadOnly Property connectWordTemplate13() As String
            Get
                Return CType(Me("connectWordTemplate13"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public ReadOnly Property connectWordTemplate14() As String
            Get
                Return CType(Me("connectWordTemplate14"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public ReadOnly Property connectWordTemplate15() As String
            Get
                Return CType(Me("connectWordTemplate15"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public ReadOnly Property connectWordTemplate16() As String
            Get
                Return CType(Me("connectWordTemplate16"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("そして{0}についても。")> _
        Public ReadOnly Property connectWordTemplate17() As String
            Get
                Return CType(Me("connectWordTemplate17"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}といえば、")> _
        Public ReadOnly Property connectWordTemplate18() As String
            Get
                Return CType(Me("connectWordTemplate18"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("さらに{0}も気になります。")> _
        Public ReadOnly Property connectWordTemplate19() As String
            Get
                Return CType(Me("connectWordTemplate19"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}も見逃せません。")> _
        Public ReadOnly Property connectWordTemplate20() As String
            Get
                Return CType(Me("connectWordTemplate20"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate1() As String
            Get
                Return CType(Me("quoteTemplate1"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate2() As String
            Get
                Return CType(Me("quoteTemplate2"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate3() As String
            Get
                Return CType(Me("quoteTemplate3"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate4() As String
            Get
                Return CType(Me("quoteTemplate4"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate5() As String
            Get
                Return CType(Me("quoteTemplate5"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate6() As String
            Get
                Return CType(Me("quoteTemplate6"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate7() As String
            Get
                Return CType(Me("quoteTemplate7"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate8() As String
            Get
                Return CType(Me("quoteTemplate8"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate9() As String
            Get
                Return CType(Me("quoteTemplate9"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate10() As String
            Get
                Return CType(Me("quoteTemplate10"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate11() As String
            Get
                Return CType(Me("quoteTemplate11"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate12() As String
            Get
                Return CType(Me("quoteTemplate12"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate13() As String
            Get
                Return CType(Me("quoteTemplate13"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate14() As String
            Get
                Return CType(Me("quoteTemplate14"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate15() As String
            Get
                Return CType(Me("quoteTemplate15"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate16() As String
            Get
                Return CType(Me("quoteTemplate16"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate17() As String
            Get
                Return CType(Me("quoteTemplate17"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate18() As String
            Get
                Return CType(Me("quoteTemplate18"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate19() As String
            Get
                Return CType(Me("quoteTemplate19"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate20() As String
            Get
                Return CType(Me("quoteTemplate20"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate21() As String
            Get
                Return CType(Me("quoteTemplate21"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate22() As String
            Get
                Return CType(Me("quoteTemplate22"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate23() As String
            Get
                Return CType(Me("quoteTemplate23"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate24() As String
            Get
                Return CType(Me("quoteTemplate24"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate25() As String
            Get
                Return CType(Me("quoteTemplate25"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate26() As String
            Get
                Return CType(Me("quoteTemplate26"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate27() As String
            Get
                Return CType(Me("quoteTemplate27"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate28() As String
            Get
                Return CType(Me("quoteTemplate28"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate29() As String
            Get
                Return CType(Me("quoteTemplate29"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate30() As String
            Get
                Return CType(Me("quoteTemplate30"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate31() As String
            Get
                Return CType(Me("quoteTemplate31"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate32() As String
            Get
                Return CType(Me("quoteTemplate32"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate33() As String
            Get
                Return CType(Me("quoteTemplate33"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate34() As String
            Get
                Return CType(Me("quoteTemplate34"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate35() As String
            Get
                Return CType(Me("quoteTemplate35"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate36() As String
            Get
                Return CType(Me("quoteTemplate36"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate37() As String
            Get
                Return CType(Me("quoteTemplate37"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate38() As String
            Get
                Return CType(Me("quoteTemplate38"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate39() As String
            Get
                Return CType(Me("quoteTemplate39"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate40() As String
            Get
                Return CType(Me("quoteTemplate40"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate41() As String
            Get
                Return CType(Me("quoteTemplate41"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate42() As String
            Get
                Return CType(Me("quoteTemplate42"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate43() As String
            Get
                Return CType(Me("quoteTemplate43"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate44() As String
            Get
                Return CType(Me("quoteTemplate44"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate45() As String
            Get
                Return CType(Me("quoteTemplate45"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate46() As String
            Get
                Return CType(Me("quoteTemplate46"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate47() As String
            Get
                Return CType(Me("quoteTemplate47"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate48() As String
            Get
                Return CType(Me("quoteTemplate48"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate49() As String
            Get
                Return CType(Me("quoteTemplate49"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate50() As String
            Get
                Return CType(Me("quoteTemplate50"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate51() As String
            Get
                Return CType(Me("quoteTemplate51"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate52() As String
            Get
                Return CType(Me("quoteTemplate52"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate53() As String
            Get
                Return CType(Me("quoteTemplate53"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate54() As String
            Get
                Return CType(Me("quoteTemplate54"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate55() As String
            Get
                Return CType(Me("quoteTemplate55"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("「{0}」と「{1}」が話題です。")> _
        Public ReadOnly Property quoteTemplate56() As String
            Get
                Return CType(Me("quoteTemplate56"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}の{1}について。")> _
        Public ReadOnly Property quoteTemplate57() As String
            Get
                Return CType(Me("quoteTemplate57"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("気になる{0}。")> _
        Public ReadOnly Property quoteTemplate58() As String
            Get
                Return CType(Me("quoteTemplate58"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}が注目されています。")> _
        Public ReadOnly Property quoteTemplate59() As String
            Get
                Return CType(Me("quoteTemplate59"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}と{1}、どう思いますか。")> _
        Public ReadOnly Property quoteTemplate60() As String
            Get
                Return CType(Me("quoteTemplate60"), String)
            End Get
        End Property
    End Class
End Namespace
