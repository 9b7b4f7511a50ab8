' Runs the tests' steps on one thread with a message loop, as the program's own UI thread, and
' answers the message boxes and dialogs that the program opens.
Friend Module Ui
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly Host As Form = StartHost()

    Private Function StartHost() As Form
        Dim form As Form = Nothing
        Dim ready As New Threading.ManualResetEvent(False)
        Dim thread As New Threading.Thread(Sub()
                                               ' Without a display the host fails here: the tests fail at once, not hang.
                                               Try
                                                   form = New Form()
                                                   Dim handle As IntPtr = form.Handle
                                               Finally
                                                   ready.Set()
                                               End Try
                                               Application.Run()
                                           End Sub)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
        Return form
    End Function

    ' Runs body on the UI thread; each modal form that opens meanwhile gets the next reply.
    Friend Sub Run(ByVal body As Action, ByVal ParamArray replies() As Action(Of Form))
        Dim failure As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            Answering(body, replies)
                        Catch e As Exception
                            failure = e
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Runs body on this thread, answering the modal forms that open with the replies in turn.
    Friend Sub Answering(ByVal body As Action, ByVal replies() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(replies)
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If pending.Count > 0 AndAlso f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                                           answered.Add(f)
                                           pending.Dequeue()(f)
                                       End If
                                   Next
                                   ' A running timer keeps Mono's message loop from ending.
                                   If pending.Count = 0 Then timer.Stop()
                               End Sub
        timer.Start()
        Try
            body()
        Finally
            timer.Dispose()
        End Try
        Assert.Empty(pending)
    End Sub

    ' The reply to a message box: it notes the message and presses OK.
    Friend Sub Ok(ByVal box As Form)
        Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
        box.DialogResult = DialogResult.OK
    End Sub

    ' The reply to Dialog3: it types the search text and presses OK.
    Friend Function Search(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog As Dialog3 = CType(f, Dialog3)
                   dialog.TextBox1.Text = text
                   dialog.OK_Button.PerformClick()
               End Sub
    End Function

    ' Opens Form14 as the program does and dismisses the demo notice.
    Friend Function OpenForm14() As Form14
        Dim form As New Form14
        Run(Sub() form.Show(), AddressOf Ok)
        Return form
    End Function

    ' Presses Select MSDS Folder and OK in the folder dialog, which reveals the folder buttons.
    Friend Sub SelectFolder(ByVal form As Form14)
        Run(Sub() form.Button3.PerformClick(), Sub(dialog) dialog.DialogResult = DialogResult.OK)
    End Sub

    Friend Sub Close(ByVal form As Form)
        Run(Sub() form.Close())
    End Sub
End Module

' The database as the program reads it, and changes made to it behind the program's back.
Friend Module Db
    Friend Function Rows() As List(Of WHMISTrainingDataSet.MSDSInfoRow)
        Return Shown(New WHMISTrainingDataSetTableAdapters.MSDSInfoTableAdapter().GetData())
    End Function

    Friend Function Shown(ByVal table As WHMISTrainingDataSet.MSDSInfoDataTable) As List(Of WHMISTrainingDataSet.MSDSInfoRow)
        Return table.Cast(Of WHMISTrainingDataSet.MSDSInfoRow)().ToList()
    End Function

    Friend Function Row(ByVal productName As String) As WHMISTrainingDataSet.MSDSInfoRow
        Return Rows().FirstOrDefault(Function(r) r.ProductName = productName)
    End Function

    ' Runs sql with the values as @p0, @p1, ...
    Friend Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using connection As New SqlClient.SqlConnection(Global.MSDSManagement.My.MySettings.Default.WHMISTrainingConnectionString)
            connection.Open()
            Using command As New SqlClient.SqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Friend Sub AddRow(ByVal productName As String, ByVal preparationDate As Date)
        Execute("INSERT INTO MSDSInfo (ProductName, Supplier, DateEntered, PreparationDate, Active) VALUES (@p0, 'Test Supplier', @p1, @p1, 'Yes')", productName, preparationDate)
    End Sub

    Friend Sub RemoveRows(ByVal productNamePrefix As String)
        Execute("DELETE FROM MSDSInfo WHERE ProductName LIKE @p0 + '%'", productNamePrefix)
    End Sub
End Module
