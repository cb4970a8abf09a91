Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports mshtml
Imports System.Threading
Imports System.Web
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of replacements matters: `&lt;a href="U" target="_blank"&gt;T&lt;/a&gt;` first
    ''' becomes `&lt;a href="U` + newline + `T&lt;/a&gt;`, then loses `&lt;a href="` and
    ''' `&lt;/a&gt;`, leaving U and T on separate lines. Matching is case-sensitive and exact, so
    ''' `&lt;BR&gt;` or `&lt;br/&gt;` are left as they are.
    ''' </summary>
    Private Function ReplaceHtmlTag(ByVal strHtml As String) As String
        strHtml = strHtml.Replace("<!-- 引用開始 -->", "")
        strHtml = strHtml.Replace("<!-- 引用終わり -->", "")
        strHtml = strHtml.Replace("<br>", vbNewLine)
        strHtml = strHtml.Replace(""" target=""_blank"">", vbNewLine)
        strHtml = strHtml.Replace("<a href=""", "")
        strHtml = strHtml.Replace("</a>", "")
        Return strHtml
    End Function

    ''' <summary>
    ''' Removes only the two quote markers and keeps `&lt;br&gt;` and anchors, unlike
    ''' ReplaceHtmlTag.
    ''' </summary>
    Private Function ReplaceHtmlTagForExcite(ByVal strHtml As String) As String
        strHtml = strHtml.Replace("<!-- 引用開始 -->", "")
        strHtml = strHtml.Replace("<!-- 引用終わり -->", "")

        Return strHtml
    End Function

    Private Function ReplaceHtmlURL(ByVal strHtml As String) As String
        Try
            Dim intStartPos As Integer = 0
            Dim intEndPos As Integer = 0
            Dim intEndPosTemp As Integer = 0
            While True
                ' The search restarts from intStartPos, which always moves past the last handled
                ' occurrence, so each pass looks only further along.
                intStartPos = strHtml.IndexOf("http://", intStartPos)
                If intStartPos < 0 Then
                    Exit While
                End If

                ' At position 0 there is no previous character to check, so an address at the very
                ' start is always wrapped.
                If intStartPos > 0 Then
                    Dim strOne As String = strHtml.Substring(intStartPos - 1, 1)
                    If strOne = """" Or strOne = "=" Or strOne = ">" Or strOne = "*" Then
                        intStartPos = intStartPos + 1
                        Continue While
                    End If
                End If

                intEndPos = strHtml.IndexOf(" ", intStartPos)
                intEndPosTemp = strHtml.IndexOf(vbCr, intStartPos)
                If intEndPosTemp > -1 And (intEndPos < 0 Or intEndPosTemp < intEndPos) Then
                    intEndPos = intEndPosTemp
                End If
                intEndPosTemp = strHtml.IndexOf(vbLf, intStartPos)
                If intEndPosTemp > -1 And (intEndPos < 0 Or intEndPosTemp < intEndPos) Then
                    intEndPos = intEndPosTemp
                End If
                Dim strOutUrl As String
                ' With no space or line break after the start, the address runs to the end of the
                ' string.
                If intEndPos > -1 Then
                    strOutUrl = strHtml.Substring(intStartPos, intEndPos - intStartPos)
                Else
                    strOutUrl = strHtml.Substring(intStartPos)
                End If
                ' Only the copy found here is wrapped, so a longer address that starts with it, or
                ' a copy already inside a link, is left for its own turn or for the check above.
                strHtml = strHtml.Remove(intStartPos, strOutUrl.Length).Insert(intStartPos, "<a href=""" & strOutUrl & """>" & strOutUrl & "</a>")

                intStartPos = strHtml.IndexOf(strOutUrl & "</a>", intStartPos) + strOutUrl.Length
            End While
        Catch ex As Exception
            Call DebugUtil.CatchException(ex)
        End Try
        Return strHtml
    End Function

    ''' <summary>
    ''' Clicks the first input element whose value equals strValue exactly, then stops; it does
    ''' nothing if none matches. The collection argument is replaced at once by all inputs of
    ''' mshtmlDoc, so what the caller passes has no effect on the search.
    ''' </summary>
    Private Sub ClickInputElement(ByVal mshtmlDoc As mshtml.HTMLDocument, ByVal mshtmlElemList As IHTMLElementCollection, ByVal strValue As String)
        mshtmlElemList = mshtmlDoc.getElementsByTagName("input")
        For Each mshtmlElem As HTMLInputElement In mshtmlElemList
            If mshtmlElem.value = strValue Then
                mshtmlElem.click()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Decides what to do with the page now loaded in WebBrowser2 for the current blogTarget. It
    ''' first waits until both the managed and the MSHTML document have a body, then applies
    ''' site-specific URL rules, some of which navigate, click or store blogAddEntryUrl and end the
    ''' call. If none of them ends the call, the page's text decides the next step: with the login
    ''' word present it calls DoNext4_2; with the logged-in word present it calls DoNext2; with
    ''' neither it calls DoProcess. Any exception after the wait loops is caught and ignored, so
    ''' nothing further happens for that page.
    ''' </summary>
    Private Sub DoNext4()
        Timer2.Enabled = False
        ' Every word and address starts empty, so a target that sets only some of them still
        ' compares and searches against defined strings below.
        Dim strLoginWord As String = ""
        Dim strlogoutWord As String = ""
        Dim strLogoutWordForFC2 As String = ""
        Dim strLogoutUrl As String = ""
        Dim strLogoutUrl2 As String = ""
        Dim strLoginUrl As String = ""
        Dim strBlogTopUrl As String = ""

        ' strLoginWord is text looked for on a sign-in page and strlogoutWord is text looked for
        ' once signed in. The call returns at once when the browser is on strBlogTopUrl. Being on
        ' strLogoutUrl or strLogoutUrl2 leads to navigation to strLoginUrl.
        Select Case blogTarget
            Case BLOG_TARGET_TYPE.T001_Ameba
                strLoginWord = "IDとパスワードを記憶"
                strlogoutWord = "ログアウト"
                strBlogTopUrl = "http://www.ameba.jp/logoutRedirect.do"

            Case BLOG_TARGET_TYPE.T002_LiveDoor
                strLoginWord = "自動ログイン設定を有効にする"
                strlogoutWord = "ログアウト"
                strLogoutUrl = "http://www.livedoor.com/?logout"
                strLoginUrl = "http://member.livedoor.com/login/?.sv=top"

            ' T003_FC2 sets no addresses and has a second logged-in word, which is tested
            ' alongside strlogoutWord in the final check.
            Case BLOG_TARGET_TYPE.T003_FC2
                strLoginWord = "E-mail Address"
                strlogoutWord = "ログアウト"
                strLogoutWordForFC2 = "Logout"

            Case BLOG_TARGET_TYPE.T004_Cocolog
                strLoginWord = "@niftyユーザー名または@nifty ID"
                strlogoutWord = "管理ページトップ"
                strLogoutUrl = "https://login.nifty.com/service/logout?s=cocoapp&subs=cocolog&TARGET=https://app.f.cocolog-nifty.com/t/app"
                strLoginUrl = "https://login.nifty.com/service/login?s=cocoapp&subs=cocolog&TARGET=https://app.f.cocolog-nifty.com/t/app"

            ' Both logout addresses are the same, so either comparison in the later logout check
            ' matches the same page.
            Case BLOG_TARGET_TYPE.T005_HatenaDiary
                strLoginWord = "次回から自動的にログイン"
                strlogoutWord = "さんのサービス"
                strLogoutUrl = "https://www.hatena.ne.jp/logout?backurl=https://www.hatena.ne.jp/login?"
                strLogoutUrl2 = "https://www.hatena.ne.jp/logout?backurl=https://www.hatena.ne.jp/login?"
                strLoginUrl = "https://www.hatena.ne.jp/login?"
                strBlogTopUrl = "https://www.hatena.ne.jp/login"

            Case BLOG_TARGET_TYPE.T006_Drecom
                strLoginWord = "ログイン"
                strlogoutWord = "ログアウト"

            Case BLOG_TARGET_TYPE.T007_Seesaa
                strLoginWord = "Seesaa アカウントサインイン"
                strlogoutWord = "あなたのユーザーコード"
                strLogoutUrl = "https://ssl.seesaa.jp/www/pages/my/home/logout?next_path=http://blog.seesaa.jp"
                strLogoutUrl2 = "http://blog.seesaa.jp/"
                strLoginUrl = "https://ssl.seesaa.jp/www/pages/wizard/start?load=/pages/welcome/login/input&return_url=http://blog.seesaa.jp/pages/my/home/?now_logined=1"

            Case BLOG_TARGET_TYPE.T008_Yahoo
                strLoginWord = "次回からIDの入力を省略"
                strlogoutWord = "ログアウト"
                strLogoutUrl = "http://login.yahoo.co.jp/config/login?logout=1&.src=blog&.done=http://blogs.yahoo.co.jp/"
                strLoginUrl = "http://urd.yahoo.co.jp/reg/logout_logbackin/*https://login.yahoo.co.jp/config/login?.src=blog&.intl=jp&.pd=&.partner=&.protoctl=&.done=http%3A//blogs.yahoo.co.jp/"

            Case BLOG_TARGET_TYPE.T009_DTI
                strLoginWord = "ログイン"
                strlogoutWord = "ログアウト"

            Case BLOG_TARGET_TYPE.T010_Yaplog
                strLoginWord = "パスワード"
                strlogoutWord = "自分のブログを確認"

            Case BLOG_TARGET_TYPE.T011_Goo
                strLoginWord = "gooIDログイン"
                strlogoutWord = "ようこそ"
                strBlogTopUrl = "https://login.mail.goo.ne.jp/certify/r.ghtml?success=http://www.goo.ne.jp/"
                strLogoutUrl = "http://login.mail.goo.ne.jp/id/authn/Logout"
                strLoginUrl = "https://login.mail.goo.ne.jp/id/authn/LoginStart?Success=http%3A%2F%2Fblog.goo.ne.jp%2Fadmin%2F&Site=blog.goo.ne.jp&site=blog.goo.ne.jp&success=http%3A%2F%2Fblog.goo.ne.jp%2Fadmin%2F"

            Case BLOG_TARGET_TYPE.T012_Excite
                strLoginWord = "ログイン"
                strlogoutWord = "ようこそ"
                strLogoutUrl = "http://regist.excite.co.jp/idcenter/logout_req/?pname=blog, http://www.exblog.jp"
                strLoginUrl = "http://regist.excite.co.jp/idcenter/login/?pname=blog&brand=xcit&logout_opt=complete&targeturl=http%3A%2F%2Fwww%2Eexblog%2Ejp"

            Case BLOG_TARGET_TYPE.T013_Ninja
                strLoginWord = "ログイン"
                strlogoutWord = "ログアウト"
                strLogoutUrl = "http://www.ninja.co.jp/home/logout.html"
                strLoginUrl = "http://www.ninja.co.jp/hoge/"

            Case BLOG_TARGET_TYPE.T014_JUGEM
                strLoginWord = "ログイン"
                strlogoutWord = "ブログ設定"

            Case BLOG_TARGET_TYPE.S001_Mixi
                strLoginWord = "ログイン"
                strlogoutWord = "ログアウト"
            Case BLOG_TARGET_TYPE.S002_GREE
                strLoginWord = "ログイン"
                strlogoutWord = "ログアウト"
                strBlogTopUrl = "http://gree.jp/?mode=common&act=logout"
            Case BLOG_TARGET_TYPE.S003_Sexi
                strLoginWord = "ログイン"
                strlogoutWord = "ログアウト"
                strLogoutUrl = "http://sexi-sns.net/?m=pc&a=page_o_tologin&msg_code=logout"
                strLoginUrl = "http://sexi-sns.net/?m=pc&a=page_o_login"
            Case BLOG_TARGET_TYPE.S004_Sexii
                strLoginWord = "次回から自動的にログイン"
                strlogoutWord = "マイセクリスト"
                strLogoutUrl = "http://sexii.jp/?m=pc&a=page_o_tologin&msg_code=logout"
                strLoginUrl = "http://sexii.jp/?m=pc&a=page_o_login"
            Case BLOG_TARGET_TYPE.S005_PP
                strLoginWord = "次回から自動的にログイン"
                strlogoutWord = "マイフレンピリスト"
                strLogoutUrl = "http://ppsn.net/?m=pc&a=page_o_tologin&msg_code=logout"
                strLoginUrl = "http://ppsn.net/?m=pc&a=page_o_login"
            Case BLOG_TARGET_TYPE.T015_MovableType
                strLoginWord = "ログイン情報を記憶する"
                strlogoutWord = "ユーザーダッシュボード"
            ' These values repeat T005_HatenaDiary exactly, so both Hatena targets take the same
            ' generic path.
            Case BLOG_TARGET_TYPE.T016_HatenaBlog
                strLoginWord = "次回から自動的にログイン"
                strlogoutWord = "さんのサービス"
                strLogoutUrl = "https://www.hatena.ne.jp/logout?backurl=https://www.hatena.ne.jp/login?"
                strLogoutUrl2 = "https://www.hatena.ne.jp/logout?backurl=https://www.hatena.ne.jp/login?"
                strLoginUrl = "https://www.hatena.ne.jp/login?"
                strBlogTopUrl = "https://www.hatena.ne.jp/login"
        End Select

        Dim Doc As System.Windows.Forms.HtmlDocument = Nothing
        Dim mshtmlDoc As mshtml.HTMLDocument = Nothing
        Try
            ' Each pass lets the browser process messages, then checks for a body. A missing
            ' Document throws, the exception is treated as "not ready", and the UI thread sleeps
            ' one second. There is no retry limit, so the loop waits as long as the body takes to
            ' appear.
            While True
                Application.DoEvents()
                Try
                    Doc = Me.WebBrowser2.Document
                    If Doc.Body IsNot Nothing Then
                        Exit While
                    End If
                Catch ex As ObjectDisposedException
                    ' The browser or form has been disposed, so the page is abandoned without any
                    ' action.
                    Return
                Catch ex As Exception
                End Try
                Thread.Sleep(1000)
            End While
            ' The MSHTML DOM is polled in the same way because all element searches below use it.
            ' An InvalidCastException from DirectCast is also treated as "not ready" and retried.
            While True
                Application.DoEvents()
                Try
                    mshtmlDoc = DirectCast(WebBrowser2.Document.DomDocument, mshtml.HTMLDocument)
                    If mshtmlDoc.body IsNot Nothing Then
                        Exit While
                    End If
                Catch ex As ObjectDisposedException
                    Return
                Catch ex As Exception
                End Try
                Thread.Sleep(1000)
            End While

            If My.Settings.DebugMode = True Then
                Console.WriteLine(WebBrowser2.Url.ToString())
            End If

            ' For most targets strBlogTopUrl is empty. When it is set, only an exact,
            ' case-sensitive match of the browser URL stops processing here.
            If WebBrowser2.Url.ToString.Equals(strBlogTopUrl) Then
                '既にログアウト中
                '处理なし
                Return
            End If

            ' The URL is read from the MSHTML document for the site rules, while the two logout
            ' and top checks use WebBrowser2.Url. strInnerText is taken once, so all later text
            ' tests use this single snapshot.
            Dim strUrl As String = mshtmlDoc.url
            Dim strInnerText As String = Doc.Body.InnerText

            ' A branch that returns finishes the handling of this page. An empty branch or a
            ' branch with no match falls through to the generic logout URL and text checks after
            ' End Select.
            Select Case blogTarget
                Case BLOG_TARGET_TYPE.T003_FC2
                    ' Blog top, the default logout page and the control-panel logout all send the
                    ' browser to the English logout page. That page itself matches an empty branch
                    ' below, so it then goes through the generic text checks.
                    If strUrl.Equals("http://blog.fc2.com/") _
                      OrElse strUrl.Equals("http://fc2.com/logout.php?ref=blog") _
                      OrElse strUrl.Contains(".fc2.com/control.php?mode=logging&process=out&lang=ja") _
                        Then
                        DoUrl2("http://fc2.com/en/logout.php?ref=blog")
                        Return

                    ElseIf strUrl.EndsWith("control.php") Then

                    ElseIf strUrl.EndsWith("control.php?mode=editor&process=new") Then

                    ElseIf strUrl.Equals("https://secure.id.fc2.com/index.php?mode=login&done=blog&switch_language=en") Then
                        ' On the English sign-in page DoNext4 takes no action and leaves the page
                        ' as it is.
                        Return

                    ElseIf strUrl.Equals("http://fc2.com/en/logout.php?ref=blog") Then

                    Else


                    End If
                ' Drecom goes from the blog top to Start.blog. There, the first iframe whose src
                ' starts with the account host is opened directly. With no such iframe, the
                ' session is treated as already finished and DoNext2 runs.
                Case BLOG_TARGET_TYPE.T006_Drecom
                    If strUrl.Equals("http://blog.drecom.jp/") Then
                        DoUrl2("http://blog.drecom.jp/Start.blog")
                        Return
                    ElseIf strUrl.Equals("http://blog.drecom.jp/Start.blog") Then
                        Dim mshtmlElemListFrame As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("iFrame")
                        Dim strUrlLogout As String = ""
                        For Each mshtmlElem As HTMLIFrame In mshtmlElemListFrame
                            If mshtmlElem.src.StartsWith("https://account.drecom.jp") Then
                                strUrlLogout = mshtmlElem.src
                                Exit For
                            End If
                        Next
                        If strUrlLogout = "" Then
                            Call DoNext2()
                            Return
                        Else
                            DoUrl2(strUrlLogout)
                            Return
                        End If
                    End If
                ' Any page outside "seesaa.jp" is redirected to the blog top. Pages inside that
                ' domain fall through to the generic checks.
                Case BLOG_TARGET_TYPE.T007_Seesaa
                    If strUrl.Contains("seesaa.jp") Then
                        '' bypass
                    Else
                        DoUrl2("http://blog.seesaa.jp/")
                        Return
                    End If
                Case BLOG_TARGET_TYPE.T011_Goo
                    ' On the logout-finished page, the first input with value "ログイン" is clicked,
                    ' and the call returns whether or not one was found.
                    If strUrl.StartsWith("http://login.mail.goo.ne.jp/certify-cgi/logout_finish.cgi?") Then
                        Dim mshtmlElemListInput As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("input")
                        For Each mshtmlElem As HTMLInputElement In mshtmlElemListInput
                            If mshtmlElem.value = "ログイン" Then
                                mshtmlElem.click()
                                Exit For
                            End If
                        Next
                        Return
                    End If
                Case BLOG_TARGET_TYPE.T012_Excite
                    ' The Excite rules are checked in this order. A logout page leads to a reset
                    ' sign-in. A sign-in page leads to a click on the fallback redirect link if
                    ' present. An account logout page leads to a click on its logout button. The
                    ' exblog top and any page containing "投稿" take a post link and call DoNext2.
                    If strUrl.StartsWith("https://ssl.excite.co.jp/idcenter/logout/") Then
                        DoUrl2("https://ssl.excite.co.jp/idcenter/login/?_cn=reset&pname=blog&brand=xcit&targeturl=http%3A%2F%2Fwww.exblog.jp")
                        Return
                    ElseIf strUrl.StartsWith("https://ssl.excite.co.jp/idcenter/login/?") Then
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            ' A page with no anchor matching this text does not return here, so it
                            ' falls through to the generic checks.
                            If mshtmlElem.innerText IsNot Nothing AndAlso mshtmlElem.innerText.StartsWith("自動でページが遷移しない場合はこちらをクリックして下さい") Then
                                mshtmlElem.click()
                                Return
                            End If
                        Next
                    ElseIf strUrl.StartsWith("http://regist.excite.co.jp/idcenter/logout/?pname=xmy") Then
                        Dim mshtmlElemListInput As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("input")
                        For Each mshtmlElem As HTMLInputElement In mshtmlElemListInput
                            If mshtmlElem.value = "ログアウト" Then
                                mshtmlElem.click()
                                Exit For
                            End If
                        Next

                        Return

                    ElseIf strUrl.StartsWith("http://www.exblog.jp/") Then
                        'メニューのスキップ
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            If mshtmlElem.innerText = "新規投稿" Then
                                ' If no link matches, blogAddEntryUrl keeps its earlier value, and
                                ' DoNext2 is still called.
                                blogAddEntryUrl = mshtmlElem.href
                                Exit For
                            End If
                        Next
                        DoNext2()
                        Return


                    ElseIf mshtmlDoc.body.outerText IsNot Nothing AndAlso mshtmlDoc.body.outerText.Contains("投稿") Then
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            If mshtmlElem.innerText = "投稿" Then
                                blogAddEntryUrl = mshtmlElem.href
                                Exit For
                            End If
                        Next
                        DoNext2()
                        Return


                    End If
                Case BLOG_TARGET_TYPE.T013_Ninja

                    ' On the gotool redirect page nothing is done, and the call ends.
                    If strUrl.Contains("/hoge/gotool.html?sv=blog&") Then
                        Return

                    ElseIf strUrl.EndsWith(".blog.shinobi.jp/hoge/list.html") Then
                        'メニューのスキップ
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            If mshtmlElem.innerText = "新しい記事を書く" Then
                                ' The new-entry link is rewritten to the editor form. For example,
                                ' ".../NewEntry/" becomes ".../SetEditor/0/".
                                blogAddEntryUrl = mshtmlElem.href.Replace("NewEntry/", "SetEditor/0/")
                                Exit For
                            End If
                        Next
                        DoNext2()
                        Return

                    ElseIf strUrl.Equals("http://www.ninja.co.jp/") _
                     AndAlso Not strInnerText.Contains("ログイン") _
                     AndAlso Not strInnerText.Contains("ログアウト") Then
                        DoUrl2(strLogoutUrl)
                        Return
                    ElseIf mshtmlDoc.body.outerText IsNot Nothing AndAlso mshtmlDoc.body.outerText.Contains("管理ページ") AndAlso mshtmlDoc.body.outerText.Contains("忍者ブログ") Then
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            If mshtmlElem.href IsNot Nothing AndAlso mshtmlElem.href.Contains("http://www.ninja.co.jp/home/blog/redirect/tid/") Then
                                DoUrl2(mshtmlElem.href)
                                Return
                            End If
                        Next
                        DoNext2()
                        Return
                    End If
                Case BLOG_TARGET_TYPE.T014_JUGEM
                    ' The stored post address is turned into the settings address. For example,
                    ' "...?mode=write" becomes "...?mode=setting". An empty stored value stays
                    ' empty.
                    Dim strBlogAddEntryUrl As String = blogAddEntryUrl
                    If Not String.IsNullOrEmpty(strBlogAddEntryUrl) Then
                        strBlogAddEntryUrl = strBlogAddEntryUrl.Replace("mode=write", "mode=setting")
                    End If

                    ' With no stored address yet and the logged-in word showing, the "記事の投稿" link
                    ' is stored and its settings variant opened. If that link is missing, a fixed
                    ' settings address is used instead.
                    If String.IsNullOrEmpty(strBlogAddEntryUrl) AndAlso strInnerText.Contains(strlogoutWord) Then
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            If mshtmlElem.innerText = "記事の投稿" Then
                                blogAddEntryUrl = mshtmlElem.href
                                Exit For
                            End If
                        Next
                        strBlogAddEntryUrl = blogAddEntryUrl
                        If String.IsNullOrEmpty(strBlogAddEntryUrl) Then
                            strBlogAddEntryUrl = "http://myblog.example/manage/?mode=setting"
                        Else
                            strBlogAddEntryUrl = strBlogAddEntryUrl.Replace("mode=write", "mode=setting")
                        End If
                        DoUrl2(strBlogAddEntryUrl)
                        Return
                    ElseIf strUrl.Contains("http://jugem.jp/") AndAlso strInnerText.Contains(strlogoutWord) Then
                        '' Pass
                        Return
                    ElseIf Not String.IsNullOrEmpty(strBlogAddEntryUrl) AndAlso strUrl.Contains(strBlogAddEntryUrl & "&act=writeform") Then
                        DoNext2()
                        Return
                    ElseIf Not String.IsNullOrEmpty(strBlogAddEntryUrl) AndAlso strUrl.Contains(strBlogAddEntryUrl) Then
                        '' select simple view. 
                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByName("write_tmpl")
                        For Each mshtmlElem As HTMLOptionButtonElement In mshtmlElemList
                            If mshtmlElem.value = "simple" Then
                                mshtmlElem.scrollIntoView()
                                Application.DoEvents()
                                mshtmlElem.checked = True
                            End If
                        Next
                        Application.DoEvents()
                        ' The radio collection is passed only to fill the parameter.
                        ' ClickInputElement searches all inputs for the button text itself.
                        ClickInputElement(mshtmlDoc, mshtmlElemList, "記事投稿の設定を変更")
                        Return
                    ElseIf strInnerText.Contains(strLoginWord) OrElse (strInnerText.Contains(strlogoutWord)) Then

                    Else

                        Return
                    End If
                Case BLOG_TARGET_TYPE.S001_Mixi
                    ' Empty body text means the page is not usable yet, so the call returns
                    ' without acting.
                    If String.IsNullOrEmpty(strInnerText) Then
                        Return
                    ElseIf strInnerText.Contains(strlogoutWord) Then

                        Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                        For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                            If mshtmlElem.innerText = "日記を書く" Then
                                blogAddEntryUrl = mshtmlElem.href
                                Exit For
                            End If
                        Next
                        DoNext2()
                        Return
                    End If
                Case BLOG_TARGET_TYPE.S002_GREE
                    If String.IsNullOrEmpty(strInnerText) Then
                        Return
                    ElseIf strInnerText.Contains("ログインが完了しました") Then
                        Return
                    End If
                ' S004_Sexii has no URL rule and always goes on to the generic checks.
                Case BLOG_TARGET_TYPE.S004_Sexii

                Case BLOG_TARGET_TYPE.T010_Yaplog
                    ' When the login word is present, the page falls through to the generic
                    ' checks. Otherwise the call ends here, running DoNext2 first only if the
                    ' logged-in word is present.
                    If strInnerText.Contains(strLoginWord) Then

                    Else
                        If strInnerText.Contains(strlogoutWord) Then
                            DoNext2()
                        End If
                        Return
                    End If
            End Select
            ' A browser already on either logout address is sent to strLoginUrl instead of having
            ' its text examined.
            If WebBrowser2.Url.ToString.Equals(strLogoutUrl) OrElse WebBrowser2.Url.ToString.Equals(strLogoutUrl2) Then
                '既にログアウト中
                'goto login
                DoUrl2(strLoginUrl)
                Return
            End If

            ' strInnerText was taken from this same body, so this return keeps the Contains calls
            ' below from running on Nothing.
            If Doc.Body.InnerText Is Nothing Then
                Return
            End If
            ' For example, a T001_Ameba page that shows "ログアウト" but not "IDとパスワードを記憶" counts as
            ' signed in and reaches DoNext2. A page with neither word reaches DoProcess.
            If Not strInnerText.Contains(strLoginWord) Then
                If strInnerText.Contains(strlogoutWord) _
                  OrElse (Not String.IsNullOrEmpty(strLogoutWordForFC2) AndAlso strInnerText.Contains(strLogoutWordForFC2)) Then
                    Select Case blogTarget
                        ' Every anchor is examined. The one containing "ブログの確認" sets
                        ' currentLoginIdForFC2 and, on a page listing "・お知らせ", leads to the
                        ' "モブログの設定" link. For any other anchor on a page showing "・モブログの設定", the
                        ' start-page select is handled. If nothing is clicked or submitted, the
                        ' loop ends and DoNext2 runs.
                        Case BLOG_TARGET_TYPE.T003_FC2
                            '対象が fc2 なら、ブログ確認先を取得する
                            currentLoginIdForFC2 = ""
                            Dim mshtmlElemList As IHTMLElementCollection = mshtmlDoc.getElementsByTagName("a")
                            For Each mshtmlElem As HTMLAnchorElement In mshtmlElemList
                                If mshtmlElem.innerHTML IsNot Nothing AndAlso mshtmlElem.innerHTML.Contains("ブログの確認") Then
                                    currentLoginIdForFC2 = mshtmlElem.href.Trim
                                    If mshtmlDoc.body.outerText.Contains("・お知らせ") Then
                                        For Each mshtmlElem2 As HTMLAnchorElement In mshtmlElemList
                                            If mshtmlElem2.innerHTML IsNot Nothing AndAlso mshtmlElem2.innerHTML.Contains("モブログの設定") Then
                                                mshtmlElem2.click()
                                                Return
                                            End If
                                        Next
                                    End If
                                ElseIf mshtmlDoc.body.outerText.Contains("・モブログの設定") Then
                                    Dim mshtmlSelectElem As HTMLSelectElement = mshtmlDoc.getElementById("setting[StartPage]")
                                    ' With Option Strict Off, the select's string value is
                                    ' compared with and set from numbers by implicit conversion. A
                                    ' value of 1 is changed to 0, and the form is posted before
                                    ' anything else happens.
                                    If mshtmlSelectElem IsNot Nothing AndAlso mshtmlSelectElem.value = 1 Then
                                        mshtmlSelectElem.value = 0
                                        mshtmlSelectElem.form.submit()
                                        Application.DoEvents()
                                        Return
                                    Else
                                        ' With the start page already set to something other than
                                        ' 1, the "新しく記事を書く" link is clicked instead.
                                        For Each mshtmlElem2 As HTMLAnchorElement In mshtmlElemList
                                            If mshtmlElem2.innerHTML IsNot Nothing AndAlso mshtmlElem2.innerHTML.Contains("新しく記事を書く") Then
                                                mshtmlElem2.click()
                                                Return
                                            End If
                                        Next
                                    End If
                                End If
                            Next

                    End Select
                    '既にログインずみ
                    DoNext2()
                    Return
                End If
                ' Neither the login word nor the logged-in word is on the page, so the page is
                ' passed to DoProcess.
                DoProcess()
                Return
            End If

            ' The login word is showing, so the MSHTML document is handed to DoNext4_2.
            DoNext4_2(mshtmlDoc)
        Catch ex As Exception
            ' A page that fails here is given up, and the next account is taken.
            DebugUtil.CatchException(ex)
            DoParent()
        End Try
    End Sub

End Class
