Imports System.Threading

Imports System.Collections
Imports System.Xml

Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves on to the next LoginData element of loginData. A disabled or unreadable account goes
    ''' straight to DoProcess. Otherwise its service's logout page is loaded and Timer2 is armed to
    ''' take the next step.
    ''' </summary>
    Private Sub DoParent()
        Try

            ' The index is increased before it is used, so it must start one below the first
            ' account to be visited.
            Me.currentParentIndex += 1
            Me.addedNewsItemCount = 0
            Me.ProgressBar1.Value = 0
            Application.DoEvents()

            Dim loginDataList As XmlNodeList = Me.loginData.GetElementsByTagName("LoginData")
            ' Once every LoginData element has been used, isClose is set before the form closes,
            ' so DoNext2 and DoNext3 return at once if a timer still fires.
            If Me.currentParentIndex >= loginDataList.Count Then
                Me.isClose = True
                MessageBox.Show("処理が終了しました。")
                Me.Close()
                Return
            End If

            Try
                Dim loginDataNode As XmlNode = loginDataList.Item(CInt(Me.currentParentIndex))
                Dim isEnabled As Boolean = True
                ' Child elements are read in document order. Enabled=False stops the loop, so any
                ' BlogType, LoginID or LoginPassword after it keep the values of the previous
                ' account. That account is skipped anyway.
                For Each node As XmlNode In loginDataNode.ChildNodes
                    Dim value As String = node.InnerText
                    Select Case node.Name
                        Case "Enabled"
                            isEnabled = CBool(value)
                            If Not isEnabled Then
                                Exit For
                            End If
                        Case "BlogType"
                            Me.blogTarget = CType(CInt(value), BLOG_TARGET_TYPE)
                        Case "LoginID"
                            Me.loginId = value
                        Case "LoginPassword"
                            Me.loginPass = value
                    End Select
                Next
                ' Disabled accounts, and any exception while reading the node (for example CBool
                ' or CInt on text that is not a number or boolean), both skip to DoProcess with
                ' isExistTarget set to True.
                If Not isEnabled Then
                    Me.isExistTarget = True
                    DoProcess()
                    Return
                End If

            Catch ex As Exception
                Me.isExistTarget = True
                DoProcess()
                Return
            End Try

            ' Drecom and every type from T008 onward get an empty logout URL, which is still
            ' passed to DoUrl2.
            Dim logoutUrl As String = ""
            Select Case Me.blogTarget
                Case BLOG_TARGET_TYPE.T001_Ameba
                    logoutUrl = "http://www.ameba.jp/logout.do"
                Case BLOG_TARGET_TYPE.T002_LiveDoor
                    logoutUrl = "http://member.livedoor.com/login/logout?"
                Case BLOG_TARGET_TYPE.T003_FC2
                    logoutUrl = "http://fc2.com/en/logout.php?ref=blog"

                Case BLOG_TARGET_TYPE.T004_Cocolog
                    logoutUrl = "https://app.f.cocolog-nifty.com/t/app?__mode=logout"
                Case BLOG_TARGET_TYPE.T005_HatenaDiary
                    logoutUrl = "https://www.hatena.ne.jp/logout?backurl=https://www.hatena.ne.jp/login?"
                Case BLOG_TARGET_TYPE.T006_Drecom
                    logoutUrl = ""
                Case BLOG_TARGET_TYPE.T007_Seesaa
                    logoutUrl = "https://ssl.seesaa.jp/www/pages/my/home/logout?next_path=http://blog.seesaa.jp"
            End Select

            Me.DoUrl2(logoutUrl)
            ' Gives the logout page sleepTime plus ServerTimeout milliseconds before Timer2 fires.
            Timer2.Interval = My.Settings.sleepTime + My.Settings.ServerTimeout
            Timer2.Enabled = True

        Catch ex2 As ObjectDisposedException
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Function UploadWait() As Boolean

        Dim addEntryUrlPart As String = ""
        Dim beforeAddEntryUrlPart As String = ""
        Dim afterAddEntryUrlPart As String = ""

        Select Case Me.blogTarget
            Case BLOG_TARGET_TYPE.T002_LiveDoor
                addEntryUrlPart = "http://cms.blog.livedoor.com/cms/article/add"
                beforeAddEntryUrlPart = "http://rebuild.blog.livedoor.com/cms/rebuild/finish"
                afterAddEntryUrlPart = "http://cms.blog.livedoor.com/cms/rebuild/finish"

            Case BLOG_TARGET_TYPE.T004_Cocolog
                addEntryUrlPart = Me.blogAddEntryUrl
                beforeAddEntryUrlPart = Me.blogAddEntryUrl
                afterAddEntryUrlPart = "https://app.f.cocolog-nifty.com/t/app/weblog/post"
            Case BLOG_TARGET_TYPE.T005_HatenaDiary
                If (IsNothing(Me.WebBrowser1.Url)) Then
                Else
                    Dim objUrl As String = Me.WebBrowser1.Url.ToString()
                    addEntryUrlPart = "/sendtrackback?"
                    If (objUrl.Contains(addEntryUrlPart)) Then
                        Try
                            Dim doc As mshtml.HTMLDocument = Nothing
                            Dim input As mshtml.HTMLInputElement = Nothing
                            Dim resource As mshtml.HTMLSelectElement = Nothing
                            Dim inputList As mshtml.IHTMLElementCollection = Nothing
                            doc = CType(Me.WebBrowser1.Document.DomDocument, mshtml.HTMLDocument)
                            resource = CType(doc.getElementById("resource"), mshtml.HTMLSelectElement)
                            resource.selectedIndex = 1
                            inputList = doc.getElementsByTagName("input")
                            For Each input In inputList
                                If (input.value = "この内容で送信する") Then
                                    input.click()
                                    Return False
                                End If
                            Next
                            Return True
                        Catch ex As Exception
                        End Try
                    End If
                End If
            Case BLOG_TARGET_TYPE.T007_Seesaa
                addEntryUrlPart = Me.blogAddEntryUrl
                beforeAddEntryUrlPart = Me.blogAddEntryUrl
                afterAddEntryUrlPart = "http://blog.seesaa.jp/pages/my/blog/article/edit/input"

                If (IsNothing(Me.WebBrowser1.Url)) Then
                Else
                    Dim objUrl As String = Me.WebBrowser1.Url.ToString()
                    If (objUrl = URL_BLANK) Then
                    Else
                        Application.DoEvents()
                    End If
                End If
        End Select
        ' An empty URL part means there is nothing to compare the browser's page against, so no
        ' wait is made.
        If (String.IsNullOrEmpty(addEntryUrlPart) OrElse String.IsNullOrEmpty(beforeAddEntryUrlPart)) Then
            Return True
        End If

        If (IsNothing(Me.WebBrowser1.Url)) Then
        Else
            Dim objUrl As String = Me.WebBrowser1.Url.ToString()
            If (objUrl = URL_BLANK) Then
            Else
                If (Not objUrl.StartsWith(addEntryUrlPart) _
                        AndAlso Not addEntryUrlPart.StartsWith(objUrl)) Then
                    ' The body never runs more than once per call: it either exits or re-arms
                    ' Timer1 and returns False. It therefore works as "if submittedCount <= 19".
                    ' After 20 polls the loop is skipped and the wait gives up with True. Progress
                    ' goes 1*100\19 = 5 at i=0 and 19*100\19 = 100 at i=18, and at i=19 the value
                    ' 105 is clamped to 100.
                    For i As Integer = Me.submittedCount To 19
                        Dim progressValue As Integer = (i + 1) * 100 \ 19
                        If (progressValue > 100) Then
                            progressValue = 100
                        End If
                        Me.ProgressBar1.Value = progressValue
                        Application.DoEvents()

                        objUrl = Me.WebBrowser1.Url.ToString()
                        ' Reaching either the page before or the page after the add form also ends
                        ' the wait early.
                        If (objUrl.StartsWith(beforeAddEntryUrlPart)) Then
                            Exit For
                        End If
                        If (Not String.IsNullOrEmpty(afterAddEntryUrlPart) _
                                AndAlso objUrl.StartsWith(afterAddEntryUrlPart)) Then
                            Exit For
                        End If
                        Me.submittedCount += 1
                        Me.Timer1.Interval = INTERVAL500
                        Me.Timer1.Enabled = True
                        Return False
                    Next
                End If
            End If
        End If

        ' Reset here so that the next item gets the full 20 polls.
        Me.submittedCount = 0

        Select Case Me.blogTarget
            Case BLOG_TARGET_TYPE.T007_Seesaa
                Try
                    Dim objUrl As String = Me.WebBrowser1.Url.ToString()
                    ' For Seesaa, a browser that has left the add-entry page has its Url set to
                    ' Nothing. The WebBrowser control treats this as a navigation to about:blank.
                    If (Not objUrl.StartsWith(Me.blogAddEntryUrl)) Then
                        Me.WebBrowser1.Url = Nothing
                    End If
                Catch ex As Exception
                End Try
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Posts one feed item per call and is driven again by Timer1. It returns at once while Button1
    ''' is enabled or the form is closing. It then waits through UploadWait and applies the trial
    ''' limit. Next it skips URLs already posted, and finally opens the new-entry page of the
    ''' current service.
    ''' </summary>
    Private Sub DoNext2()
        Try
            If (Me.Button1.Enabled) Then
                Return
            End If
            If (Me.isClose) Then
                Return
            End If
            If (Me.isSubmitted) Then
                Me.Timer1.Interval = My.Settings.sleepTime + INTERVAL5000
                Me.Timer1.Enabled = True
                Return
            End If

            If (Not Me.UploadWait()) Then
                Return
            End If

            If ((Me.addedSiyouNewsItemCount = 5) AndAlso Not Me.Ninsyou4()) Then
                Return
            End If
            ' With the trial marker in the title, posting goes on while the count is 0 to 5 and
            ' stops at the first call that sees 6.
            If (5 < Me.addedSiyouNewsItemCount AndAlso Me.Text.Contains("【試用版】")) Then
                Me.isClose = True
                MessageBox.Show("試用版の使用回数制限に達しました。処理を終了します。")
                Me.Close()
                Return
            End If
            GC.Collect()
            GC.WaitForPendingFinalizers()

            Dim isNext As Boolean = True
            Select Case blogTarget
                ' For Drecom, a browser already showing the add-entry page skips the per-account
                ' limit check below, so the item shown there is still processed.
                Case BLOG_TARGET_TYPE.T006_Drecom
                    If (Not IsNothing(Me.WebBrowser1.Url)) Then
                        If (Me.WebBrowser1.Url.ToString() = Me.blogAddEntryUrl) Then
                            isNext = False
                        End If
                    End If
            End Select

            If (isNext) Then
                ' When this account's quota of items is reached, DoProcess takes over, and
                ' DoParent resets the count for the next account.
                If (My.Settings.newsItemLength <= Me.addedNewsItemCount) Then
                    Me.DoProcess()
                    Return
                End If

            End If

' Skips entries whose URL is already in updatedUrlList. The end test uses titleList while the
' lookup uses urlList, so the two lists must have the same length.
REDO:

            If (Me.currentIndex < 0) Then
                Me.currentIndex = 0
            End If
            If (Me.titleList.Count <= Me.currentIndex) Then
                isReadEndRssItem = True
                Me.DoProcess()
                Return
            End If

            Dim urlPart As String
            urlPart = CStr(urlList(CInt(currentIndex)).Trim())
            If (Me.updatedUrlList.Contains(ControlChars.CrLf + urlPart + ControlChars.CrLf)) Then
                Me.currentIndex += 1
                GoTo REDO
            End If

            ' ME_TEXT is filled with a one-based position, so currentIndex 0 shows as 1 of
            ' maxCount.
            Me.Text = String.Format(ME_TEXT, Me.currentIndex + 1, Me.maxCount)

            Select Case Me.blogTarget
                Case BLOG_TARGET_TYPE.T001_Ameba
                    Me.blogAddEntryUrl = "http://blog.ameba.jp/ucs/entry/srventryinsertinput.do"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T002_LiveDoor
                    ' The tick count makes every request URL different from the one before.
                    Me.blogAddEntryUrl = "http://cms.blog.livedoor.com/cms/article/add?" + DateTime.Now.Ticks.ToString()
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T003_FC2
                    ' FC2 sets the admin URL only when blogAddEntryUrl is empty, so an earlier
                    ' value is kept.
                    If (String.IsNullOrEmpty(Me.blogAddEntryUrl)) Then
                        If (Not String.IsNullOrEmpty(Me.currentLoginIdForFC2)) Then
                            Me.blogAddEntryUrl = "http://blog.fc2.com/?admin"
                        Else
                            Me.blogAddEntryUrl = "http://blog.fc2.com/?admin"
                        End If
                    End If
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T004_Cocolog
                    ' A stored Cocolog URL is used as is. Without one the weblog list is opened,
                    ' and UploadWait compares against the same blogAddEntryUrl.
                    If (Not String.IsNullOrEmpty(Me.blogAddEntryUrl)) Then
                        DoUrl(Me.blogAddEntryUrl)
                    Else
                        DoUrl("https://app.f.cocolog-nifty.com/t/app/weblog")
                    End If

                Case BLOG_TARGET_TYPE.T005_HatenaDiary
                    If (Not String.IsNullOrEmpty(Me.blogAddEntryUrl)) Then
                        DoUrl(Me.blogAddEntryUrl + "?" + DateTime.Now.Ticks.ToString())

                    Else
                        DoUrl("http://d.hatena.ne.jp/" + "?" + DateTime.Now.Ticks.ToString())
                    End If
                Case BLOG_TARGET_TYPE.T006_Drecom
                    Me.blogAddEntryUrl = "http://blog.drecom.jp/sec/EntryWrite.blog"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T007_Seesaa
                    Me.blogAddEntryUrl = "http://blog.seesaa.jp/pages/my/blog/article/regist/input"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T008_Yahoo
                    Me.blogAddEntryUrl = "http://blogs.yahoo.co.jp/" + Me.loginId + "/MYBLOG/write.html?fid=&pid=&.done=&editor=1"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T009_DTI
                    If (String.IsNullOrEmpty(Me.blogAddEntryUrl)) Then
                        Me.blogAddEntryUrl = "http://" + Me.WebBrowser2.Url.ToString().Split("/"c)(2) + "/admin.php?mode=authenticate&process=logout"
                        Me.DoUrl2(Me.blogAddEntryUrl)
                    Else
                        If (Me.blogAddEntryUrl.Contains("process=logout")) Then
                            Me.blogAddEntryUrl = "http://" + Me.WebBrowser2.Url.ToString().Split("/"c)(2) + "/admin.php?mode=editor&process=new"
                        End If
                        Me.DoUrl(Me.blogAddEntryUrl)
                    End If

                Case BLOG_TARGET_TYPE.T010_Yaplog
                    Me.blogAddEntryUrl = "http://www.yaplog.jp/core/WriteEntry.blog"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T011_Goo
                    Me.blogAddEntryUrl = "http://blog.goo.ne.jp/admin.php?fid=newentry"
                    DoUrl(Me.blogAddEntryUrl)

                ' Excite, Ninja, JUGEM and Mixi navigate to whatever blogAddEntryUrl already
                ' holds, since this method never sets it for them.
                Case BLOG_TARGET_TYPE.T012_Excite
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T013_Ninja
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T014_JUGEM
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.S001_Mixi
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.S002_GREE
                    Me.blogAddEntryUrl = "http://gree.jp/?mode=blog&act=entry_edit"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.S003_Sexi
                    Me.blogAddEntryUrl = "http://sexi-sns.net/?m=pc&a=page_h_diary_add"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.S004_Sexii
                    Me.blogAddEntryUrl = "http://sexii.jp/?m=pc&a=page_h_diary_add"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.S005_PP
                    Me.blogAddEntryUrl = "http://ppsn.net/?m=pc&a=page_h_diary_add"
                    DoUrl(Me.blogAddEntryUrl)

                Case BLOG_TARGET_TYPE.T015_MovableType
                    ' loginDomain is joined to "mt/mt.cgi" with nothing between them, so it must
                    ' end with a slash.
                    Me.blogAddEntryUrl = Me.loginDomain + "mt/mt.cgi?__mode=view&_type=entry&blog_id=" + Me.loginBlog
                    DoUrl(Me.blogAddEntryUrl + "&" + DateTime.Now.Ticks.ToString())

                Case BLOG_TARGET_TYPE.T016_HatenaBlog
                    If ((Me.blogAddEntryUrl = "")) Then
                        If (Not IsNothing(Me.WebBrowser1.Url)) AndAlso (Me.WebBrowser1.Url.ToString().Equals("http://blog.hatena.ne.jp/")) Then
                            Dim doc As mshtml.HTMLDocument = Nothing
                            Dim anchor As mshtml.HTMLAnchorElement
                            Dim anchorList As mshtml.IHTMLElementCollection = Nothing
                            doc = CType(Me.WebBrowser1.Document.DomDocument, mshtml.HTMLDocument)
                            anchorList = doc.getElementsByTagName("a")
                            For Each anchor In anchorList
                                If (anchor.innerText IsNot Nothing) AndAlso anchor.innerText.Contains("記事を書く") AndAlso anchor.href IsNot Nothing AndAlso anchor.href.EndsWith("/edit") Then
                                    Me.blogAddEntryUrl = anchor.href
                                    Me.DoUrl(Me.blogAddEntryUrl)
                                    Exit For
                                End If
                            Next
                        Else
                            If (Me.WebBrowser2.Url.ToString().Equals("http://www.hatena.ne.jp/")) Then
                                Me.DoUrl("http://blog.hatena.ne.jp/")
                            Else
                                DoUrl(Me.blogAddEntryUrl)
                            End If
                        End If
                    Else
                        DoUrl(Me.blogAddEntryUrl)
                    End If
                ' Any other blog type goes straight to DoProcess and posts nothing.
                Case Else
                    Me.DoProcess()
            End Select
        Catch ex2 As ObjectDisposedException
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the pause between steps as a chain of Timer_ForSleep ticks instead of blocking, and
    ''' fills ProgressBar1 as it goes. When sleepCount passes sleepTime \ 50, it resets the count
    ''' and calls DoNext3a. For example, sleepTime 1000 gives maxSleepCount 20: the timer is armed 21
    ''' times, and the 22nd call (sleepCount 21 &gt; 20) continues.
    ''' </summary>
    Private Sub DoNext3()
        Try
            Application.DoEvents()
            If (Me.sleepCount = 0) Then
                Me.ProgressBar1.Value = 0
            End If
            ' A sleepTime of zero or less counts as 1, so the pause still ends in DoNext3a.
            Dim sleepTime As Integer = Math.Max(My.Settings.sleepTime, 1)

            Dim maxSleepCount As Integer = sleepTime \ 50
            If (Me.sleepCount > maxSleepCount) Then
                Me.sleepCount = 0
                Me.DoNext3a()
                Return
            End If
            Me.sleepCount += 1
            ' When stopped or closing, the count is cleared so the next pause starts from
            ' zero, and the timer is not re-armed.
            If (Me.Button1.Enabled) Then
                sleepCount = 0
                Return
            End If
            If (Me.isClose) Then
                sleepCount = 0
                Return
            End If
            ' For example, with maxSleepCount 20 and sleepCount 7 the bar shows 35. The last tick,
            ' 21*100\20 = 105, is clamped to 100. A maxSleepCount of 0, from a sleepTime under 50,
            ' divides by 1.
            Dim progressValue As Integer = Me.sleepCount * 100 \ Math.Max(maxSleepCount, 1)
            If (progressValue > 100) Then
                progressValue = 100
            End If
            Me.ProgressBar1.Value = progressValue
            Application.DoEvents()

            Me.Timer_ForSleep.Enabled = True
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the item at currentIndex on the add-entry page now in WebBrowser1, handing the page's
    ''' MSHTML document to DoNext3a_2 as DoNext4 hands its document to DoNext4_2.
    ''' </summary>
    Private Sub DoNext3a()
        DoNext3a_2(CType(Me.WebBrowser1.Document.DomDocument, mshtml.HTMLDocument))
    End Sub

    ''' <summary>
    ''' Writes the title into the first input whose name holds "title" and the body into the first
    ''' textarea, submits that textarea's form, records the link and moves the counters on. The page
    ''' reached after a post, a page without a textarea or no item left goes to DoNext2 instead.
    ''' </summary>
    Private Sub DoNext3a_2(ByVal mshtmlDoc As mshtml.HTMLDocument)
        Try
            If (Me.Button1.Enabled) Then
                Return
            End If
            If (Me.isClose) Then
                Return
            End If
            Dim textArea As mshtml.HTMLTextAreaElement = mshtmlDoc.getElementsByTagName("textarea").item(, 0)
            If (Me.isSubmitted OrElse textArea Is Nothing OrElse Me.currentIndex < 0 OrElse Me.titleList.Count <= Me.currentIndex) Then
                Me.DoNext2()
                Return
            End If

            Dim index As Integer = CInt(Me.currentIndex)
            Dim title As String = CStr(Me.titleList(index))
            Dim url As String = CStr(Me.urlList(index)).Trim()
            Dim body As String
            If (CType(Me.rssTypeList(index), RSS_TYPE) = RSS_TYPE.NIKOVIDEO) Then
                body = CStr(Me.descList(index))
            Else
                body = ValidationUtil.GetQuoteWordsBase(CStr(Me.descList(index)), url)
            End If
            Select Case Me.blogTarget
                Case BLOG_TARGET_TYPE.S001_Mixi, BLOG_TARGET_TYPE.S002_GREE, BLOG_TARGET_TYPE.S003_Sexi, BLOG_TARGET_TYPE.S004_Sexii, BLOG_TARGET_TYPE.S005_PP
                    body = Me.ReplaceHtmlTag(body)
                Case BLOG_TARGET_TYPE.T012_Excite
                    body = Me.ReplaceHtmlTagForExcite(body)
                Case Else
                    body = Me.ReplaceHtmlURL(body)
            End Select

            For Each input As mshtml.HTMLInputElement In mshtmlDoc.getElementsByTagName("input")
                If (input.name IsNot Nothing AndAlso input.name.Contains("title")) Then
                    Application.DoEvents()
                    input.value = title
                    Exit For
                End If
            Next
            Application.DoEvents()
            textArea.value = body
            textArea.form.submit()

            Me.updatedUrlList = Me.updatedUrlList & url & ControlChars.CrLf
            Me.currentIndex += 1
            Me.addedNewsItemCount += 1
            Me.addedSiyouNewsItemCount += 1
            Me.isSubmitted = True
            Me.DoNext2()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub
End Class
