Imports System.Xml
Imports BlogAutoUpdateToolForMovie

Public Class SettingsFormTests
    Inherits WorkDirTest

    ''' <summary>
    ''' Reads LoginData.xml from the fresh working directory each test gets and returns its
    ''' LoginData elements in document order, so the assertions below can check the order the dialog
    ''' saved.
    ''' </summary>
    Private Shared Function Accounts() As XmlNodeList
        Dim doc As New XmlDocument()
        doc.Load("LoginData.xml")
        Return doc.GetElementsByTagName("LoginData")
    End Function

    <Fact>
    Public Sub SettingsButtonOpensDialogWhoseButtonsOpenBlogAndFeedLists()
        ' The closer hands every modal dialog to this action, and only Form2 gets both its buttons
        ' clicked. The closer answers outside its timer tick, so the list dialogs these clicks
        ' open are also recorded and closed.
        Dim answer As Action(Of Form) = Sub(dialog)
                                            If TypeOf dialog Is Form2 Then
                                                CType(dialog, Form2).btnBlog.PerformClick()
                                                CType(dialog, Form2).btnRss.PerformClick()
                                            End If
                                        End Sub
        Using closer As New DialogCloser(answer), f As Form1 = NewForm1()
            CallPrivate(f, "Button3_Click", f.Button3, EventArgs.Empty)
            ' Each entry in Seen starts with the dialog's type name before the first colon.
            ' Sorting those names makes the check independent of the order the three dialogs were
            ' recorded.
            Assert.Equal({"Form2", "Form6", "Form7"}, closer.Seen.Select(Function(s) s.Split(":"c)(0)).OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub BlogListShowsPasswordsDecryptedMovesRowsAndWritesThemEncrypted()
        ' Three accounts, with userB disabled and listed last. Passwords are stored in encrypted
        ' form, so the dialog must decrypt them to show "pwA" and "pwX".
        File.WriteAllText("LoginData.xml", "<?xml version=""1.0"" standalone=""yes""?><LoginDataList>" &
            "<LoginData><Enabled>true</Enabled><BlogType>2</BlogType><LoginID>userA</LoginID><LoginPassword>" & Form1.EncryptPassword("pwA") & "</LoginPassword></LoginData>" &
            "<LoginData><Enabled>true</Enabled><BlogType>4</BlogType><LoginID>userX</LoginID><LoginPassword>" & Form1.EncryptPassword("pwX") & "</LoginPassword></LoginData>" &
            "<LoginData><Enabled>false</Enabled><BlogType>3</BlogType><LoginID>userB</LoginID><LoginPassword>" & Form1.EncryptPassword("pwB") & "</LoginPassword></LoginData>" &
            "</LoginDataList>")
        Using dialog As New Form6()
            dialog.Show()
            Assert.Equal({"pwA", "pwX"}, {dialog.DataGridView1.Rows(0).Cells(3).Value, dialog.DataGridView1.Rows(1).Cells(3).Value})
            ' The three-character "pwA" is displayed as sixteen asterisks, so the masked cell does
            ' not show the password's length.
            Assert.Equal("****************", dialog.DataGridView1.Rows(0).Cells(3).FormattedValue)
            dialog.DataGridView1.CurrentCell = dialog.DataGridView1.Rows(0).Cells(3)
            dialog.DataGridView1.BeginEdit(False)
            ' Only the editing control shows the decrypted text.
            Assert.Equal("pwA", dialog.DataGridView1.EditingControl.Text)
            dialog.DataGridView1.EndEdit()
            ' Deleted as the grid's Delete key does it, the row stays in the table; grid row 1 is userB.
            CType(dialog.DataGridView1.Rows(1).DataBoundItem, DataRowView).Delete()
            ' After the delete, row 1 is userB. Moving it up puts it ahead of userA, which is the
            ' order asserted after saving.
            dialog.DataGridView1.CurrentCell = dialog.DataGridView1.Rows(1).Cells(2)
            dialog.上へToolStripMenuItem.PerformClick()
            dialog.Button1.PerformClick()
        End Using
        ' Mono's grid may leave an empty new row behind after the move; only named accounts count.
        Dim rows As XmlNode() = Accounts().Cast(Of XmlNode)().Where(Function(r) r("LoginID").InnerText <> "").ToArray()
        ' userX was deleted in the grid, so it must not be written. userB, though disabled, is
        ' still saved and comes first.
        Assert.Equal({"userB", "userA"}, rows.Select(Function(r) r("LoginID").InnerText))
        Assert.Equal("3", rows(0)("BlogType").InnerText)
        ' The moved row keeps its BlogType, and its password is written encrypted rather than as
        ' plain text, yet it still decrypts back to "pwB".
        Assert.NotEqual("pwB", rows(0)("LoginPassword").InnerText)
        Assert.Equal("pwB", Form1.DecryptPassword(rows(0)("LoginPassword").InnerText))
    End Sub

    <Fact>
    Public Sub FeedListMoveAndUnselectAllAreWrittenByOkAndCancelWritesNothing()
        ' Two feeds, both enabled, in the order A then B.
        File.WriteAllText("RssData.xml", "<?xml version=""1.0"" standalone=""yes""?><RssDataList>" &
            "<RssData><Enabled>true</Enabled><RssName>A</RssName><RssUrl>http://headlines.yahoo.co.jp/rss/a.xml</RssUrl></RssData>" &
            "<RssData><Enabled>true</Enabled><RssName>B</RssName><RssUrl>http://gdata.youtube.com/feeds/b.xml</RssUrl></RssData>" &
            "</RssDataList>")
        Using dialog As New Form7()
            dialog.Show()
            Assert.Equal("http://gdata.youtube.com/feeds/b.xml", dialog.DataGridView1.Rows(1).Cells(2).Value)
            ' Selecting a cell in row 1 makes feed B the row that the up command moves, so B ends
            ' up ahead of A.
            dialog.DataGridView1.Rows(1).Cells(1).Selected = True
            dialog.上へToolStripMenuItem.PerformClick()
            dialog.btnUnselect.PerformClick()
            dialog.Button1.PerformClick()
        End Using
        Dim written As String = File.ReadAllText("RssData.xml")
        ' Unselect-all clears Enabled on every row, so after OK no row may still be written as
        ' enabled.
        Assert.DoesNotContain("<Enabled>true</Enabled>", written)
        ' "(?s)" lets "." cross line breaks, so B's name only has to appear before A's somewhere
        ' in the file.
        Assert.Matches("(?s)<RssName>B</RssName>.*<RssName>A</RssName>", written)
        Using dialog As New Form7()
            dialog.Show()
            ' This second dialog re-enables every feed but is cancelled. The file must then stay
            ' exactly as the first dialog wrote it.
            dialog.btnSelect.PerformClick()
            dialog.Button2.PerformClick()
        End Using
        Assert.Equal(written, File.ReadAllText("RssData.xml"))
    End Sub

    <Fact>
    Public Sub HelpButtonShowsHelpText()
        Using closer As New DialogCloser(), f As Form1 = NewForm1()
            CallPrivate(f, "Button4_Click", f.Button4, EventArgs.Empty)
            ' Single() also fails if the help button opened more than one dialog.
            Assert.StartsWith("FormHelp:", closer.Seen.Single())
            Assert.Contains("/a", closer.Seen(0))
            Assert.Contains("RssData.xml", closer.Seen(0))
        End Using
    End Sub
End Class
