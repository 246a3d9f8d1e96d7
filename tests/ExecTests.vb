Imports System.Data.Odbc

Public Class ExecTests
    ''' <summary>
    ''' The same message is expected for each refused run below: an unknown column, a missing table
    ''' and a non-numeric time-out.
    ''' </summary>
    Private Const INCOMPLETE As String = "ＳＱＬ文が不完全のため、実行できません。"

    Private Shared Function Query(ByVal sql As String) As Object
        ' Reads through a connection of its own, so the check does not depend on the form's state.
        Using conn As New OdbcConnection("DSN=sqlwm;UID=sqlwm;PWD=sqlwm")
            conn.Open()
            Return New OdbcCommand(sql, conn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Types into a cell through the grid's cell editor, as a user does.
    ''' </summary>
    Private Shared Sub Edit(ByVal f As FormSqlWithMouse, ByVal row As Integer, ByVal column As Integer, ByVal text As String)
        f.DataGrid1.CurrentCell = New DataGridCell(row, column)
        ' Setting CurrentCell shows the column's editor; the one visible TextBox is that editor,
        ' and text typed there goes into the cell.
        f.DataGrid1.Controls.OfType(Of TextBox).Single(Function(c) c.Visible).Text = text
    End Sub

    Private Shared Function Run(ByVal f As FormSqlWithMouse, ByVal sql As String) As String
        f.txtSql.Text = sql
        ' Message closes the box the run shows and returns its text, and fails the test if no box
        ' appears.
        Return Message(Sub() f.menuExec.PerformClick())
    End Function

    <Fact>
    Sub SelectFillsTheGrid()
        Using f = Shown()
            Connect(f)
            f.cmbTable(0).SelectedItem = "shohin"
            ' Picking * in slot 0 builds a query over shohin, which menuExec then runs.
            f.lstKoumoku(0).SelectedItem = "*"
            f.menuExec.PerformClick()
            Dim table As DataTable = f.DataGrid1.DataSource.Tables(f.DataGrid1.DataMember)
            Assert.Equal(3, table.Rows.Count)
            Assert.Equal("えんぴつ", table.Rows(0)("shohin_mei"))
            Assert.Equal("検索結果", f.DataGrid1.CaptionText)
            ' With cmbTimeOut left untouched the SELECT gets a 60-second time-out; the 0 set below
            ' is passed through unchanged.
            Assert.Equal(60, adapter1.SelectCommand.CommandTimeout)
            ' FormSqlExec is not left visible once the run returns.
            Assert.False(FormSqlExec.DefInstance.Visible)

            f.cmbTimeOut.Text = "0"
            f.menuExec.PerformClick()
            Assert.Equal(0, adapter1.SelectCommand.CommandTimeout)
        End Using
    End Sub

    <Fact>
    Sub OtherStatementsRunWithoutTheGrid()
        Using f = Shown()
            Connect(f)
            ' A random value shows the UPDATE really wrote, rather than matching a value left by
            ' an earlier run.
            Dim value = New Random().Next(1000, 9999)
            f.txtSql.Text = "UPDATE sqlwm.uriage SET suryo = " & value & " WHERE uriage_id = 1"
            f.menuExec.PerformClick()
            Assert.Equal("SQL文実行完了", f.DataGrid1.CaptionText)
            ' A statement other than SELECT clears the grid and only reports completion in the
            ' caption.
            Assert.Null(f.DataGrid1.DataSource)
            Assert.Equal(value, Query("SELECT suryo FROM sqlwm.uriage WHERE uriage_id = 1"))
        End Using
    End Sub

    <Fact>
    Sub BadStatementOrTimeOutIsRefused()
        Using f = Shown()
            Connect(f)
            f.txtSql.Text = "SELECT * FROM sqlwm.tokuisaki"
            f.menuExec.PerformClick()
            Dim grid = f.DataGrid1.DataSource
            Assert.Equal(INCOMPLETE, Run(f, "SELECT nothing FROM sqlwm.tokuisaki"))
            Assert.Equal(INCOMPLETE, Run(f, "DELETE FROM nowhere"))
            ' A refused run leaves the previous result and its caption in place.
            Assert.Same(grid, f.DataGrid1.DataSource)
            Assert.Equal("検索結果", f.DataGrid1.CaptionText)
            Assert.False(FormSqlExec.DefInstance.Visible)

            f.cmbTimeOut.Text = "abc"
            ' A time-out that isn't a number refuses even a valid SELECT.
            Assert.Equal(INCOMPLETE, Run(f, "SELECT * FROM sqlwm.shohin"))
        End Using
    End Sub

    <Fact>
    Sub HistoryEntryPickedInTheEditorIsRun()
        Using f = Shown()
            Connect(f)
            f.txtSql.Text = "SELECT * FROM sqlwm.shohin"
            f.menuExec.PerformClick()
            ' The failed statement still enters the history, after the successful one.
            Run(f, "SELECT bad")
            Dim history As String() = Nothing
            Answer(Of FormSqlView)(Sub(v)
                                       history = Items(v.cmbSqlHist)
                                       ' The editor opens with the current statement, not with a
                                       ' history entry.
                                       Assert.Equal("SELECT bad", v.txtSql.Text)
                                       v.cmbSqlHist.SelectedIndex = 0
                                       Assert.Equal("SELECT * FROM sqlwm.shohin", v.txtSql.Text)
                                       v.txtSql.Text &= " WHERE shohin_id = 2"
                                       v.cmdOK.PerformClick()
                                   End Sub, Sub() f.menuEdit.PerformClick())
            Assert.Equal({"SELECT * FROM sqlwm.shohin", "SELECT bad"}, history)
            Assert.Equal("SELECT * FROM sqlwm.shohin WHERE shohin_id = 2", f.txtSql.Text)
            f.menuExec.PerformClick()
            ' The edited statement runs, and its result table, named 結果, holds one row.
            Assert.Equal(1, f.DataGrid1.DataSource.Tables("結果").Rows.Count)

            Answer(Of FormSqlView)(Sub(v)
                                       v.txtSql.Text = "SELECT 1"
                                       ' Cancel leaves the statement as it was.
                                       v.cmdCancel.PerformClick()
                                   End Sub, Sub() f.menuEdit.PerformClick())
            Assert.Equal("SELECT * FROM sqlwm.shohin WHERE shohin_id = 2", f.txtSql.Text)
        End Using
    End Sub

    <Fact>
    Sub GridEditIsWrittenBack()
        Using f = Shown()
            Connect(f)
            f.txtSql.Text = "SELECT * FROM sqlwm.uriage ORDER BY uriage_id"
            f.menuExec.PerformClick()
            ' Loading a table's columns while the result is shown must leave the result to update.
            f.cmbTable(0).SelectedItem = "shohin"
            Assert.False(f.menuUpd.Enabled)
            f.DataGrid1.Focus()
            ' Focusing the grid enables update in both the menu and the toolbar.
            Assert.True(f.menuUpd.Enabled)
            Assert.True(f.tbbUpd.Enabled)

            Dim value = New Random().Next(1000, 9999)
            ' Ordered by uriage_id, row 3 is expected to be uriage_id 4, and column 4 is suryo,
            ' the fifth column of uriage.
            Edit(f, 3, 4, value)
            f.menuUpd.PerformClick()
            Assert.Equal(value, Query("SELECT suryo FROM sqlwm.uriage WHERE uriage_id = 4"))

            ' A join gives the builder no single table to write to.
            f.txtSql.Text = "SELECT * FROM sqlwm.uriage a, sqlwm.shohin b"
            f.menuExec.PerformClick()
            f.DataGrid1.Focus()
            Edit(f, 0, 4, value + 1)
            ' The refused update is reported in a message box.
            Assert.Equal("更新できませんでした。", Message(Sub() f.menuUpd.PerformClick()))
        End Using
    End Sub

    <Fact>
    Sub ToolbarAndEnterRunTheStatement()
        Using f = Shown()
            Connect(f)
            f.txtSql.Text = "SELECT 1"
            ' The toolbar's exec button runs the statement like menuExec does, and Enter on the
            ' form does too.
            Raise(f.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(f.tbbExec))
            Assert.Equal("検索結果", f.DataGrid1.CaptionText)
            ' WHERE false matches no row, so the statement runs without changing any data.
            f.txtSql.Text = "UPDATE sqlwm.shohin SET tanka = tanka WHERE false"
            Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("SQL文実行完了", f.DataGrid1.CaptionText)
            Raise(f.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(f.tbbExit))
            ' The exit button closes and disposes the form.
            Assert.True(f.IsDisposed)
        End Using
    End Sub
End Class
