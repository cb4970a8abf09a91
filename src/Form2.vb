''' <summary>
''' The 設定変更 dialog: opens the blog accounts (Form6) and the feed list (Form7) as modal
''' dialogs. Each opening makes a new form, so its Load reads the file's current content.
''' </summary>
Public Class Form2

    Private Sub btnBlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlog.Click
        Try
            Using f As New Form6()
                f.ShowDialog(Me)
            End Using
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub btnRss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRss.Click
        Try
            Using f As New Form7()
                f.ShowDialog(Me)
            End Using
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    '閉じる
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

End Class
