Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the forms as a user would: a timer answers the modal dialog that an action opens.
''' </summary>
Module Ui
    ''' <summary>
    ''' Runs action; the first visible form of type T that opens meanwhile is handed to reply,
    ''' which must close it.
    ''' </summary>
    Sub Answer(Of T As Form)(ByVal reply As Action(Of T), ByVal action As Action)
        Answer(GetType(T), Sub(f) reply(DirectCast(f, T)), action)
    End Sub

    Sub Answer(ByVal type As Type, ByVal reply As Action(Of Form), ByVal action As Action)
        Dim found As Boolean = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If type.IsInstanceOfType(f) AndAlso f.Visible Then
                                           timer.Stop()
                                           found = True
                                           reply(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Assert.True(found, type.Name & " did not open")
    End Sub

    ''' <summary>
    ''' Runs action, closes the message box it shows and returns the box's text.
    ''' </summary>
    Function Message(ByVal action As Action) As String
        Dim text As String = Nothing
        Dim box As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Answer(box, Sub(f)
                        text = box.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                        f.Close()
                    End Sub, action)
        Return text
    End Function

    ''' <summary>
    ''' 接続 through FormConn as the sample database's user.
    ''' </summary>
    Sub Connect(ByVal f As FormSqlWithMouse, Optional ByVal dsn As String = "sqlwm", Optional ByVal schema As String = "sqlwm")
        Answer(Of FormConn)(Sub(c)
                                c.txtDsn.Text = dsn
                                c.txtUser.Text = "sqlwm"
                                c.txtPassword.Text = "sqlwm"
                                c.txtSchema.Text = schema
                                c.cmdOK.PerformClick()
                            End Sub, Sub() f.menuConn.PerformClick())
    End Sub

    Function Items(ByVal list As Object) As String()
        Dim result As New List(Of String)
        For Each item As Object In list.Items
            result.Add(item.ToString())
        Next
        Return result.ToArray()
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as Windows Forms does.
    ''' </summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Function Shown() As FormSqlWithMouse
        Dim f As New FormSqlWithMouse
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
