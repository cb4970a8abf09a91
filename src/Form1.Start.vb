Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '文字列の暗号化・復号化に使用する際に指定するキー文字列
    'これが一致しないと復号化できない

    '閉じるかどうかのフラグ

    'rssの読み込みが終わり次のrssを呼ぶ時にtrue とする

    ''' <summary>
    ''' Loads all run state. Feeds are downloaded, filtered and collected only when isReadEndRssItem
    ''' is set and rssData is still Nothing. The URL history and login data load once, while the
    ''' what's-new list reloads on every call. Relative file names resolve against the working
    ''' directory.
    ''' </summary>
    Private Sub ReadUserInfo()
        ' One temporary path is reused for every feed. Each download overwrites it, and the
        ' Finally block deletes it.
        Dim tmpRssFileName As String = Application.LocalUserAppDataPath & "\" & "rss.xml"
        If isReadEndRssItem Then
            Try
                'RSS項目を読み終わった時の処理
                isReadEndRssItem = False
                If rssData Is Nothing Then
                    ' The progress bar is reset and repainted before the slow downloads start.
                    ProgressBar1.Value = 0
                    Application.DoEvents()
                    Try
                        ' The whole text is trimmed and then split on CRLF, dropping empty lines, as
                        ' every title would contain an empty word. For example, "foo\r\n\r\nbar\r\n"
                        ' gives {"foo","bar"}. Spaces inside a line are kept, and a file using LF-only
                        ' line breaks becomes a single entry.
                        NGDescList = File.ReadAllText("NGTextList.txt", TEXT_ENCODING).Trim().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                    Catch ex As Exception
                        NGDescList = Nothing
                    End Try
                    Try
                        If rssData Is Nothing Then
                            rssData = New Xml.XmlDocument()
                            rssData.Load("RssData.xml")
                        End If
                    Catch ex As Exception
                        ' With no feed list read, the round goes on with no items.
                        rssData = Nothing
                        MessageBox.Show("RSS情報が登録されていないか、読み込みに失敗しました。")
                    End Try
                    If rssData Is Nothing = False Then
                        ' Replacing these lists discards any items gathered by an earlier load.
                        urlList = New ArrayList()
                        titleList = New ArrayList()
                        descList = New ArrayList()
                        currentIndex = -1

                        ' The second top-level node of RssData.xml is read as the list of feed
                        ' entries. Each entry is read by position rather than by element name:
                        ' child 0 is the enable flag, child 1 is the display name and child 2 is
                        ' the URL, so their order in the file matters.
                        For Each rssEntry As Xml.XmlNode In rssData.ChildNodes(1).ChildNodes
                            'RSSファイルをダウンロードし読み込み、ArrayListに情報を格納する。
                            Dim isAutoUse As String = rssEntry.ChildNodes(0).InnerText
                            ' Only a case-insensitive "true" enables a feed. An empty or other
                            ' value skips it.
                            If Not isAutoUse.ToLower.Equals("true") Then Continue For
                            Dim name As String = rssEntry.ChildNodes(1).InnerText
                            Dim uri As String = rssEntry.ChildNodes(2).InnerText
                            If String.IsNullOrEmpty(uri) Then Continue For
                            Dim rssType As RSS_TYPE
                            If uri.StartsWith(RSS_YAHOO) Then
                                rssType = RSS_TYPE.YAHOO
                            ElseIf uri.StartsWith(RSS_LIVEDOOR) Then
                                rssType = RSS_TYPE.LIVEDOOR
                            ElseIf uri.StartsWith(RSS_YOUTUBE1) OrElse uri.StartsWith(RSS_YOUTUBE2) OrElse uri.StartsWith(RSS_YOUTUBE3) Then
                                rssType = RSS_TYPE.YOUTUBE
                            ElseIf uri.StartsWith(RSS_NIKOVIDEO1) Then
                                rssType = RSS_TYPE.NIKOVIDEO
                            Else
                                Continue For
                            End If
                            Try
                                ' A failed download is tried exactly once more. If the retry fails
                                ' too, the exception reaches the feed-level Catch, which reports
                                ' this feed and moves on to the next one.
                                Try
                                    Application.DoEvents()
                                    Using wc As New Net.WebClient
                                        wc.DownloadFile(uri, tmpRssFileName)
                                    End Using
                                    Application.DoEvents()
                                Catch ex As Exception
                                    'ポストデータのエラーならもう一度トライ・ヤフー対策
                                    Application.DoEvents()
                                    Using wc2 As New Net.WebClient
                                        wc2.DownloadFile(uri, tmpRssFileName)
                                    End Using
                                    Application.DoEvents()
                                End Try
                                Dim xmlData As New Xml.XmlDocument()
                                ' With no resolver, Load does not fetch external DTDs or entities
                                ' that the feed refers to.
                                xmlData.XmlResolver = Nothing
                                xmlData.Load(tmpRssFileName)
                                ' Only elements named exactly "item" are collected, wherever they
                                ' appear in the document.
                                Dim xitems As Xml.XmlNodeList = xmlData.GetElementsByTagName("item")
                                ' Each item's children are scanned in document order. The item is
                                ' added at the first child after which title, url and desc are all
                                ' non-empty, and the scan then stops. An Exit For taken from a
                                ' blocked check ends the scan before that, which drops the item.
                                For Each xitem As Xml.XmlNode In xitems
                                    Dim title As String = Nothing
                                    Dim url As String = Nothing
                                    Dim desc As String = Nothing
                                    Dim flg As Boolean = False
                                    For Each xn As Xml.XmlNode In xitem.ChildNodes
                                        Select Case xn.Name
                                            Case "title"
                                                title = xn.InnerText
                                                If Not NGDescList Is Nothing Then
                                                    flg = False
                                                    For Each ngWord As String In NGDescList
                                                        If title.Contains(ngWord) Then
                                                            flg = True
                                                            Exit For
                                                        End If
                                                    Next
                                                    If flg Then Exit For
                                                End If
                                            Case "link"
                                                url = xn.InnerText
                                            Case "description"
                                                Select Case rssType
                                                    Case RSS_TYPE.YOUTUBE
                                                        ' The text between the first "<span>" and the next
                                                        ' "</span>" is taken. An item whose description has no
                                                        ' "<span>" is dropped, and the feed's other items stay.
                                                        If Not xn.InnerText.Contains("<span>") Then Exit For
                                                        desc = xn.InnerText.Split(New String() {"<span>"}, StringSplitOptions.None)(1).Split(New String() {"</span>"}, StringSplitOptions.None)(0).Trim()
                                                        desc = HtmlDecode(desc)
                                                        ' When CheckDescription is on, the item is dropped
                                                        ' unless the description has at least 20 characters
                                                        ' and at least one character outside printable ASCII
                                                        ' and space. For example, "Great video, watch now!!"
                                                        ' has 24 ASCII-only characters and is rejected.
                                                        If My.Settings.CheckDescription Then
                                                            If String.IsNullOrEmpty(desc) Then Exit For
                                                            If desc.Length < 20 Then Exit For
                                                            If Regex.Match(desc, "[^!-~ ]").Success = False Then Exit For
                                                        Else
                                                            If String.IsNullOrEmpty(desc) Then desc = " "
                                                        End If
                                                    Case RSS_TYPE.NIKOVIDEO
                                                        Try
                                                            ' The text between the first "</a><br>" and the next
                                                            ' "</p>" is taken, "<br>" is removed, and "・"
                                                            ' characters are trimmed from both ends.
                                                            desc = xn.InnerText.Split(New String() {"</a><br>"}, StringSplitOptions.None)(1).Split(New String() {"</p>"}, StringSplitOptions.None)(0).Trim().Replace("<br>", "").Replace("</p>", "")
                                                            desc = desc.Trim(New Char() {"・"c})
                                                            ' The cmn_thumb_res paragraph is used only for the
                                                            ' blocked-word check below; it never becomes the
                                                            ' description.
                                                            Dim desc2 As String = xn.InnerText.Split(New String() {"<p class=""cmn_thumb_res"">"}, StringSplitOptions.None)(1).Split(New String() {"</p>"}, StringSplitOptions.None)(0).Trim().Replace("<br>", "").Replace("</p>", "")
                                                            desc2 = desc2.Trim(New Char() {"・"c})
                                                            If Not NGDescList Is Nothing Then
                                                                flg = False
                                                                For Each ngWord As String In NGDescList
                                                                    If desc2.Contains(ngWord) Then
                                                                        flg = True
                                                                        Exit For
                                                                    End If
                                                                Next
                                                                If flg Then Exit For
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    Case Else
                                                        desc = xn.InnerText
                                                End Select
                                                ' This check applies to whatever desc holds for
                                                ' every feed type, including the single space set
                                                ' for YOUTUBE.
                                                If Not NGDescList Is Nothing AndAlso Not desc Is Nothing Then
                                                    flg = False
                                                    For Each ngWord As String In NGDescList
                                                        If desc.Contains(ngWord) Then
                                                            flg = True
                                                            Exit For
                                                        End If
                                                    Next
                                                    If flg Then Exit For
                                                End If
                                        End Select
                                        If Not String.IsNullOrEmpty(title) AndAlso Not String.IsNullOrEmpty(url) Then
                                            Select Case rssType
                                                Case RSS_TYPE.NIKOVIDEO
                                                    ' Once title and url are both known, a NIKOVIDEO
                                                    ' link with the watch prefix replaces any
                                                    ' description gathered so far with an embed iframe.
                                                    If url.StartsWith("http://www.nicovideo.jp/watch/") Then
                                                        ' Every occurrence of the watch prefix is removed.
                                                        ' For example, a link ending in "sm123" yields
                                                        ' "sm123", which is attribute-encoded after the
                                                        ' thumb path. Width and height come from settings.
                                                        Dim targetUrlCode As String = url.Replace("http://www.nicovideo.jp/watch/", "")
                                                        desc = "<iframe width=""" & My.Settings.NikoVideoWidth & """ " & "height=""" & My.Settings.NikoVideoHeight & """ " & "src=""http://www.nicovideo.jp/thumb/" & HtmlAttributeEncode(targetUrlCode) & """ " & "scrolling=""no"" style=""border:solid 1px #CCC;"" frameborder=""0""><a href=""" & HtmlAttributeEncode(url) & """>" & HtmlEncode(title) & "</a></iframe>" & "<br>"
                                                    End If
                                            End Select

                                        End If


                                        ' The item is accepted here, and Exit For stops reading
                                        ' its remaining children.
                                        If Not String.IsNullOrEmpty(title) AndAlso Not String.IsNullOrEmpty(url) AndAlso Not String.IsNullOrEmpty(desc) Then
                                            titleList.Add(title)
                                            urlList.Add(url)
                                            descList.Add(desc)
                                            rssTypeList.Add(rssType)
                                            Exit For
                                        End If
                                    Next
                                Next
                            Catch ex As Exception
                                ' Only this feed is abandoned. The outer For Each continues with
                                ' the next entry.
                                MessageBox.Show("RSSファイルが見つからないか、読み込みに失敗しました。" & vbCrLf & name & " " & uri, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        Next
                        ' Counts only the items that passed every filter.
                        maxCount = titleList.Count
                    End If
                End If
            Catch ex As Exception
                ' Any failure outside the per-feed handler is written to debugdata.txt and closes
                ' the form, after marking isClose.
                isClose = True
                DebugUtil.FileWriter("debugdata.txt", ex.ToString)
                MessageBox.Show("RSSファイルの読み込みに失敗しました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
            Finally
                ' File.Delete does nothing when the file is missing, for example after a failed
                ' download.
                File.Delete(tmpRssFileName)
            End Try
        End If

        Try
            ' Read only while empty. For example, a file holding "a\r\nb" becomes
            ' "\r\na\r\nb\r\n".
            If String.IsNullOrEmpty(updatedUrlList) Then
                'ユーザ定義ファイル利用のファイル読み込み
                updatedUrlList = vbCrLf & File.ReadAllText("updatedUrlList.txt").Trim() & vbCrLf
            End If
        Catch ex As Exception
            ' A missing file leaves a non-empty placeholder, so later calls do not try to read the
            ' file again.
            updatedUrlList = vbCrLf & "http://" & vbCrLf
        End Try

        Try
            ' On failure the previous array is kept and the message is shown on every call.
            whatsnewRssList = File.ReadAllText("WhatsnewRssList.txt", TEXT_ENCODING).Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Catch ex As Exception
            MessageBox.Show("WhatsnewRssList.txt が見つからないか、読み込みに失敗しました。")
        End Try

        Try
            ' loginData is assigned before Load, so a failed load leaves an empty document and
            ' later calls do not retry.
            If loginData Is Nothing Then
                loginData = New Xml.XmlDocument()
                loginData.Load("LoginData.xml")
            End If
        Catch ex As Exception
            MessageBox.Show("ログイン情報が登録されていないか、読み込みに失敗しました。")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the URL history, keeping only its last 500000 characters. All errors are swallowed so
    ''' that closing the form is never blocked.
    ''' </summary>
    Private Sub WriteUserInfo()
        Try
            '利用したURLの書き込み
            Dim s As String = updatedUrlList.Trim()
            Try
                ' For example, with 500010 characters the last 500000 are kept, and the text
                ' before the first CRLF, which is likely a partial line, is removed. If the kept
                ' text has no CRLF, IndexOf returns -1, Substring throws, and the untrimmed
                ' 500000-character tail is written instead.
                If s.Length > 500000 Then
                    s = s.Substring(s.Length - 500000)
                    s = s.Substring(s.IndexOf(vbCrLf)).Trim()
                End If
            Catch ex As Exception
            End Try
            File.WriteAllText("updatedUrlList.txt", s)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shared, so other code can call it without a Form1 instance.
    ''' </summary>
    Friend Shared Function EncryptPassword(str As String) As String
        Return EncryptUtil.EncryptString(str, PASS_KEY_VALUE)
    End Function

    Friend Shared Function DecryptPassword(str As String) As String
        Return EncryptUtil.DecryptString(str, PASS_KEY_VALUE)
    End Function

    ''' <summary>
    ''' str must be non-blank and exactly 32 characters. The decryption key is str2, then KEY_VALUE,
    ''' then str2 reversed. For example, "19800105" gives "19800105" &amp; KEY_VALUE &amp;
    ''' "50100891".
    ''' </summary>
    Private Function Ninsyou(str As String, str2 As String) As Boolean
        If String.IsNullOrEmpty(str.Trim()) Then Return False
        If str.Length <> 32 Then Return False
        Dim c() As Char = str2.ToCharArray()
        str2 = str2 & KEY_VALUE
        For i As Integer = c.Length - 1 To 0 Step -1
            str2 = str2 & c(i)
        Next
        Dim s As String = EncryptUtil.DecryptString(str, str2)
        If s = AN_VALUE Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the birthday string from settings. The year is not padded, while month and day are
    ''' padded to two digits; for example, 1980/1/5 gives "19800105".
    ''' </summary>
    Private Function NinsyouCheck()
        'ライセンスキーをチェックする
        Dim lisenceKey As String = My.Settings.Code
        Dim s As String = My.Settings.birthdayYear.ToString()
        Dim t As String = My.Settings.birthdayMonth.ToString().PadLeft(2, "0")
        Dim u As String = My.Settings.birthdayDay.ToString().PadLeft(2, "0")
        Dim keyStr As String = s & t & u
        Return Ninsyou(lisenceKey, keyStr)
    End Function
    ''' <summary>
    ''' Checks the license at startup. The loop runs only while the check fails: the dialog is shown
    ''' as attempts 1 to 3, and a fourth failure or an empty code falls back to trial mode.
    ''' NinsyouCheck re-reads My.Settings.Code on each pass, so the dialog counts only through that
    ''' setting.
    ''' </summary>
    Private Sub Ninsyou2()
        'ライセンスキーをチェックする
        Try
            Dim cnt As Integer = 0
            Dim ret As Boolean = True
            While NinsyouCheck() = False
                ret = True
                cnt = cnt + 1
                If cnt > 3 Then
                    ret = False
                    Exit While
                End If
                FormLicense.LabelText.Text = "ライセンスキーを入力してください。[ " & cnt & "回目]"
                FormLicense.ShowDialog()
                If String.IsNullOrEmpty(My.Settings.Code) Then
                    ret = False
                    Exit While
                End If
            End While
            If ret = False Then
                MessageBox.Show("ライセンスキーが違います。試用版として起動します。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' This runs before ME_TEXT is built in Form1_Load, so the trial suffix carries
                ' into the progress title.
                Me.Text = Me.Text & " 【試用版】"
                AddKKType()
            End If
            ' Saved whether or not the key passed.
            My.Settings.Save()
        Catch ex As Exception
            MessageBox.Show("起動処理でエラーが発生しました。アプリケーションを終了します。" & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Called at the start of every DoProcess round. Without a valid key, the modal dialog holds
    ''' the round until it closes, and any exception is ignored.
    ''' </summary>
    Private Sub Ninsyou3()
        'ライセンスキーチェックなしチェック
        Try
            '時限
            If NinsyouCheck() = False Then
                FormLicenseSleep.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Application.Exit returns to its caller instead of stopping the code, so callers must act on
    ''' the False result.
    ''' </summary>
    Private Function Ninsyou4()
        Try
            If NinsyouCheck() = False Then
                MessageBox.Show("試用版の使用回数制限に達しました。処理を終了します。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Application.Exit()
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Application.Exit()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps the stored KKType name to a step from 0 to 10. An empty string and efwjlkwej both give
    ''' 0. Any other unlisted value, including uefnenn, gives 10.
    ''' </summary>
    Private Function GetKKType() As Integer
        Select Case My.Settings.KKType
            Case "" : Return 0
            Case KidouKaisuuType.efwjlkwej.ToString : Return 0
            Case KidouKaisuuType.gjgvrjljls.ToString : Return 1
            Case KidouKaisuuType.vwreoijwer.ToString : Return 2
            Case KidouKaisuuType.iewfwernvfknvk.ToString : Return 3
            Case KidouKaisuuType.vcnoerwvnoewrho.ToString : Return 4
            Case KidouKaisuuType.wenjfnhwoefn.ToString : Return 5
            Case KidouKaisuuType.werjlwerj.ToString : Return 6
            Case KidouKaisuuType.efwenflew.ToString : Return 7
            Case KidouKaisuuType.uierfknkn.ToString : Return 8
            Case KidouKaisuuType.fjoejwfj.ToString : Return 9
            Case Else : Return 10
        End Select
    End Function

    ''' <summary>
    ''' Moves KKType forward one step. An empty string and efwjlkwej both go to step 1, and step 10
    ''' (uefnenn) stays at 10. Only the setting is changed; it is persisted by a later
    ''' My.Settings.Save.
    ''' </summary>
    Private Sub AddKKType()
        Select Case My.Settings.KKType
            Case "" : My.Settings.KKType = KidouKaisuuType.gjgvrjljls.ToString
            Case KidouKaisuuType.efwjlkwej.ToString : My.Settings.KKType = KidouKaisuuType.gjgvrjljls.ToString
            Case KidouKaisuuType.gjgvrjljls.ToString : My.Settings.KKType = KidouKaisuuType.vwreoijwer.ToString
            Case KidouKaisuuType.vwreoijwer.ToString : My.Settings.KKType = KidouKaisuuType.iewfwernvfknvk.ToString
            Case KidouKaisuuType.iewfwernvfknvk.ToString : My.Settings.KKType = KidouKaisuuType.vcnoerwvnoewrho.ToString
            Case KidouKaisuuType.vcnoerwvnoewrho.ToString : My.Settings.KKType = KidouKaisuuType.wenjfnhwoefn.ToString
            Case KidouKaisuuType.wenjfnhwoefn.ToString : My.Settings.KKType = KidouKaisuuType.werjlwerj.ToString
            Case KidouKaisuuType.werjlwerj.ToString : My.Settings.KKType = KidouKaisuuType.efwenflew.ToString
            Case KidouKaisuuType.efwenflew.ToString : My.Settings.KKType = KidouKaisuuType.uierfknkn.ToString
            Case KidouKaisuuType.uierfknkn.ToString : My.Settings.KKType = KidouKaisuuType.fjoejwfj.ToString
            Case KidouKaisuuType.fjoejwfj.ToString : My.Settings.KKType = KidouKaisuuType.uefnenn.ToString
            Case Else : My.Settings.KKType = KidouKaisuuType.uefnenn.ToString
        End Select
    End Sub

    ''' <summary>
    ''' Order matters here. The "/a" argument first sets AutoKidou, then the license check may add
    ''' the trial suffix, the KKType step may veto auto-run, and only after that is ME_TEXT built
    ''' and auto-run started.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                My.Settings.AutoKidou = False
                If My.Application.CommandLineArgs.Count > 0 Then
                    ' Only the first argument is compared, and the comparison is exact and
                    ' case-sensitive.
                    If My.Application.CommandLineArgs.Item(0) = "/a" Then
                        My.Settings.AutoKidou = True
                    End If
                End If
            Catch ex As Exception
            End Try
            Me.Text = PRODUCT_NAME
            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser2.ScriptErrorsSuppressed = True
            Ninsyou2()
            Dim kkType As Integer = Me.GetKKType()
            ' At step 10 or above, auto-run is turned off even when "/a" was given.
            If kkType >= 10 Then My.Settings.AutoKidou = False
            ME_TEXT = Me.Text & " [ {0}/{1} ]"

            OnOff(False)
            Button1.Text = "実行/再開"
            Button2.Text = "一時中止"

            If IsAutoKidou() Then
                ' Auto-run starts DoProcess synchronously inside Load, before the form is first
                ' shown.
                OnOff(True)
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Lays Panel1 out again now that the form has been scaled to its font.
        Me.OnResize(EventArgs.Empty)
        Button1.Focus()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Settings are saved before the URL history is written. Both happen on every close,
            ' including closes from error paths.
            My.Settings.Save()
            WriteUserInfo()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' If reading the setting throws, the function ends without a Return and yields False.
    ''' </summary>
    Private Function IsAutoKidou() As Boolean
        Try
            If My.Settings.AutoKidou Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' True locks Button1 and Button3, enables Button2, arms both flags and starts a round. False
    ''' only swaps Button1 and Button2, leaving Button3 as it was.
    ''' </summary>
    Private Sub OnOff(ByVal flg As Boolean)
        Try
            If flg Then
                Button1.Enabled = False
                Button2.Enabled = True
                Button3.Enabled = False
                Me.isExistTarget = True
                Me.isReadEndRssItem = True
                DoProcess()
            Else
                Button1.Enabled = True
                Button2.Enabled = False
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Runs one round in order: stop if no target remains, clear the flag and the entry URL, run
    ''' the time-limit check, load data, then hand off to DoParent.
    ''' </summary>
    Private Sub DoProcess()
        If Not isExistTarget Then
            MessageBox.Show("処理が終了しました。")
            Me.Close()
            Return
        End If
        Me.isExistTarget = False
        blogAddEntryUrl = ""
        Ninsyou3()
        ReadUserInfo()
        DoParent()
    End Sub

End Class
