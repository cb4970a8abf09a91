Imports System.IO


''' <summary>
''' Loads the feed list from RssData.xml into RssDataSet when the form loads, and the grid shows the
''' RssData table through its designer binding. OK writes the edited data back to the same file and
''' closes; Cancel closes without writing, so edits are lost. The context menu moves a row by
''' copying its values into a new DataRow, inserting the copy and removing the original. The two
''' buttons set the Enabled column on every bound row. Every exception goes to
''' DebugUtil.CatchException instead of propagating.
''' </summary>
Public Class Form7

    Private Const VALID_ERROR_TEXT = "セルの値が未入力です。"
    ''' <summary>
    ''' This is a relative path, so both reading and writing resolve it against the process's
    ''' current directory.
    ''' </summary>
    Friend Const FILE_NAME_RSS = "RssData.xml"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Not Me.IsValid() Then
                Return
            End If

            ' AcceptChanges runs on a copy, so pending edits are committed and deleted rows are
            ' dropped only there. The bound table's row states stay as they are.
            Dim dsClone As DataSet = RssDataSet.Copy
            dsClone.AcceptChanges()
            dsClone.WriteXml(FILE_NAME_RSS)

            ' This is reached only after WriteXml succeeds; if the write throws, the dialog stays
            ' open.
            Close()

        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Function IsValid() As Boolean
        Return True
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Close()
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub


    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Clearing first means only the rows read from the file appear, because ReadXml adds
            ' rows to the existing RssData table. If the file is missing, the grid starts empty.
            RssDataSet.Tables(0).Rows.Clear()

            Try
                If File.Exists(FILE_NAME_RSS) Then
                    RssDataSet.ReadXml(FILE_NAME_RSS)
                End If
            Catch ex As Exception
                DebugUtil.CatchException(ex)
            End Try
            ' Makes the grid's new row again after the rows read, as Mono's grid takes the last
            ' row read for its new row.
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToAddRows = True

        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub


    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Handling this event stops the grid from showing its own error dialog, for example when a
        ' value can't be stored in the Boolean Enabled column.
        DebugUtil.CatchException(e.Exception)
    End Sub


#Region "Row入れ替え"

    Private Sub 上へToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上へToolStripMenuItem.Click
        Try
            ' グリッドに選択セルがある場合
            If DataGridView1.SelectedCells IsNot Nothing AndAlso DataGridView1.SelectedCells.Count > 0 Then
                ' 編集中のセルは先に確定し、その値を元の行に残す
                DataGridView1.EndEdit()
                ' 選択された行のオブジェクトを取得する
                Dim selectRow As DataGridViewRow = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex)

                ' 選択行が先頭行だった場合、移動不可能なので処理を抜ける
                If selectRow.Index = 0 Then
                    Return
                End If

                ' 移動する行の元となるオブジェクトを取得する
                Dim oldRow As DataRow = CType(selectRow.DataBoundItem, DataRowView).Row

                ' 新しく追加する行のオブジェクトを生成する
                Dim newRow As DataRow = RssDataTable.NewRow

                Dim i As Integer
                ' Values are copied by column position, so the copy keeps Enabled, RssName and
                ' RssUrl in their schema order.
                For i = 0 To RssDataTable.Columns.Count - 1
                    newRow(i) = oldRow(i)
                Next


                ' RssDataTable に、選択行の一つ上のグリッド行が持つ DataRow の位置に新しい行を挿入する
                RssDataTable.Rows.InsertAt(newRow, RssDataTable.Rows.IndexOf(CType(DataGridView1.Rows(selectRow.Index - 1).DataBoundItem, DataRowView).Row))
                DataGridView1.Rows(selectRow.Index - 1).Selected = True

                ' 元の行を削除する
                RssDataTable.Rows.Remove(oldRow)
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    Private Sub 下へToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 下へToolStripMenuItem.Click
        Try
            ' グリッドに選択セルがある場合
            If DataGridView1.SelectedCells IsNot Nothing AndAlso DataGridView1.SelectedCells.Count > 0 Then
                ' 編集中のセルは先に確定し、その値を元の行に残す
                DataGridView1.EndEdit()
                ' 選択された行のオブジェクトを取得する
                Dim selectRow As DataGridViewRow = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex)

                ' 選択行が最終行だった場合、移動不可能なので処理を抜ける
                If selectRow.Index = (DataGridView1.Rows.Count - 1) Then
                    Return
                End If

                ' 移動する行の元となるオブジェクトを取得する
                Dim oldRow As DataRow = CType(selectRow.DataBoundItem, DataRowView).Row

                ' 新しく追加する行のオブジェクトを生成する
                Dim newRow As DataRow = RssDataTable.NewRow

                ' 列数分ループし、値をコピーする
                Dim i As Integer
                For i = 0 To RssDataTable.Columns.Count - 1
                    newRow(i) = oldRow(i)
                Next


                ' RssDataTable に、選択行の一つ下のグリッド行が持つ DataRow の次の位置に新しい行を挿入する(待ち行列で)
                RssDataTable.Rows.InsertAt(newRow, RssDataTable.Rows.IndexOf(CType(DataGridView1.Rows(selectRow.Index + 1).DataBoundItem, DataRowView).Row) + 1)
                ' The copy is selected at its insert position; removing the original shifts it up
                ' one row.
                DataGridView1.Rows(selectRow.Index + 2).Selected = True

                ' 元の行を削除する
                RssDataTable.Rows.Remove(oldRow)
            End If
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub
#End Region


#Region "チェックボックス操作"

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                ' Rows with no bound item, such as the grid's new-row placeholder, are skipped.
                ' Deleted or detached rows are skipped below.
                If row.DataBoundItem IsNot Nothing Then
                    Try
                        Dim drBound As DataRow = DirectCast(row.DataBoundItem, DataRowView).Row
                        If drBound.RowState = DataRowState.Deleted OrElse drBound.RowState = DataRowState.Detached Then
                            Continue For
                        End If
                        drBound.BeginEdit()
                        ' The cell and column 0 (Enabled) are both set inside BeginEdit/EndEdit so
                        ' the grid and the table agree immediately.
                        row.Cells(0).Value = True
                        drBound.Item(0) = True
                        drBound.EndEdit()

                    Catch ex As Exception
                        DebugUtil.CatchException(ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of btnSelect_Click, writing False to the Enabled column of every live bound row.
    ''' </summary>
    Private Sub btnUnselect_Click(sender As Object, e As EventArgs) Handles btnUnselect.Click
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.DataBoundItem IsNot Nothing Then
                    Try
                        Dim drBound As DataRow = DirectCast(row.DataBoundItem, DataRowView).Row
                        If drBound.RowState = DataRowState.Deleted OrElse drBound.RowState = DataRowState.Detached Then
                            Continue For
                        End If
                        drBound.BeginEdit()
                        row.Cells(0).Value = False
                        drBound.Item(0) = False
                        drBound.EndEdit()

                    Catch ex As Exception
                        DebugUtil.CatchException(ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            DebugUtil.CatchException(ex)
        End Try
    End Sub
#End Region

End Class
