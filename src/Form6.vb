''' <summary>
''' Edits the list of blog accounts in LoginDataSet, whose LoginData table the designer binds to
''' DataGridView1. Load reads LoginData.xml, decrypts each password through Form1 and fills
''' DataTable1, the value list for the blog-service combo column. The context menu moves a row by
''' inserting a copy of the selected DataRow at its new place and removing the original. The select
''' buttons set column 0 on every bound row. OK encrypts the passwords in a copy of the data set and
''' writes that copy back to the same file, so the grid's own rows stay decrypted.
''' </summary>
Public Class Form6
    Private Const VALID_ERROR_TEXT As String = "[ブログサービス]が未入力の行があります。"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Not IsValid() Then
                Exit Sub
            End If

            ' Works on a copy so that encrypting column 3 does not change the bound rows the user
            ' is still looking at.
            Dim dsClone As DataSet = Me.LoginDataSet.Copy()

            Dim dr As DataRow
            For Each dr In dsClone.Tables(0).Rows
                ' A per-row Try keeps one failing row from stopping the loop, so the remaining
                ' rows are still processed and the file is still written.
                Try
                    If dr.RowState <> DataRowState.Deleted AndAlso dr.RowState <> DataRowState.Detached Then
                        'パスワードを暗号化
                        dr(3) = Form1.EncryptPassword(CStr(dr(3)))
                    End If
                Catch ex As Exception
                    DebugUtil.CatchException(ex)
                End Try
            Next

            ' Committing the copy drops rows marked Deleted and leaves every remaining row
            ' Unchanged before it is serialized.
            dsClone.AcceptChanges()
            ' The relative path is resolved against the process's current directory, the same path
            ' Load reads from.
            dsClone.WriteXml("LoginData.xml")
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Function IsValid() As Boolean
        Return True
    End Function

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' Closes without writing anything, so every edit made in the grid since Load is
            ' discarded.
            Me.Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'LoginDataTableをクリアする
            Me.LoginDataSet.Tables(0).Rows.Clear()

            Try
                'ファイルシステムの操作はよく落ちるので例外処理
                If System.IO.File.Exists("LoginData.xml") = True Then
                    Me.LoginDataSet.ReadXml("LoginData.xml")
                End If
            Catch ex As Exception
                DebugUtil.CatchException(ex) '簡易デバッグ用
            End Try


            Dim dr As DataRow

            ' Column 3 is LoginPassword; the file stores it encrypted, and it is decrypted in
            ' place here so the grid shows and edits plain text.
            For Each dr In Me.LoginDataSet.Tables(0).Rows
                'パスワードを復号
                dr(3) = Form1.DecryptPassword(CStr(dr(3)))
            Next


            ' Marks the decrypted values as the original state, so the decryption itself does not
            ' count as a pending change.
            Me.LoginDataSet.AcceptChanges()
            ' Makes the grid's new row again after the rows read, as Mono's grid takes the last
            ' row read for its new row.
            Me.DataGridView1.AllowUserToAddRows = False
            Me.DataGridView1.AllowUserToAddRows = True

            'ブログタイプ（列）選択肢
            With DataTable1
                .BeginInit()
                ' DataTable1 supplies the combo column's values (Column1) and display names
                ' (Column2); rebuilding it on each Load avoids duplicate entries.
                .Rows.Clear()
                Dim i As Integer
                For i = 1 To 7
                    Dim drItem As DataRow = .NewRow
                    drItem(0) = i
                    Dim str As String = ""
                    Select Case i
                        Case 1
                            ' Value 1 is the BlogType column's default, so a new row starts on
                            ' this blank entry.
                            str = ""
                        Case 2
                            str = "ライブドアブログ"
                        Case 3
                            str = "FC2ブログ"
                        Case 4
                            str = "ココログ"
                        Case 5
                            str = "はてなダイアリー"
                        Case 7
                            str = "Seesaaブログ"
                    End Select
                    drItem(1) = str
                    .Rows.Add(drItem)
                Next
                .EndInit()
            End With
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Logs grid errors, such as a BlogType that has no match in DataTable1, instead of letting the
    ''' grid show its default error dialog.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        DebugUtil.CatchException(e.Exception)
    End Sub

    ''' <summary>
    ''' A format string has no effect on text, so the password column shows its cell style's
    ''' format, the mask, in place of the password; the cell being edited keeps the password.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try
            If e.ColumnIndex = Me.colLoginPassword.Index AndAlso Not String.IsNullOrEmpty(TryCast(e.Value, String)) _
              AndAlso Not (Me.DataGridView1.IsCurrentCellInEditMode AndAlso Me.DataGridView1.CurrentCellAddress = New Point(e.ColumnIndex, e.RowIndex)) Then
                e.Value = e.CellStyle.Format
                e.FormattingApplied = True
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub 上へToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上へToolStripMenuItem.Click
        Try
            If Me.DataGridView1.SelectedCells IsNot Nothing AndAlso Me.DataGridView1.SelectedCells.Count > 0 Then
                ' A cell still being edited is committed first, so its text stays with its own row.
                Me.DataGridView1.EndEdit()
                Dim row As DataGridViewRow = Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex())

                ' The first row has nowhere to move up to.
                If row.Index = 0 Then
                    Exit Sub
                End If

                ' Rows are taken from the grid rows, since a deleted row stays in the table and
                ' moves the table's indexes away from the grid's.
                Dim index As Integer = row.Index
                Dim dr As DataRow = CType(row.DataBoundItem, DataRowView).Row
                Dim drNew As DataRow = Me.LoginDataTable.NewRow()

                ' Copies all four columns: Enabled, BlogType, LoginID and LoginPassword.
                For i As Integer = 0 To 3
                    drNew(i) = dr(i)
                Next
                ' The copy goes in front of the previous row, and once the original is removed it
                ' sits one place higher. For example, moving B in A,B,C gives B',A,B,C and then
                ' B',A,C.
                Me.LoginDataTable.Rows.InsertAt(drNew, Me.LoginDataTable.Rows.IndexOf(CType(Me.DataGridView1.Rows(index - 1).DataBoundItem, DataRowView).Row))
                Me.DataGridView1.Rows(index - 1).Selected = True
                Me.LoginDataTable.Rows.Remove(dr)
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub 下へToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下へToolStripMenuItem.Click
        Try
            If Me.DataGridView1.SelectedCells IsNot Nothing AndAlso Me.DataGridView1.SelectedCells.Count > 0 Then
                ' A cell still being edited is committed first, so its text stays with its own row.
                Me.DataGridView1.EndEdit()
                Dim row As DataGridViewRow = Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex())

                ' The selection is already on the last grid row, so there is nothing below it to
                ' swap with.
                If row.Index = Me.DataGridView1.Rows.Count - 1 Then
                    Exit Sub
                End If

                Dim dr As DataRow = CType(row.DataBoundItem, DataRowView).Row
                Dim drNew As DataRow = Me.LoginDataTable.NewRow()

                For i As Integer = 0 To 3
                    drNew(i) = dr(i)
                Next

                ' The copy goes after the next row's DataRow, and the selection two grid rows down.
                ' For example, moving B at 1 in A,B,C gives A,B,C,B', and removing B leaves A,C,B'.
                Me.LoginDataTable.Rows.InsertAt(drNew, Me.LoginDataTable.Rows.IndexOf(CType(Me.DataGridView1.Rows(row.Index + 1).DataBoundItem, DataRowView).Row) + 1)
                Me.DataGridView1.Rows(row.Index + 2).Selected = True
                Me.LoginDataTable.Rows.Remove(dr)
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            For Each dg As DataGridViewRow In Me.DataGridView1.Rows
                ' Skips grid rows with no bound DataRowView, such as the grid's empty new-row
                ' line.
                If dg.DataBoundItem IsNot Nothing Then
                    Try
                        Dim r As DataRow = CType(dg.DataBoundItem, DataRowView).Row
                        If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached Then
                            r.BeginEdit()
                            ' Sets both the cell and the underlying DataRow, so the grid display
                            ' and the data agree.
                            dg.Cells(0).Value = True
                            r(0) = True
                            r.EndEdit()
                        End If
                    Catch ex As Exception
                        DebugUtil.CatchException(ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub btnUnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselect.Click
        Try
            For Each dg As DataGridViewRow In Me.DataGridView1.Rows
                If dg.DataBoundItem IsNot Nothing Then
                    Try
                        Dim r As DataRow = CType(dg.DataBoundItem, DataRowView).Row
                        If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached Then
                            r.BeginEdit()
                            ' Mirrors btnSelect_Click, clearing the Enabled flag in both the cell
                            ' and the DataRow.
                            dg.Cells(0).Value = False
                            r(0) = False
                            r.EndEdit()
                        End If
                    Catch ex As Exception
                        DebugUtil.CatchException(ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub
End Class
