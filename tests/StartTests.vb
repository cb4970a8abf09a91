Imports BlogAutoUpdateToolForMovie

Public Class StartTests
    Inherits WorkDirTest

    <Fact>
    Public Sub StartShowsLicenceDialogThenTrialMainWindow()
        Using closer As New DialogCloser(), f As Form1 = NewForm1()
            f.Show()
            ' With no action, the closer closes every modal dialog unanswered. The first one is
            ' the licence prompt on its first attempt, and the second is the notice that follows
            ' it.
            Assert.StartsWith("FormLicense:", closer.Seen(0))
            Assert.Contains("ライセンスキーを入力してください。[ 1回目]", closer.Seen(0))
            Assert.Contains("試用版として起動します", closer.Seen(1))
            ' Leaving the licence prompt unanswered starts the program in trial mode. The title
            ' gets the trial suffix, Button1 is enabled and Button2 is disabled.
            Assert.EndsWith(" 【試用版】", f.Text)
            Assert.Equal({"実行/再開", "一時中止", "設定変更", "ヘルプ"}, {f.Button1.Text, f.Button2.Text, f.Button3.Text, f.Button4.Text})
            Assert.True(f.Button1.Enabled)
            Assert.False(f.Button2.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PasswordRoundTripsThroughEncryption()
        Dim encrypted As String = Form1.EncryptPassword("パスword1")
        Assert.NotEqual("パスword1", encrypted)
        Assert.Equal("パスword1", Form1.DecryptPassword(encrypted))
        ' Input that is not valid Base64 decrypts to an empty string instead of throwing.
        Assert.Equal("", Form1.DecryptPassword("not base64!"))
    End Sub

    <Fact>
    Public Sub LicenceCheckFailsForWrongAndEmptyKey()
        Using f As Form1 = NewForm1()
            ' The licence check is given a fixed birthday, so a wrong 32-character key and an
            ' empty key are both tested against the same settings.
            Settings.birthdayYear = 1980 : Settings.birthdayMonth = 1 : Settings.birthdayDay = 5
            Settings.Code = "ABCDEFGHIJKLMNOPQRSTUVWXYZ012345"
            Assert.False(CBool(CallPrivate(f, "NinsyouCheck")))
            Settings.Code = ""
            Assert.False(CBool(CallPrivate(f, "NinsyouCheck")))
        End Using
    End Sub

    <Fact>
    Public Sub IEPathIsReadFromOpenCommandOrFallsBackToDefault()
        ' With no open-command key registered, the default Internet Explorer path is returned.
        Assert.Equal("C:\Program Files\Internet Explorer\iexplore.exe", PathUrl.GetIEPath())
        Dim name As String = "Applications\iexplore.exe\shell\open\command"
        Try
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name)
                key.SetValue("", "D:\IE\iexplore.exe")
            End Using
            Assert.Equal("D:\IE\iexplore.exe", PathUrl.GetIEPath())
        Finally
            ' Passing False means the cleanup does not throw when the key was never created.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("Applications\iexplore.exe", False)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingWritesHistoryCutToItsLast500000CharactersFromALineStart()
        Using f As Form1 = NewForm1()
            Dim line As String = New String("x"c, 99) & vbCrLf
            ' 6000 lines of 101 characters each, plus a leading CRLF and the final URL line, make
            ' 606015 characters. Cutting to 500000 must then start at a line boundary, so the file
            ' begins with a whole 99-x line.
            Dim history As String = vbCrLf & String.Concat(Enumerable.Repeat(line, 6000)) & "http://last" & vbCrLf
            SetPrivate(f, "updatedUrlList", history)
            CallPrivate(f, "WriteUserInfo")
            Dim written As String = File.ReadAllText("updatedUrlList.txt")
            Assert.True(written.Length <= 500000)
            Assert.StartsWith(New String("x"c, 99) & vbCrLf, written)
            Assert.EndsWith("http://last", written)
        End Using
    End Sub
End Class
