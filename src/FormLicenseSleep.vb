''' <summary>
''' The trial version's wait before each round: a modal message with no way to close it, which
''' closes by itself when Timer1 fires after 10 seconds.
''' </summary>
Public Class FormLicenseSleep

    Private Sub FormLicenseSleep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Timer1.Enabled = True
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Me.Timer1.Enabled = False
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

End Class
