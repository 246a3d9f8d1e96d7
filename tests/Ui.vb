Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the forms as a user would: a timer answers the modal dialog that an action opens.
''' </summary>
Module Ui
    ''' <summary>
    ''' Runs action; the first visible form of type T that opens meanwhile is handed to answer,
    ''' which must close it.
    ''' </summary>
    Sub Answer(Of T As Form)(ByVal answer As Action(Of T), ByVal action As Action)
        Dim found As Boolean = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible Then
                                           timer.Stop()
                                           found = True
                                           answer(DirectCast(f, T))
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
        Assert.True(found, GetType(T).Name & " did not open")
    End Sub

    ''' <summary>
    ''' Runs action, closes the message box it shows and returns the box's text.
    ''' </summary>
    Function Message(ByVal action As Action) As String
        Dim text As String = Nothing
        Answer(Of Form)(Sub(f)
                            text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                            f.Close()
                        End Sub, action)
        Return text
    End Function

    Function Shown() As FormSqlWithMouse
        Dim f As New FormSqlWithMouse
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
