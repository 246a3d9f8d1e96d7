Imports System.Reflection

''' <summary>
''' SetSQL's rules for each kind of database. Only PostgreSQL runs here, so the kind is set as
''' menuConn_Click would set it from the driver's name.
''' </summary>
Public Class SetSqlTests
    ''' <summary>
    ''' The main form, shown, with dbKind set as menuConn_Click sets it.
    ''' </summary>
    Private Shared Function ShownAs(ByVal kind As Integer) As FormSqlWithMouse
        Dim f = Shown()
        ' dbKind is private, so reflection sets it; kinds 1 to 4 pick the limit syntax checked
        ' below.
        GetType(FormSqlWithMouse).GetField("dbKind", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, kind)
        Return f
    End Function

    Private Shared Function Built(ByVal kind As Integer, ByVal limit As String, Optional ByVal where As String = "") As String
        Using f = ShownAs(kind)
            ' The lists are filled directly, and SetSQL is then called so that the text is built
            ' from all of them together.
            f.lstSelect.Items.AddRange({"a.x", "b.y"})
            f.lstFrom.Items.AddRange({"s.t a", "s.u b"})
            f.lstOrder.Items.Add("a.x")
            f.txtWhere.Text = where
            f.cmbFF.Text = limit
            f.SetSQL()
            Return f.txtSql.Text
        End Using
    End Function

    <Theory>
    <InlineData(1, "SELECT TOP 10 a.x,b.y FROM s.t a,s.u b ORDER BY a.x ")>
    <InlineData(2, "SELECT a.x,b.y FROM s.t a,s.u b WHERE ROWNUM <= 10 ORDER BY a.x ")>
    <InlineData(3, "SELECT a.x,b.y FROM s.t a,s.u b ORDER BY a.x FETCH FIRST 10 rows only ")>
    <InlineData(4, "SELECT a.x,b.y FROM s.t a,s.u b ORDER BY a.x LIMIT 10 ")>
    Sub EachKindTakesTheLimitInItsOwnForm(ByVal kind As Integer, ByVal expected As String)
        ' The same pieces with a limit of 10: kind 1 puts TOP after SELECT, 2 adds a ROWNUM
        ' condition, 3 appends FETCH FIRST and 4 appends LIMIT.
        Assert.Equal(expected, Built(kind, "10"))
    End Sub

    <Fact>
    Sub OracleAddsRownumToTheWhereCondition()
        ' When a WHERE condition exists, kind 2 joins ROWNUM to it with AND.
        Assert.Equal("SELECT a.x,b.y FROM s.t a,s.u b WHERE a.x = 1 AND ROWNUM <= 5 ORDER BY a.x ", Built(2, "5", "a.x = 1"))
    End Sub

    <Fact>
    Sub AllOrEmptyMeansNoLimit()
        ' The choice すべて and an empty box both leave the limit out.
        Assert.Equal("SELECT a.x,b.y FROM s.t a,s.u b ORDER BY a.x ", Built(1, "すべて"))
        Assert.Equal("SELECT a.x,b.y FROM s.t a,s.u b ORDER BY a.x ", Built(4, ""))
    End Sub

    <Fact>
    Sub WhereGroupByAndDesc()
        Using f = ShownAs(4)
            f.lstSelect.Items.AddRange({"a.x", "SUM(a.y) AS yの合計"})
            f.lstFrom.Items.Add("s.t a")
            f.lstGroup.Items.AddRange({"a.x", "a.z"})
            f.lstOrder.Items.AddRange({"a.x", "a.z"})
            f.chkDesc.Checked = True
            ' Changing txtWhere rebuilds the statement without a SetSQL call; with chkDesc, each
            ' ORDER BY column gets its own DESC.
            f.txtWhere.Text = "a.y > 0"
            Assert.Equal("SELECT a.x,SUM(a.y) AS yの合計 FROM s.t a WHERE a.y > 0 GROUP BY a.x,a.z ORDER BY a.x DESC,a.z DESC ", f.txtSql.Text)
        End Using
    End Sub

    <Fact>
    Sub NoSelectItemOrNoTableBuildsNothing()
        Using f = ShownAs(4)
            f.txtSql.Text = "before"
            f.lstFrom.Items.Add("s.t a")
            f.SetSQL()
            ' With no select item, or with no table as below, SetSQL empties sqlstr.
            Assert.Equal("", sqlstr)
            f.lstSelect.Items.Add("a.x")
            f.lstFrom.Items.Clear()
            f.SetSQL()
            Assert.Equal("", sqlstr)
            ' A failed build leaves the previous text in txtSql.
            Assert.Equal("before", f.txtSql.Text)
        End Using
    End Sub
End Class
