Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports BlogAutoUpdateToolForMovie

''' <summary>
''' These tests run Form1's private steps against fake pages (TestDocument) and feeds served from
''' files. They check the lists, counters and flags that the steps leave behind.
''' </summary>
Public Class RunTests
    Inherits WorkDirTest

    Private Sub WriteFeed(ByVal url As String, ByVal items As String)
        Dim uri As New Uri(url)
        Dim fileName As String = Path.Combine(WorkDir, "feeds", uri.Host, uri.AbsolutePath.TrimStart("/"c))
        Directory.CreateDirectory(Path.GetDirectoryName(fileName))
        File.WriteAllText(fileName, "<?xml version=""1.0"" encoding=""utf-8""?><rss version=""2.0""><channel><title>feed</title>" & items & "</channel></rss>")
    End Sub

    ''' <summary>
    ''' Only the description is escaped, so markup such as &lt;span&gt; becomes &amp;lt;span&amp;gt;
    ''' in the XML. An RSS reader then gets the original markup back as the description's text.
    ''' </summary>
    Private Shared Function Item(ByVal title As String, ByVal link As String, ByVal description As String) As String
        Return "<item><title>" & title & "</title><link>" & link & "</link><description>" & System.Security.SecurityElement.Escape(description) & "</description></item>"
    End Function

    <Fact>
    Public Sub RunReadsServedFeedsFiltersThemAndEndsWithoutEnabledAccount()
        ' The second title contains 除外, a word in the NG list written below, so only 台風が接近 should
        ' survive from this feed.
        WriteFeed("http://headlines.yahoo.co.jp/rss/top.xml", Item("台風が接近", "http://headlines.yahoo.co.jp/a1", "大型の台風が週末に上陸する見込みです。") &
                  Item("除外する記事", "http://headlines.yahoo.co.jp/a2", "本文です。"))
        ' CheckDescription is on and the second item's description is short. The test expects only
        ' 猫の動画 to be kept from this feed, with its span and div tags stripped.
        WriteFeed("http://gdata.youtube.com/feeds/cats.xml", Item("猫の動画", "http://www.youtube.com/watch?v=1", "<div><span>猫が箱に入る様子を撮影しました。とてもかわいいです。</span></div>") &
                  Item("短い説明", "http://www.youtube.com/watch?v=2", "<span>short one</span>"))
        ' A nicovideo link's description is expected to be replaced by a thumbnail iframe whose
        ' src is built from the sm123 in the link.
        WriteFeed("http://zio3.net/nicoRss/new.xml", Item("ニコニコの動画", "http://www.nicovideo.jp/watch/sm123", "<p><a href=""x"">x</a><br>説明です</p><p class=""cmn_thumb_res"">コメント</p>"))
        ' The fourth feed is disabled and has no file, so it would get a 404. None of its items
        ' may appear in the lists.
        File.WriteAllText("RssData.xml", "<?xml version=""1.0"" standalone=""yes""?><RssDataList>" &
            "<RssData><Enabled>true</Enabled><RssName>Y</RssName><RssUrl>http://headlines.yahoo.co.jp/rss/top.xml</RssUrl></RssData>" &
            "<RssData><Enabled>true</Enabled><RssName>T</RssName><RssUrl>http://gdata.youtube.com/feeds/cats.xml</RssUrl></RssData>" &
            "<RssData><Enabled>true</Enabled><RssName>N</RssName><RssUrl>http://zio3.net/nicoRss/new.xml</RssUrl></RssData>" &
            "<RssData><Enabled>false</Enabled><RssName>L</RssName><RssUrl>http://news.livedoor.com/topics/none.xml</RssUrl></RssData>" &
            "</RssDataList>")
        ' The only account is disabled, so the run must end after reading the feeds without
        ' opening any blog.
        File.WriteAllText("LoginData.xml", "<?xml version=""1.0"" standalone=""yes""?><LoginDataList><LoginData><Enabled>false</Enabled><BlogType>1</BlogType><LoginID>u</LoginID><LoginPassword></LoginPassword></LoginData></LoginDataList>")
        ' The blank line between the two NG words tests that an empty entry does not filter out
        ' every title.
        WriteText("NGTextList.txt", "除外" & vbCrLf & vbCrLf & "禁止")
        WriteText("WhatsnewRssList.txt", "http://example.test/" & vbCrLf)
        Settings.CheckDescription = True

        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint when
        ' the proxy is set.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' A background thread does not keep the test process alive. Serve returns once
        ' listener.Stop makes AcceptTcpClient throw.
        Dim server As New Thread(Sub() Global.FeedServer.FeedServer.Serve(listener, Path.Combine(WorkDir, "feeds"))) With {.IsBackground = True}
        server.Start()
        ' With the default proxy swapped, each WebRequest sends its absolute URL in the request
        ' line. FeedServer uses that URL to find the file. The Finally block puts the old proxy
        ' back even when an assertion fails.
        Dim oldProxy As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Try
            Using closer As New DialogCloser(), f As Form1 = NewForm1()
                CallPrivate(f, "OnOff", True)
                ' The titles come out in feed order, from the three enabled feeds, each with its
                ' filtered item removed.
                Assert.Equal({"台風が接近", "猫の動画", "ニコニコの動画"}, CType(GetPrivate(f, "titleList"), ArrayList).Cast(Of String)())
                Assert.Equal({1, 3, 4}, CType(GetPrivate(f, "rssTypeList"), ArrayList).Cast(Of Integer)())
                Dim descList As ArrayList = CType(GetPrivate(f, "descList"), ArrayList)
                Assert.Equal("大型の台風が週末に上陸する見込みです。", descList(0))
                Assert.Equal("猫が箱に入る様子を撮影しました。とてもかわいいです。", descList(1))
                Assert.StartsWith("<iframe width=""312"" height=""176"" src=""http://www.nicovideo.jp/thumb/sm123""", CStr(descList(2)))
                ' The trial waits twice (two rounds), then the run ends with no account to post to.
                Assert.Equal({"FormLicenseSleep", "FormLicenseSleep", "MessageBoxForm::処理が終了しました。"}, closer.Seen.Select(Function(s) If(s.StartsWith("MessageBoxForm"), s, s.Split(":"c)(0))))
                Assert.True(CBool(GetPrivate(f, "isClose")))
            End Using
        Finally
            ' The proxy is restored before the listener stops, so no later request is routed to a
            ' closed port.
            WebRequest.DefaultWebProxy = oldProxy
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SignInFillsAccountAndSubmitsTargetFormOrMovesOnWithoutIdField()
        Using closer As New DialogCloser(), f As Form1 = NewForm1()
            SetPrivate(f, "blogTarget", BLOG_TARGET_TYPE.T001_Ameba)
            SetPrivate(f, "loginId", "user1")
            ' The password is stored in its encrypted form. The assertion that the field receives
            ' "secret" shows that DoNext4_2 decrypts it before filling in the field.
            SetPrivate(f, "loginPass", Form1.EncryptPassword("secret"))
            Dim form As New TestElement("form", "srvLoginForm")
            Dim id As New TestElement("input", "usr_name"), pass As New TestElement("input", "usr_password"), keep As New TestElement("input", "saveFlg")
            ' The document holds the ID, password and keep-signed-in inputs plus the form. The
            ' step should fill in the first two, tick the third and submit the form.
            CallPrivate(f, "DoNext4_2", New TestDocument(id, pass, keep, form))
            Assert.Equal("user1", id.value)
            Assert.Equal("secret", pass.value)
            Assert.True(keep.checked)
            Assert.True(form.Submitted)

            ' Without the ID field the page is not the sign-in form: DoParent takes the next
            ' account, and with none left the run ends.
            Dim xml As New Xml.XmlDocument()
            ' An empty account list means that moving on to the next account finds none, so the
            ' run ends.
            xml.LoadXml("<LoginDataList />")
            SetPrivate(f, "loginData", xml)
            Dim otherForm As New TestElement("form", "srvLoginForm")
            CallPrivate(f, "DoNext4_2", New TestDocument(New TestElement("input", "usr_password"), otherForm))
            Assert.False(otherForm.Submitted)
            Assert.True(CBool(GetPrivate(f, "isClose")))
            ' A page that can't be read moves on the same way.
            CallPrivate(f, "DoNext4_2", CType(Nothing, mshtml.HTMLDocument))
            Assert.Equal({"MessageBoxForm::処理が終了しました。", "MessageBoxForm::処理が終了しました。"}, closer.Seen)
        End Using
    End Sub

    ''' <summary>
    ''' A Form1 with one pending Yahoo item at index 0. Button1 is disabled as it is during a run,
    ''' and OnOff(False) enables it again. updatedUrlList is a CRLF-separated list, so a recorded
    ''' link can be found as CRLF + url + CRLF.
    ''' </summary>
    Private Shared Function PostingForm1(ByVal target As BLOG_TARGET_TYPE) As Form1
        Dim f As Form1 = NewForm1()
        f.Button1.Enabled = False
        SetPrivate(f, "blogTarget", target)
        SetPrivate(f, "updatedUrlList", vbCrLf & "http://" & vbCrLf)
        SetPrivate(f, "titleList", New ArrayList({"アクション映画の新作"}))
        SetPrivate(f, "urlList", New ArrayList({"http://news.example/1"}))
        SetPrivate(f, "descList", New ArrayList({"アクション映画の最新作カタログです。詳細は http://news.example/more へ"}))
        SetPrivate(f, "rssTypeList", New ArrayList({RSS_TYPE.YAHOO}))
        SetPrivate(f, "currentIndex", 0L)
        Return f
    End Function

    ''' <summary>
    ''' The page elements are returned through ByRef so that tests can inspect them after the step.
    ''' The tags input comes first, so the title must be found by the name entry_title rather than
    ''' by its position. The textarea's Form is the form that the post should submit.
    ''' </summary>
    Private Shared Function EntryPage(ByRef title As TestElement, ByRef body As TestElement, ByRef form As TestElement) As TestDocument
        title = New TestElement("input", name:="entry_title")
        form = New TestElement("form")
        body = New TestElement("textarea") With {.Form = form}
        Return New TestDocument(New TestElement("input", name:="tags"), title, body, form)
    End Function

    <Fact>
    Public Sub PostFillsTitleAndBodySubmitsAndRecordsTheLink()
        Settings.quoteLines = 1
        Using f As Form1 = PostingForm1(BLOG_TARGET_TYPE.T001_Ameba)
            Dim title, body, form As TestElement
            ' One quote line is set, so the body is built from the description's words. The bare
            ' link must become an anchor that opens in a new window.
            CallPrivate(f, "DoNext3a_2", EntryPage(title, body, form))
            Assert.Equal("アクション映画の新作", title.value)
            Assert.Contains("<a href=""http://news.example/1"" target=""_blank"">http://news.example/1</a>", CStr(body.value))
            Assert.True(form.Submitted)
            Assert.Contains(vbCrLf & "http://news.example/1" & vbCrLf, CStr(GetPrivate(f, "updatedUrlList")))
            ' Posting one item moves currentIndex from 0 to 1 and raises both added-item counters
            ' by one. Timer1 then starts the next step.
            Assert.Equal(1L, GetPrivate(f, "currentIndex"))
            Assert.Equal(1, GetPrivate(f, "addedNewsItemCount"))
            Assert.Equal(1, GetPrivate(f, "addedSiyouNewsItemCount"))
            Assert.True(CBool(GetPrivate(f, "isSubmitted")))
            Assert.True(f.Timer1.Enabled)
        End Using
        ' An SNS diary gets the body as plain lines.
        Using f As Form1 = PostingForm1(BLOG_TARGET_TYPE.S001_Mixi)
            Dim title, body, form As TestElement
            CallPrivate(f, "DoNext3a_2", EntryPage(title, body, form))
            ' For an SNS diary the link is expected twice on its own lines, and no character of
            ' markup may remain.
            Assert.EndsWith(vbNewLine & "http://news.example/1" & vbNewLine & "http://news.example/1" & vbNewLine, CStr(body.value))
            Assert.DoesNotContain("<", CStr(body.value))
        End Using
    End Sub

    <Fact>
    Public Sub PostKeepsQuoteWordsAndLinkAfterSettingsAreSavedAndReadBack()
        Settings.quoteLines = 1
        Settings.Save()
        Settings.Reload()
        Using f As Form1 = PostingForm1(BLOG_TARGET_TYPE.T001_Ameba)
            Dim title, body, form As TestElement
            CallPrivate(f, "DoNext3a_2", EntryPage(title, body, form))
            ' Either word from the description is accepted, because which word ends up in the body
            ' is not fixed by this test.
            Assert.Matches("アクション|最新作", CStr(body.value))
            Assert.Contains("<a href=""http://news.example/1"" target=""_blank"">http://news.example/1</a>", CStr(body.value))
        End Using
    End Sub

    <Fact>
    Public Sub PageWithoutTextareaPostsNothing()
        Using f As Form1 = PostingForm1(BLOG_TARGET_TYPE.T001_Ameba)
            Dim form As New TestElement("form")
            ' Without a textarea the step must not submit or advance the item, must not record the
            ' link and must leave isSubmitted false.
            CallPrivate(f, "DoNext3a_2", New TestDocument(New TestElement("input", name:="entry_title"), form))
            Assert.False(form.Submitted)
            Assert.Equal(0L, GetPrivate(f, "currentIndex"))
            Assert.DoesNotContain("news.example", CStr(GetPrivate(f, "updatedUrlList")))
            Assert.False(CBool(GetPrivate(f, "isSubmitted")))
        End Using
    End Sub

    <Fact>
    Public Sub PauseSwapsButtonsAndStopsTheSteps()
        Using f As Form1 = PostingForm1(BLOG_TARGET_TYPE.T001_Ameba)
            CallPrivate(f, "OnOff", False)
            Assert.True(f.Button1.Enabled)
            Assert.False(f.Button2.Enabled)
            Dim title, body, form As TestElement
            CallPrivate(f, "DoNext3a_2", EntryPage(title, body, form))
            Assert.False(form.Submitted)
            Assert.Null(title.value)
            CallPrivate(f, "DoNext2")
            Assert.False(f.Timer1.Enabled)
            CallPrivate(f, "DoNext3")
            Assert.False(f.Timer_ForSleep.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WaitBeforePostingEndsInPostStepForNoOrShortSleepTime()
        ' With no wait (0) or a short one (10), the first DoNext3 starts Timer_ForSleep with
        ' sleepCount 1. The second call resets sleepCount to 0, which is the move on to the post
        ' step.
        For Each sleepTime As Integer In {0, 10}
            Settings.sleepTime = sleepTime
            Using f As Form1 = PostingForm1(BLOG_TARGET_TYPE.T001_Ameba)
                CallPrivate(f, "DoNext3")
                Assert.True(f.Timer_ForSleep.Enabled)
                Assert.Equal(1, GetPrivate(f, "sleepCount"))
                CallPrivate(f, "DoNext3")
                Assert.Equal(0, GetPrivate(f, "sleepCount"))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub BareAddressIsLinkedOnceAndAttributeAddressIsLeft()
        Using f As Form1 = NewForm1()
            Assert.Equal("見て <a href=""http://a.example/x"">http://a.example/x</a> と <a href=""http://a.example/x"">http://a.example/x</a>" & vbCrLf & "<a href=""http://b.example/"">b</a>",
                         CallPrivate(f, "ReplaceHtmlURL", "見て http://a.example/x と http://a.example/x" & vbCrLf & "<a href=""http://b.example/"">b</a>"))
            Assert.Equal("<a href=""http://c.example/"">c</a> <a href=""http://c.example/"">http://c.example/</a> <a href=""http://c.example/more"">http://c.example/more</a>",
                         CallPrivate(f, "ReplaceHtmlURL", "<a href=""http://c.example/"">c</a> http://c.example/ http://c.example/more"))
        End Using
    End Sub

    <Fact>
    Public Sub QuoteLinesAreBuiltFromKatakanaAndKanjiWords()
        Settings.quoteLines = 2
        For i As Integer = 1 To 60
            Settings("quoteTemplate" & i) = "{0}と{1}"
        Next
        For i As Integer = 1 To 20
            Settings("connectWordTemplate" & i) = "、{0}。"
        Next
        ' Words: アクション, 最新作, カタログ (映画 is too short), repeated to fifteen.
        Assert.Equal("アクションと最新作<br>、カタログ。アクションと最新作<br><br><a href=""http://u.example/"" target=""_blank"">http://u.example/</a><br>",
                     ValidationUtil.GetQuoteWordsBase("アクション映画の最新作カタログです", "http://u.example/"))
        ' A word at the very end counts too.
        Assert.StartsWith("カタログと", ValidationUtil.GetQuoteWordsBase("最新のカタログ", "http://u.example/"))
        ' Text with no usable word falls back to quoteTemplateBase1, followed by the same linked
        ' address.
        Assert.Equal(Settings.quoteTemplateBase1 & "<br><a href=""http://u.example/"" target=""_blank"">http://u.example/</a><br>",
                     ValidationUtil.GetQuoteWordsBase("no words here", "http://u.example/"))
    End Sub
End Class
