''' <summary>
''' Checks the main form as it is right after being shown, before any connection, and the version
''' dialog it opens. Only connecting is enabled at the start, txtSql is disabled until edit mode is
''' entered, and the limit and time-out combos come pre-filled.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartsDisconnected()
        Using f = Shown()
            Assert.True(f.menuConn.Enabled)
            Assert.False(f.menuDisconn.Enabled)
            Assert.False(f.menuExec.Enabled)
            Assert.False(f.menuUpd.Enabled)
            Assert.True(f.tbbConn.Enabled)
            Assert.False(f.tbbDisconn.Enabled)
            Assert.False(f.tbbUpd.Enabled)
            Assert.False(f.tbbExec.Enabled)
            ' Eight limit choices and seven time-out choices are loaded when the form starts.
            Assert.Equal(8, f.cmbFF.Items.Count)
            Assert.Equal(7, f.cmbTimeOut.Items.Count)
            Assert.False(f.txtSql.Enabled)
            Assert.Equal("マウスでSQL", f.Text)
        End Using
    End Sub

    <Fact>
    Sub VersionDialogShowsTheVersion()
        Using f = Shown()
            Dim shownText As String = Nothing
            Answer(Of FormVersion)(Sub(v)
                                       shownText = v.lblVersion.Text
                                       v.cmdOK.PerformClick()
                                   End Sub, Sub() f.menuVersion.PerformClick())
            ' The label must contain the assembly's version, which FormVersion reads through
            ' My.Application.
            Assert.Contains(GetType(FormVersion).Assembly.GetName().Version.ToString(), shownText)
        End Using
    End Sub
End Class
