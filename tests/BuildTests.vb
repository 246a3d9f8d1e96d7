''' <summary>
''' Drives the main form's query builder by picking columns, after connecting with shohin in slot 0
''' and uriage in slot 1, and checks the statement it assembles. A column picked in a slot's list
''' goes, qualified by that slot's alias, into whichever of lstSelect, txtWhere, lstGroup or
''' lstOrder has the focus; the focused box is tinted and the others turn white. One click on
''' Label4, Label6 or Label7 moves the focus to txtWhere, lstGroup or lstOrder, and a double click
''' on those labels or Label1 empties the box. Picking an entry in lstSelect or lstGroup removes it.
''' </summary>
Public Class BuildTests
    ''' <summary>
    ''' Setting SelectedItem raises the list's SelectedIndexChanged, which the form handles like a
    ''' user's click on that column.
    ''' </summary>
    Private Shared Sub Click(ByVal f As FormSqlWithMouse, ByVal slot As Short, ByVal column As String)
        f.lstKoumoku(slot).SelectedItem = column
    End Sub

    Private Shared Function ShohinAndUriage() As FormSqlWithMouse
        Dim f = Shown()
        Connect(f)
        ' Slot 0 takes alias a and slot 1 alias b, so shohin columns come out as a.x and uriage
        ' columns as b.x.
        f.cmbTable(0).SelectedItem = "shohin"
        f.cmbTable(1).SelectedItem = "uriage"
        Return f
    End Function

    <Fact>
    Sub ColumnClicksFillTheFocusedBox()
        Using f = ShohinAndUriage()
            Click(f, 0, "shohin_mei")
            ' With chkSum ticked, the next column goes in as a sum with its own alias, here
            ' SUM(b.suryo) AS suryoの合計; the click before it added a.shohin_mei plain.
            f.chkSum.Checked = True
            Click(f, 1, "suryo")
            Assert.Equal({"a.shohin_mei", "SUM(b.suryo) AS suryoの合計"}, Items(f.lstSelect))
            ' The focused box is painted pale yellow, ARGB FFFFFFC0.
            Assert.Equal(Color.FromArgb(&HFFFFFFC0), f.lstSelect.BackColor)

            f.txtWhere.Focus()
            Assert.Equal(Color.White, f.lstSelect.BackColor)
            Assert.Equal(Color.FromArgb(&HFFFFFFC0), f.txtWhere.BackColor)
            f.txtWhere.Text = " = b.shohin_id"
            ' The caret sits at 0, so the picked column is inserted before the existing text
            ' rather than appended to it.
            f.txtWhere.SelectionStart = 0
            Click(f, 0, "shohin_id")
            Assert.Equal("a.shohin_id = b.shohin_id", f.txtWhere.Text)

            f.lstGroup.Focus()
            Click(f, 0, "shohin_mei")
            f.lstOrder.Focus()
            Click(f, 0, "tanka")
            f.chkDesc.Checked = True
            ' On this PostgreSQL connection a limit of 5 ends the statement with LIMIT 5, and
            ' chkDesc puts DESC after the order column.
            f.cmbFF.Text = "5"
            Assert.Equal("SELECT a.shohin_mei,SUM(b.suryo) AS suryoの合計 FROM sqlwm.shohin a,sqlwm.uriage b " &
                         "WHERE a.shohin_id = b.shohin_id GROUP BY a.shohin_mei ORDER BY a.tanka DESC LIMIT 5 ", f.txtSql.Text)

            f.lstSelect.Focus()
            Click(f, 0, "*")
            Click(f, 0, "count(*)")
            ' Both * and count(*) go in without an alias; Skip(2) passes over the two items
            ' already in lstSelect.
            Assert.Equal({"*", "count(*)"}, Items(f.lstSelect).Skip(2).ToArray())
            ' The type list follows the column list, so picking count(*) at index 1 also selects
            ' index 1 in lstType(0).
            Assert.True(f.lstType(0).GetSelected(1))
        End Using
    End Sub

    <Fact>
    Sub ItemClicksRemoveAndLabelsClearOrFocus()
        Using f = ShohinAndUriage()
            Click(f, 0, "shohin_id")
            Click(f, 0, "tanka")
            ' Picking an entry in lstSelect removes it, and the statement is rebuilt from what
            ' remains.
            f.lstSelect.SelectedIndex = 0
            Assert.Equal({"a.tanka"}, Items(f.lstSelect))
            Assert.Equal("SELECT a.tanka FROM sqlwm.shohin a,sqlwm.uriage b ", f.txtSql.Text)

            ' One click on Label6 focuses lstGroup, so the next column lands there.
            Raise(f.Label6, "OnClick", EventArgs.Empty)
            Click(f, 1, "uriagebi")
            Assert.Equal({"b.uriagebi"}, Items(f.lstGroup))
            f.lstGroup.SelectedIndex = 0
            Assert.Empty(f.lstGroup.Items)

            Raise(f.Label7, "OnClick", EventArgs.Empty)
            Click(f, 1, "suryo")
            ' A double click on Label7 empties lstOrder; on Label4 it empties txtWhere and on
            ' Label1 lstSelect.
            Raise(f.Label7, "OnDoubleClick", EventArgs.Empty)
            Assert.Empty(f.lstOrder.Items)
            Raise(f.Label4, "OnClick", EventArgs.Empty)
            Click(f, 1, "suryo")
            Raise(f.Label4, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("", f.txtWhere.Text)
            Raise(f.Label1, "OnDoubleClick", EventArgs.Empty)
            Assert.Empty(f.lstSelect.Items)
        End Using
    End Sub

    <Fact>
    Sub WhereButtonsInsertAtTheCaret()
        Using f = Shown()
            f.txtWhere.Focus()
            ' Each button inserts its text at the caret and moves the caret past it, so the texts
            ' come out joined in array order.
            Dim buttons = {f.Command6, f.Command7, f.Command8, f.Command9, f.Command10, f.Command11, f.Command14, f.Command15, f.Command12, f.Command13, f.Command16}
            For Each b In buttons
                b.PerformClick()
            Next
            Assert.Equal(" =  LIKE  IN '()<> AND" & vbCrLf & " OR" & vbCrLf & " NOT ", f.txtWhere.Text)
            f.txtWhere.SelectionStart = 0
            ' With the caret at 0, Command10 puts ( in front of the leading =.
            f.Command10.PerformClick()
            Assert.StartsWith("( = ", f.txtWhere.Text)
        End Using
    End Sub

    <Fact>
    Sub RebuildAndClear()
        Using f = ShohinAndUriage()
            Click(f, 0, "tanka")
            f.txtSql.Text = ""
            ' menuCreat rebuilds the statement from the boxes even after txtSql was emptied by
            ' hand.
            f.menuCreat.PerformClick()
            Assert.Equal("SELECT a.tanka FROM sqlwm.shohin a,sqlwm.uriage b ", f.txtSql.Text)

            f.txtWhere.Text = "a.tanka > 1"
            f.chkSum.Checked = True
            f.chkDesc.Checked = True
            f.cmbFF.Text = "10"
            f.cmbTimeOut.Text = "30"
            ' menuClear resets the boxes, both ticks, the table choices, the column and FROM
            ' lists, the limit, the time-out and the statement.
            f.menuClear.PerformClick()
            Assert.Empty(f.lstSelect.Items)
            Assert.Equal("", f.txtWhere.Text)
            Assert.False(f.chkSum.Checked)
            Assert.False(f.chkDesc.Checked)
            Assert.Equal("", f.cmbTable(0).Text)
            Assert.Empty(f.lstKoumoku(1).Items)
            Assert.Empty(f.lstFrom.Items)
            Assert.Equal("", f.cmbFF.Text)
            Assert.Equal("", f.cmbTimeOut.Text)
            Assert.Equal("", f.txtSql.Text)
        End Using
    End Sub

    <Fact>
    Sub EditModeCopiesTheQualifiedName()
        Using f = ShohinAndUriage()
            Click(f, 1, "suryo")
            ' Outside edit mode a column click copies the bare name and also adds b.suryo to
            ' lstSelect.
            Assert.Equal("suryo", Clipboard.GetText())

            ' A double click on Label11 toggles edit mode: txtSql becomes enabled and is drawn
            ' yellow on blue.
            Raise(f.Label11, "OnDoubleClick", EventArgs.Empty)
            Assert.True(f.txtSql.Enabled)
            Assert.Equal(Color.Blue, f.txtSql.BackColor)
            Assert.Equal(Color.Yellow, f.txtSql.ForeColor)
            ' In edit mode a click copies the alias-qualified name and leaves lstSelect unchanged.
            Click(f, 0, "tanka")
            Assert.Equal("a.tanka", Clipboard.GetText())
            Assert.Equal({"b.suryo"}, Items(f.lstSelect))

            Raise(f.Label11, "OnDoubleClick", EventArgs.Empty)
            Assert.False(f.txtSql.Enabled)
            ' Leaving edit mode restores Label11's caption.
            Assert.Equal("実行されるSQL文：", f.Label11.Text)
        End Using
    End Sub

    <Fact>
    Sub TooltipShowsTheTypeUnderTheMouse()
        Using f = ShohinAndUriage()
            Dim list = f.lstKoumoku(0)
            ' The tip depends on Cursor.Position, not on the event's coordinates: both events pass
            ' (3,3) yet give different tips. Item 4 is tanka, whose type is Decimal.
            Cursor.Position = list.PointToScreen(list.GetItemRectangle(4).Location + New Size(3, 3))
            Raise(list, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 3, 3, 0))
            Assert.Equal("Decimal", f.ToolTip1.GetToolTip(list))

            ' A point near the list's bottom edge, where no item is expected, clears the tip.
            Cursor.Position = list.PointToScreen(New Point(3, list.ClientSize.Height - 3))
            Raise(list, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 3, 3, 0))
            Assert.Equal("", f.ToolTip1.GetToolTip(list))
        End Using
    End Sub
End Class
