''' <summary>
''' Checks connecting and disconnecting through FormConn against the sample data source sqlwm, and
''' how the three table slots follow. A good connection names the database kind in the title, fills
''' each slot's combo with an empty entry followed by the schema's tables, and switches which of
''' connect and disconnect are enabled. A refused attempt leaves the form as it was. Choosing a
''' table fills that slot's column and type lists and adds it to lstFrom under the slot's alias.
''' </summary>
Public Class ConnectTests
    <Fact>
    Sub ConnectsToTheSampleDsn()
        Using f = Shown()
            Connect(f)
            Assert.Equal("マウスでSQL - PostgreSQL", f.Text)
            For i As Short = 0 To 2
                Dim tables = Items(f.cmbTable(i))
                ' The empty first entry lets a slot stay unused; the tables after it come in no
                ' fixed order, so only they are sorted.
                Assert.Equal("", tables(0))
                Array.Sort(tables, 1, tables.Length - 1)
                Assert.Equal({"", "shohin", "tokuisaki", "uriage"}, tables)
            Next
            Assert.True(f.menuDisconn.Enabled)
            Assert.True(f.tbbDisconn.Enabled)
            Assert.False(f.menuConn.Enabled)
        End Using
    End Sub

    <Fact>
    Sub EmptySchemaListsTheUserNamedSchema()
        Using f = Shown()
            Connect(f, schema:="")
            ' An empty schema box is replaced by the user name, here sqlwm.
            Assert.Equal("sqlwm", SCHEMANAME)
            Assert.Contains("uriage", Items(f.cmbTable(0)))
        End Using
    End Sub

    <Fact>
    Sub MissingDsnOrDriverUnderItsDebianNameIsRefused()
        Using f = Shown()
            ' A data source that can't be opened is reported, and connecting stays available.
            Assert.Equal("データベースに接続できませんでした。", Message(Sub() Connect(f, "nosuch")))
            Assert.True(f.menuConn.Enabled)
            Dim text = Message(Sub() Connect(f, "sqlwm_plain"))
            ' A connection whose database kind the form can't tell is refused as well, leaving the
            ' title, menus and table lists untouched.
            Assert.Equal("データベースの種別が不明です。", text)
            Assert.Equal("マウスでSQL", f.Text)
            Assert.True(f.menuConn.Enabled)
            Assert.False(f.menuDisconn.Enabled)
            Assert.Empty(f.cmbTable(0).Items)
        End Using
    End Sub

    <Fact>
    Sub CancelChangesNothing()
        Using f = Shown()
            DBNAME = "before"
            Answer(Of FormConn)(Sub(c)
                                    c.txtDsn.Text = "sqlwm"
                                    ' Cancel closes FormConn without storing the typed DSN.
                                    c.cmdCancel.PerformClick()
                                End Sub, Sub() f.menuConn.PerformClick())
            Assert.Equal("before", DBNAME)
            Assert.Equal("マウスでSQL", f.Text)
            Assert.True(f.menuConn.Enabled)
        End Using
    End Sub

    <Fact>
    Sub TablesPickedInSlotsAAndC()
        Using f = Shown()
            Connect(f)
            f.cmbTable(0).SelectedItem = "shohin"
            f.cmbTable(2).SelectedItem = "uriage"
            ' Each column list starts with * and count(*), and lstType holds each column's .NET
            ' type at the same index.
            Assert.Equal({"*", "count(*)", "shohin_id", "shohin_mei", "tanka"}, Items(f.lstKoumoku(0)))
            Assert.Equal({"*", "count(*)", "Int32", "String", "Decimal"}, Items(f.lstType(0)))
            Assert.Equal({"*", "count(*)", "uriage_id", "uriagebi", "tokuisaki_id", "shohin_id", "suryo"}, Items(f.lstKoumoku(2)))
            ' Index 3 of uriage's list is uriagebi, a date column.
            Assert.Equal("DateTime", f.lstType(2).Items(3))
            Assert.Empty(f.lstKoumoku(1).Items)
            ' A FROM entry is schema.table followed by the slot's alias, so slot 2 gives c even
            ' while slot 1 is empty.
            Assert.Equal({"sqlwm.shohin a", "sqlwm.uriage c"}, Items(f.lstFrom))

            ' Choosing the empty entry clears that slot's columns and removes its FROM entry.
            f.cmbTable(2).SelectedItem = ""
            Assert.Empty(f.lstKoumoku(2).Items)
            Assert.Equal({"sqlwm.shohin a"}, Items(f.lstFrom))
        End Using
    End Sub

    <Fact>
    Sub DisconnectClearsEverything()
        Using f = Shown()
            Connect(f)
            f.cmbTable(0).SelectedItem = "shohin"
            f.lstKoumoku(0).SelectedIndex = 3
            Assert.NotEqual("", f.txtSql.Text)
            ' Disconnecting empties every list, the table choices and the statement, and returns
            ' the title and menus to the unconnected state.
            f.menuDisconn.PerformClick()
            Assert.Empty(f.lstSelect.Items)
            Assert.Empty(f.lstKoumoku(0).Items)
            Assert.Empty(f.cmbTable(0).Items)
            Assert.Empty(f.lstFrom.Items)
            Assert.Equal("", f.txtSql.Text)
            Assert.Equal("マウスでSQL", f.Text)
            Assert.True(f.menuConn.Enabled)
            Assert.False(f.menuDisconn.Enabled)
            Assert.False(f.menuExec.Enabled)
        End Using
    End Sub
End Class
