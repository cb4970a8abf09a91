Imports BlogAutoUpdateToolForMovie

''' <summary>
''' These tests drive FormLicense directly and call Form1's private Ninsyou2, Ninsyou3, AddKKType
''' and GetKKType. They check the outcome through Settings and the dialogs that DialogCloser
''' records.
''' </summary>
Public Class LicenceTests
    Inherits WorkDirTest

    <Fact>
    Public Sub LicenceDialogOkStoresKeyAndBirthdayAndCancelDoesNot()
        ' The first dialog saves what was typed when OK is pressed. The assertion compares all
        ' four values as strings, so a wrong month or day also fails the test.
        Using dialog As New FormLicense()
            dialog.Show()
            dialog.TextBoxCode.Text = "KEY-ONE"
            dialog.NumericUpDownYear.Value = 1980 : dialog.NumericUpDownMonth.Value = 1 : dialog.NumericUpDownDay.Value = 5
            dialog.Button1.PerformClick()
            Assert.Equal({"KEY-ONE", "1980", "1", "5"}, {Settings.Code, CStr(Settings.birthdayYear), CStr(Settings.birthdayMonth), CStr(Settings.birthdayDay)})
        End Using
        ' A new dialog's Load should show the key saved above. Cancel must then drop the typed
        ' KEY-TWO and 1990 and leave both stored values as they were.
        Using dialog As New FormLicense()
            dialog.Show()
            Assert.Equal("KEY-ONE", dialog.TextBoxCode.Text)
            dialog.TextBoxCode.Text = "KEY-TWO"
            dialog.NumericUpDownYear.Value = 1990
            dialog.Button2.PerformClick()
            Assert.Equal("KEY-ONE", Settings.Code)
            Assert.Equal(1980, Settings.birthdayYear)
        End Using
    End Sub

    <Fact>
    Public Sub WrongKeyThreeTimesStartsTrialAndCountsOneLaunch()
        ' Every FormLicense that opens gets the same wrong key and OK. Any other dialog is handled
        ' by the closer alone, which records it in Seen.
        Dim answer As Action(Of Form) = Sub(dialog)
                                            If TypeOf dialog Is FormLicense Then
                                                CType(dialog, FormLicense).TextBoxCode.Text = "WRONGKEY"
                                                CType(dialog, FormLicense).Button1.PerformClick()
                                            End If
                                        End Sub
        Using closer As New DialogCloser(answer), f As Form1 = NewForm1()
            CallPrivate(f, "Ninsyou2")
            ' Four dialogs are expected in order: the third one names the third attempt, and the
            ' fourth announces the start of the trial version.
            Assert.Equal(4, closer.Seen.Count)
            Assert.Contains("[ 3回目]", closer.Seen(2))
            Assert.Contains("試用版として起動します", closer.Seen(3))
            Assert.EndsWith("【試用版】", f.Text)
            Assert.Equal("WRONGKEY", Settings.Code)
            ' Falling back to the trial still leaves the wrong key saved, and it counts exactly
            ' one launch.
            Assert.Equal(1, CInt(CallPrivate(f, "GetKKType")))
        End Using
    End Sub

    <Fact>
    Public Sub TrialLaunchCountStopsAtTenWhereAutoRunIsVetoed()
        Using f As Form1 = NewForm1()
            ' Twelve calls go past the cap: the count is expected to stay at 10, with the stored
            ' value fixed at the string asserted next.
            For i As Integer = 1 To 12
                CallPrivate(f, "AddKKType")
            Next
            Assert.Equal("uefnenn", Settings.KKType)
            Assert.Equal(10, CInt(CallPrivate(f, "GetKKType")))
            ' A stored value that is not one of the counted strings restarts the count, so the
            ' next AddKKType gives 1.
            Settings.KKType = "efwjlkwej"
            CallPrivate(f, "AddKKType")
            Assert.Equal(1, CInt(CallPrivate(f, "GetKKType")))
        End Using
    End Sub

    <Fact>
    Public Sub TrialWaitClosesByItselfAfterTenSeconds()
        ' Another test may have closed the shared dialog before its timer fired: start anew.
        BlogAutoUpdateToolForMovie.My.MyProject.Forms.FormLicenseSleep.Dispose()
        ' Ninsyou3 shows the trial wait as a modal dialog, so this call blocks until the dialog's
        ' own timer closes it.
        Using closer As New DialogCloser(graceSeconds:=15), f As Form1 = NewForm1()
            Dim watch As Stopwatch = Stopwatch.StartNew()
            CallPrivate(f, "Ninsyou3")
            ' The 10-second timer should decide how long the call takes. An empty Seen shows that
            ' the closer never had to close the dialog.
            Assert.InRange(watch.Elapsed.TotalSeconds, 9.5, 14)
            Assert.Empty(closer.Seen)
        End Using
    End Sub
End Class
