Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills and submits a login form in the given document. The target picks a form id and the ids
    ''' of the user, password and checkbox fields. The method writes the account name, the decrypted
    ''' password and the checkbox state, then submits. If the user or password field is named but
    ''' not found, control goes to DoParent and the method stops.
    ''' </summary>
    Private Sub DoNext4_2(ByVal mshtmlDoc As mshtml.HTMLDocument)

        Try
            Dim iEle As mshtml.HTMLInputTextElement = Nothing
            Dim iEle2 As mshtml.HTMLOptionButtonElement = Nothing
            Dim iEle3 As mshtml.HTMLFormElement = Nothing

            Dim dest As String = ""
            Dim id1 As String = ""
            Dim id2 As String = ""
            Dim idCheckbox As String = ""

            ' Each case sets dest to the form id, id1 to the user field, id2 to the password
            ' field, and idCheckbox to the checkbox. A target with no checkbox id leaves
            ' idCheckbox empty, which skips the checkbox step. For example, "form1" with
            ' "username", "password" and "remember" fills those two fields, ticks "remember", then
            ' submits "form1".
            Select Case Me.blogTarget
                Case BLOG_TARGET_TYPE.T001_Ameba
                    dest = "srvLoginForm"
                    id1 = "usr_name" : id2 = "usr_password" : idCheckbox = "saveFlg"

                Case BLOG_TARGET_TYPE.T002_LiveDoor
                    dest = "loginForm"
                    id1 = "livedoor_id" : id2 = "password" : idCheckbox = "check_auto_login"

                Case BLOG_TARGET_TYPE.T003_FC2
                    dest = "login2"
                    id1 = "id" : id2 = "pass" : idCheckbox = "dummy"

                Case BLOG_TARGET_TYPE.T004_Cocolog
                    dest = "form1"
                    id1 = "username" : id2 = "password" : idCheckbox = "remember"

                Case BLOG_TARGET_TYPE.T005_HatenaDiary
                    dest = "form1"
                    id1 = "login-name" : id2 = "password" : idCheckbox = "auto_login"

                Case BLOG_TARGET_TYPE.T006_Drecom
                    dest = "form1"
                    id1 = "account_name" : id2 = "account_password" : idCheckbox = "account_remember"

                Case BLOG_TARGET_TYPE.T007_Seesaa
                    dest = "form1"
                    id1 = "member__email" : id2 = "member__password" : idCheckbox = ""

                Case BLOG_TARGET_TYPE.T008_Yahoo
                    dest = "form1"
                    id1 = "username" : id2 = "passwd" : idCheckbox = "persistent"

                Case BLOG_TARGET_TYPE.T009_DTI
                    dest = "form001"
                    id1 = "id" : id2 = "pass"

                Case BLOG_TARGET_TYPE.T010_Yaplog
                    dest = "form1"
                    id1 = "uid" : id2 = "pass" : idCheckbox = "npara"

                Case BLOG_TARGET_TYPE.T011_Goo
                    dest = "f1"
                    id1 = "uname" : id2 = "pass" : idCheckbox = "auto"

                Case BLOG_TARGET_TYPE.T012_Excite
                    dest = "form1"
                    id1 = "acctname" : id2 = "passwd"

                Case BLOG_TARGET_TYPE.T013_Ninja
                    dest = "form1"
                    id1 = "email" : id2 = "password"

                Case BLOG_TARGET_TYPE.T014_JUGEM
                    dest = "login_form"
                    id1 = "account_name" : id2 = "password" : idCheckbox = "isSavePass"

                Case BLOG_TARGET_TYPE.S001_Mixi
                    dest = "form1"
                    id1 = "email" : id2 = "password" : idCheckbox = "sticky"

                Case BLOG_TARGET_TYPE.S002_GREE
                    dest = "form1"
                    id1 = "user_name" : id2 = "user_password" : idCheckbox = "login_status"

                Case BLOG_TARGET_TYPE.S003_Sexi
                    dest = "form1"
                    id1 = "username" : id2 = "password" : idCheckbox = "is_save"

                Case BLOG_TARGET_TYPE.S004_Sexii
                    dest = "form1"
                    id1 = "username" : id2 = "password" : idCheckbox = "is_save"

                Case BLOG_TARGET_TYPE.S005_PP
                    dest = "form1"
                    id1 = "username" : id2 = "password" : idCheckbox = "is_save"

                Case BLOG_TARGET_TYPE.T015_MovableType
                    dest = "form1"
                    id1 = "username" : id2 = "password" : idCheckbox = "remember"

                Case BLOG_TARGET_TYPE.T016_HatenaBlog
                    dest = "form1"
                    id1 = "login-name" : id2 = "password" : idCheckbox = "auto_login"

            End Select

            ' An empty id skips the field. A named field that is absent means the page is not the
            ' expected form, so DoParent takes over and nothing is submitted.
            If Not String.IsNullOrEmpty(id1) Then
                iEle = mshtmlDoc.getElementById(id1)
                If iEle IsNot Nothing Then
                    ' Lets pending window messages run before each write into the page.
                    Application.DoEvents()
                    iEle.value = Me.loginId
                Else
                    DoParent()
                    Exit Sub
                End If
            End If

            If Not String.IsNullOrEmpty(id2) Then
                iEle = mshtmlDoc.getElementById(id2)
                If iEle IsNot Nothing Then
                    Application.DoEvents()
                    iEle.value = DecryptPassword(Me.loginPass)
                Else
                    DoParent()
                    Exit Sub
                End If
            End If

            ' A missing checkbox is not treated as a failure. The login goes ahead without it.
            If Not String.IsNullOrEmpty(idCheckbox) Then
                iEle2 = mshtmlDoc.getElementById(idCheckbox)
                If iEle2 IsNot Nothing Then
                    Application.DoEvents()
                    iEle2.checked = Me.loginCheckBoxValue
                End If
            End If

            ' Three targets are submitted by clicking an input instead of calling the form's
            ' submit. The first input whose value contains the caption is clicked, and the method
            ' returns at once. For the last of the three, the input's alt text must equal the
            ' caption instead. If no input matches, the loop ends and nothing is submitted.
            Select Case Me.blogTarget

                Case BLOG_TARGET_TYPE.T003_FC2
                    For Each element As mshtml.IHTMLElement In mshtmlDoc.getElementsByTagName("input")
                        If element.value IsNot Nothing AndAlso element.value.ToString.Contains("Log in") Then
                            element.click()
                            Exit Sub
                        End If
                    Next

                Case BLOG_TARGET_TYPE.T009_DTI
                    For Each element As mshtml.IHTMLElement In mshtmlDoc.getElementsByTagName("input")
                        If element.value IsNot Nothing AndAlso element.value.ToString.Contains("ログイン") Then
                            element.click()
                            Exit Sub
                        End If
                    Next

                Case BLOG_TARGET_TYPE.T010_Yaplog
                    For Each element As mshtml.IHTMLElement In mshtmlDoc.getElementsByTagName("input")
                        If element.alt = "ログイン" Then
                            element.click()
                            Exit Sub
                        End If
                    Next

                ' All other targets submit the form found by dest. When that lookup returns
                ' Nothing, the first form on the page is used. When no form exists at all, control
                ' goes to DoParent.
                Case Else
                    If Not String.IsNullOrEmpty(dest) Then
                        Try
                            ' If this lookup throws, iEle3 stays Nothing, and the block below
                            ' falls through to the first-form path.
                            iEle3 = mshtmlDoc.getElementById(dest)
                        Catch ex As Exception

                        End Try

                        Try
                            If iEle3 IsNot Nothing Then
                                Application.DoEvents()
                                iEle3.submit()
                            Else
                                ' Takes index 0 of the form collection, which is the first form in
                                ' document order.
                                iEle3 = mshtmlDoc.getElementsByTagName("Form").item(, 0)
                                If iEle3 IsNot Nothing Then
                                    Application.DoEvents()
                                    iEle3.submit()
                                Else
                                    DoParent()
                                    Exit Sub
                                End If
                            End If
                        Catch ex As Exception
                            ' The same first-form fallback runs when submitting the form found by
                            ' id throws.
                            iEle3 = mshtmlDoc.getElementsByTagName("Form").item(, 0)
                            If iEle3 IsNot Nothing Then
                                Application.DoEvents()
                                iEle3.submit()
                            Else
                                DoParent()
                                Exit Sub
                            End If
                        End Try

                    End If

            End Select

        Catch ex As Exception
            ' A failure while filling or submitting gives up this account, as a missing field does.
            DebugUtil.CatchException(ex)
            DoParent()
        End Try

    End Sub

    ''' <summary>
    ''' Parses the string and loads it in WebBrowser1. A malformed address raises
    ''' UriFormatException, and the method returns without navigating. Other exceptions reach the
    ''' caller.
    ''' </summary>
    Private Sub DoUrl(ByVal strUrl As String)
        Dim uri As Uri

        Try
            uri = New Uri(strUrl)
            Me.WebBrowser1.Url = uri
            Me.WebBrowser1.Navigate(uri)

        Catch ex As UriFormatException
            'FormatExceptionとUriFormatExceptionを分けるため
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Stops and clears WebBrowser1 when it holds a page, so it is no longer loading while
    ''' WebBrowser2 takes over. The rest mirrors DoUrl.
    ''' </summary>
    Private Sub DoUrl2(ByVal strUrl As String)
        Dim uri As Uri

        Try
            If Not Me.WebBrowser1.Url Is Nothing Then
                Me.WebBrowser1.Stop()
                Me.WebBrowser1.Url = Nothing
            End If

            uri = New Uri(strUrl)
            Me.WebBrowser2.Url = uri
            Me.WebBrowser2.Navigate(uri)

        Catch ex As UriFormatException
            'FormatExceptionとUriFormatExceptionを分けるため
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' If DoNext3 throws, the error is logged and the flow moves on to DoNext2. A failed page step
    ''' therefore advances rather than halting.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            Me.WebBrowser1.Visible = True
            Me.WebBrowser2.Visible = False

            DoNext3()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            DoNext2()
        End Try
    End Sub

    ''' <summary>
    ''' Timer2 is disabled before DoNext4 runs. Timer2_Tick also calls DoNext4, so leaving it
    ''' enabled would run that step a second time for the same page. The timer thus only drives
    ''' DoNext4 when this event has not come first.
    ''' </summary>
    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        Try
            Me.WebBrowser2.Visible = True
            Me.WebBrowser1.Visible = False

            Me.Timer2.Enabled = False

            DoNext4()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Opens the settings form as a modal dialog through its default instance. Any error is logged,
    ''' and the main form carries on.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Form2.ShowDialog()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Restarts the cycle. It clears the submitted flag and the sleep counter before DoNext2 so
    ''' that earlier state does not carry into the next step.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Me.Timer1.Enabled = False

            Me.isSubmitted = False
            sleepCount = 0

            '次のステップへ
            DoNext2()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Runs DoNext4 when WebBrowser2 has not completed its page before this timer fires.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            Me.Timer2.Enabled = False

            '次のステップ
            sleepCount = 0
            DoNext4()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Re-enters DoNext3 after a delay, the same step that WebBrowser1's completion runs.
    ''' </summary>
    Private Sub Timer_ForSleep_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_ForSleep.Tick
        Try
            Me.Timer_ForSleep.Enabled = False

            DoNext3()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Opens the help form as a modal dialog through its default instance, logging any error.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            FormHelp.ShowDialog()

        Catch ex As Exception
            DebugUtil.CatchException(ex)

            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Eleven consecutive Integer values running from 0 to 10.
    ''' </summary>
    Private Enum KidouKaisuuType As Integer
        efwjlkwej = 0
        gjgvrjljls = 1
        vwreoijwer = 2
        iewfwernvfknvk = 3
        vcnoerwvnoewrho = 4
        wenjfnhwoefn = 5
        werjlwerj = 6
        efwenflew = 7
        uierfknkn = 8
        fjoejwfj = 9
        uefnenn = 10
    End Enum

End Class
