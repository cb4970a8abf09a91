''' <summary>
''' Shows the help text; 閉じる closes it.
''' </summary>
Public Class FormHelp

    '閉じる
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

End Class
