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
            Dim inputElement As mshtml.HTMLInputTextElement = Nothing
            Dim checkboxElement As mshtml.HTMLOptionButtonElement = Nothing
            Dim formElement As mshtml.HTMLFormElement = Nothing

            Dim idForm As String = ""
            Dim idUser As String = ""
            Dim idPassword As String = ""
            Dim idCheckbox As String = ""

            ' Each case sets the ids of the form, the user and password fields and the checkbox.
            ' A target with no checkbox id leaves idCheckbox empty, which skips the checkbox step. For example, "form1" with
            ' "username", "password" and "remember" fills those two fields, ticks "remember", then
            ' submits "form1".
            Select Case Me.blogTarget
                Case BLOG_TARGET_TYPE.T001_Ameba
                    idForm = "srvLoginForm"
                    idUser = "usr_name" : idPassword = "usr_password" : idCheckbox = "saveFlg"

                Case BLOG_TARGET_TYPE.T002_LiveDoor
                    idForm = "loginForm"
                    idUser = "livedoor_id" : idPassword = "password" : idCheckbox = "check_auto_login"

                Case BLOG_TARGET_TYPE.T003_FC2
                    idForm = "login2"
                    idUser = "id" : idPassword = "pass" : idCheckbox = "dummy"

                Case BLOG_TARGET_TYPE.T004_Cocolog
                    idForm = "form1"
                    idUser = "username" : idPassword = "password" : idCheckbox = "remember"

                Case BLOG_TARGET_TYPE.T005_HatenaDiary
                    idForm = "form1"
                    idUser = "login-name" : idPassword = "password" : idCheckbox = "auto_login"

                Case BLOG_TARGET_TYPE.T006_Drecom
                    idForm = "form1"
                    idUser = "account_name" : idPassword = "account_password" : idCheckbox = "account_remember"

                Case BLOG_TARGET_TYPE.T007_Seesaa
                    idForm = "form1"
                    idUser = "member__email" : idPassword = "member__password" : idCheckbox = ""

                Case BLOG_TARGET_TYPE.T008_Yahoo
                    idForm = "form1"
                    idUser = "username" : idPassword = "passwd" : idCheckbox = "persistent"

                Case BLOG_TARGET_TYPE.T009_DTI
                    idForm = "form001"
                    idUser = "id" : idPassword = "pass"

                Case BLOG_TARGET_TYPE.T010_Yaplog
                    idForm = "form1"
                    idUser = "uid" : idPassword = "pass" : idCheckbox = "npara"

                Case BLOG_TARGET_TYPE.T011_Goo
                    idForm = "f1"
                    idUser = "uname" : idPassword = "pass" : idCheckbox = "auto"

                Case BLOG_TARGET_TYPE.T012_Excite
                    idForm = "form1"
                    idUser = "acctname" : idPassword = "passwd"

                Case BLOG_TARGET_TYPE.T013_Ninja
                    idForm = "form1"
                    idUser = "email" : idPassword = "password"

                Case BLOG_TARGET_TYPE.T014_JUGEM
                    idForm = "login_form"
                    idUser = "account_name" : idPassword = "password" : idCheckbox = "isSavePass"

                Case BLOG_TARGET_TYPE.S001_Mixi
                    idForm = "form1"
                    idUser = "email" : idPassword = "password" : idCheckbox = "sticky"

                Case BLOG_TARGET_TYPE.S002_GREE
                    idForm = "form1"
                    idUser = "user_name" : idPassword = "user_password" : idCheckbox = "login_status"

                Case BLOG_TARGET_TYPE.S003_Sexi
                    idForm = "form1"
                    idUser = "username" : idPassword = "password" : idCheckbox = "is_save"

                Case BLOG_TARGET_TYPE.S004_Sexii
                    idForm = "form1"
                    idUser = "username" : idPassword = "password" : idCheckbox = "is_save"

                Case BLOG_TARGET_TYPE.S005_PP
                    idForm = "form1"
                    idUser = "username" : idPassword = "password" : idCheckbox = "is_save"

                Case BLOG_TARGET_TYPE.T015_MovableType
                    idForm = "form1"
                    idUser = "username" : idPassword = "password" : idCheckbox = "remember"

                Case BLOG_TARGET_TYPE.T016_HatenaBlog
                    idForm = "form1"
                    idUser = "login-name" : idPassword = "password" : idCheckbox = "auto_login"

            End Select

            ' An empty id skips the field. A named field that is absent means the page is not the
            ' expected form, so DoParent takes over and nothing is submitted.
            If Not String.IsNullOrEmpty(idUser) Then
                inputElement = mshtmlDoc.getElementById(idUser)
                If inputElement IsNot Nothing Then
                    ' Lets pending window messages run before each write into the page.
                    Application.DoEvents()
                    inputElement.value = Me.loginId
                Else
                    DoParent()
                    Exit Sub
                End If
            End If

            If Not String.IsNullOrEmpty(idPassword) Then
                inputElement = mshtmlDoc.getElementById(idPassword)
                If inputElement IsNot Nothing Then
                    Application.DoEvents()
                    inputElement.value = DecryptPassword(Me.loginPass)
                Else
                    DoParent()
                    Exit Sub
                End If
            End If

            ' A missing checkbox is not treated as a failure. The login goes ahead without it.
            If Not String.IsNullOrEmpty(idCheckbox) Then
                checkboxElement = mshtmlDoc.getElementById(idCheckbox)
                If checkboxElement IsNot Nothing Then
                    Application.DoEvents()
                    checkboxElement.checked = Me.loginCheckBoxValue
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

                ' All other targets submit the form found by idForm. When that lookup returns
                ' Nothing, the first form on the page is used. When no form exists at all, control
                ' goes to DoParent.
                Case Else
                    If Not String.IsNullOrEmpty(idForm) Then
                        Try
                            ' If this lookup throws, formElement stays Nothing, and the block below
                            ' falls through to the first-form path.
                            formElement = mshtmlDoc.getElementById(idForm)
                        Catch ex As Exception

                        End Try

                        Try
                            If formElement IsNot Nothing Then
                                Application.DoEvents()
                                formElement.submit()
                            Else
                                ' Takes index 0 of the form collection, which is the first form in
                                ' document order.
                                formElement = mshtmlDoc.getElementsByTagName("Form").item(, 0)
                                If formElement IsNot Nothing Then
                                    Application.DoEvents()
                                    formElement.submit()
                                Else
                                    DoParent()
                                    Exit Sub
                                End If
                            End If
                        Catch ex As Exception
                            ' The same first-form fallback runs when submitting the form found by
                            ' id throws.
                            formElement = mshtmlDoc.getElementsByTagName("Form").item(, 0)
                            If formElement IsNot Nothing Then
                                Application.DoEvents()
                                formElement.submit()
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
