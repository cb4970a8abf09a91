''' <summary>
''' Asks for the licence key and the birthday that the key belongs to. Load shows the stored
''' values; OK stores the four values into My.Settings and closes, キャンセル closes and changes
''' nothing. Form1.Ninsyou2 checks the key and saves the settings.
''' </summary>
Public Class FormLicense

    Private Sub FormLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.TextBoxCode.Text = My.Settings.Code
            Me.NumericUpDownYear.Value = My.Settings.birthdayYear
            Me.NumericUpDownMonth.Value = My.Settings.birthdayMonth
            Me.NumericUpDownDay.Value = My.Settings.birthdayDay
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    'OK
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            My.Settings.Code = Me.TextBoxCode.Text.Trim()
            My.Settings.birthdayYear = CInt(Me.NumericUpDownYear.Value)
            My.Settings.birthdayMonth = CInt(Me.NumericUpDownMonth.Value)
            My.Settings.birthdayDay = CInt(Me.NumericUpDownDay.Value)
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

End Class
