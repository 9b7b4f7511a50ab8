' The jobs of Form14, run as a user runs them against the SQL Server stand-in.
Public Class Form14Tests

    ''' <summary>
    ''' The demo notice, the first row's fields and the navigator's state are all read while Main
    ''' runs, and Close is expected to end the program.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheNoticeAndAllRowsAndCloseEndsTheProgram()
        ' Read through the program's own table adapter, so all(0) is the row the form binds first
        ' when both take the query's order.
        Dim all = Db.Rows()
        Dim shown As String = Nothing
        Dim count As String = Nothing
        Dim addHidden As Boolean = False
        ' Main runs the application's message loop until the program ends, so it gets a thread of
        ' its own and the test thread can wait on it with a timeout; the one reply answers the
        ' demo notice.
        Dim start As New Threading.Thread(
            Sub() Ui.Answering(Sub() MSDSManagement.My.MyApplication.Main(New String() {}),
                               {Sub(box)
                                    Ui.Ok(box)
                                    ' The reply runs while the notice is modal, and Form14 is then
                                    ' already among the open forms; Single fails if there is none
                                    ' or more than one.
                                    Dim main As Form14 = Application.OpenForms.OfType(Of Form14)().Single()
                                    ' BeginInvoke posts the checks to run after Shown's handlers
                                    ' return, so they see the form as first displayed.
                                    AddHandler main.Shown, Sub() main.BeginInvoke(
                                        Sub()
                                            shown = main.ProductNameTextBox.Text
                                            count = main.BindingNavigatorCountItem.Text
                                            ' Available is False when the Add New button is
                                            ' hidden, so adding rows is off.
                                            addHidden = Not main.BindingNavigatorAddNewItem.Available
                                            ' Button2 closes Form14; once the main form closes,
                                            ' Main returns and the thread ends.
                                            main.Button2.PerformClick()
                                        End Sub)
                                End Sub}))
        start.Start()
        ' Join returns False when the 60-second wait runs out with the message loop still going.
        Assert.True(start.Join(60000), "the program did not end")
        Assert.Contains("For demonstration purposes, users can only work", Ui.Messages.Last())
        Assert.Equal(all(0).ProductName, shown)
        ' The count item reads "of N"; with 12 rows it shows "of 12".
        Assert.Equal("of " & all.Count, count)
        Assert.True(addHidden)
    End Sub

    <Fact>
    Public Sub NavigatorMovesTheFieldsThroughTheRows()
        Dim all = Db.Rows()
        Dim form = Ui.OpenForm14()
        Try
            Ui.Run(Sub()
                       form.BindingNavigatorMoveNextItem.PerformClick()
                       Assert.Equal(all(1).ProductName, form.ProductNameTextBox.Text)
                       Assert.Equal(all(1).Supplier, form.SupplierTextBox.Text)
                       form.BindingNavigatorMoveLastItem.PerformClick()
                       Assert.Equal(all(all.Count - 1).ProductName, form.ProductNameTextBox.Text)
                       ' The position item counts from 1, so on the last of 12 rows it shows "12".
                       Assert.Equal(CStr(all.Count), form.BindingNavigatorPositionItem.Text)
                       form.BindingNavigatorMovePreviousItem.PerformClick()
                       Assert.Equal(all(all.Count - 2).ProductName, form.ProductNameTextBox.Text)
                       form.BindingNavigatorMoveFirstItem.PerformClick()
                       ' Checked by ID, which tells the first row apart even from rows with the
                       ' same product name.
                       Assert.Equal(all(0).MSDSID.ToString(), form.MSDSIDTextBox.Text)
                   End Sub)
        Finally
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedFieldToTheDatabase()
        Dim first = Db.Rows()(0)
        Dim form = Ui.OpenForm14()
        Try
            ' The edited text box keeps the focus: Save itself must push its value into the row.
            Ui.Run(Sub()
                       form.FacilityTextBox.Focus()
                       form.FacilityTextBox.Text = "Edited Facility"
                       form.MSDSInfoBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            ' A fresh read from the database passes only if Save wrote the row, not merely changed
            ' the form's copy.
            Assert.Equal("Edited Facility", Db.Rows().Single(Function(r) r.MSDSID = first.MSDSID).Facility)
        Finally
            Ui.Close(form)
            ' Runs even when the assert fails, putting the original Facility back so other tests
            ' see the data unchanged.
            Db.Execute("UPDATE MSDSInfo SET Facility = @p0 WHERE MSDSID = @p1", first.Facility, first.MSDSID)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteAndSaveRemovesTheRowFromTheDatabase()
        ' A row made for this test, so the delete removes nothing that other tests read.
        Db.AddRow("Test Delete Me", Date.Today)
        Dim form = Ui.OpenForm14()
        Try
            Dim id As Integer
            Ui.Run(Sub()
                       ' Find gives the row's index in the binding source, and setting Position
                       ' makes it the current row.
                       form.MSDSInfoBindingSource.Position = form.MSDSInfoBindingSource.Find("ProductName", "Test Delete Me")
                       ' The ID is read before Delete, while the row is still current.
                       id = CInt(form.MSDSIDTextBox.Text)
                       form.BindingNavigatorDeleteItem.PerformClick()
                       form.MSDSInfoBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.DoesNotContain(id, Db.Rows().Select(Function(r) r.MSDSID))
        Finally
            Ui.Close(form)
            ' Removes the row by its name prefix if the test failed before Save.
            Db.RemoveRows("Test Delete Me")
        End Try
    End Sub

    <Fact>
    Public Sub SearchByProductNameKeepsTheMatchingRows()
        ' The expected rows match without regard to case, so typing "AL" must also keep names
        ' holding "al"; Button5 is the product-name search.
        AssertShowsOnly(Function(r) r.ProductName.ToLowerInvariant().Contains("al"), Function(f) f.Button5, Ui.Search("AL"))
    End Sub

    <Fact>
    Public Sub SearchBySupplierKeepsTheMatchingRows()
        ' Rows with no supplier are left out before ToLowerInvariant, which would fail on them;
        ' Button6 is the supplier search.
        AssertShowsOnly(Function(r) Not r.IsSupplierNull() AndAlso r.Supplier.ToLowerInvariant().Contains("keystone"), Function(f) f.Button6, Ui.Search("keystone"))
    End Sub

    <Fact>
    Public Sub SearchForTextThatNothingHoldsGivesNoRowsAndNoError()
        Dim form = Ui.OpenForm14()
        Try
            ' If the count is unchanged afterwards, no message box opened during the search.
            Dim messages As Integer = Ui.Messages.Count
            Ui.Run(Sub() form.Button5.PerformClick(), Ui.Search("no product holds this"))
            ' The search refills the form's table, here with no rows.
            Assert.Empty(form.WHMISTrainingDataSet.MSDSInfo)
            Assert.Equal(messages, Ui.Messages.Count)
        Finally
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ClearSearchShowsAllRowsAgain()
        Dim count As Integer = Db.Rows().Count
        Dim form = Ui.OpenForm14()
        Try
            Ui.Run(Sub() form.Button6.PerformClick(), Ui.Search("Northfield"))
            ' ToolStripButton1 is Clear Search; it reloads every row and then hides itself.
            Ui.Run(Sub() form.ToolStripButton1.PerformClick())
            Assert.Equal(count, form.WHMISTrainingDataSet.MSDSInfo.Count)
            Assert.False(form.ToolStripButton1.Visible)
        Finally
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub SelectingTheFolderShowsTheFolderButtons()
        Dim form = Ui.OpenForm14()
        Try
            ' Button3 opens the folder dialog, and OK there reveals the four folder buttons.
            Ui.SelectFolder(form)
            Assert.True(form.Button1.Visible AndAlso form.Button4.Visible AndAlso form.Button7.Visible AndAlso form.Button8.Visible)
        Finally
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ViewMsdsAsksTheBrowserForTheProductsPdf()
        Dim form = Ui.OpenForm14()
        Try
            ' Set before the dialog opens; the reply presses only OK, so this path stays selected.
            form.FolderBrowserDialog1.SelectedPath = Environment.CurrentDirectory
            Ui.SelectFolder(form)
            ' Folder, backslash, product name and ".pdf": a folder C:\x and a product named
            ' Acetone give C:\x\Acetone.pdf.
            Assert.Equal(form.FolderBrowserDialog1.SelectedPath & "\" & form.ProductNameTextBox.Text & ".pdf", BrowserAddress(Sub() form.Button1.PerformClick()))
        Finally
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub FindSupplierWebPageAsksTheBrowserToSearchForTheSupplier()
        Dim form = Ui.OpenForm14()
        Try
            Ui.SelectFolder(form)
            ' Moves off the first row, so the address must follow the current row.
            Ui.Run(Sub() form.BindingNavigatorMoveLastItem.PerformClick())
            Dim address As String = BrowserAddress(Sub() form.Button7.PerformClick())
            Assert.StartsWith("http://search.msn.com/results.asp?", address)
            ' The supplier and " MSDS" are escaped together: "Test Supplier" ends the address with
            ' "&q=Test%20Supplier%20MSDS".
            Assert.EndsWith("&q=" & Uri.EscapeDataString(form.SupplierTextBox.Text & " MSDS"), address)
        Finally
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ShowOutdatedKeepsTheSheetsPreparedMoreThan1005DaysAgo()
        ' Button4 keeps a sheet when its preparation date plus 1005 days is earlier than now.
        AssertShowsOnly(Function(r) r.PreparationDate.AddDays(1005) < Date.Now, Function(f) f.Button4)
    End Sub

    ' Presses the button (after Select MSDS Folder, which reveals some of them), answering its
    ' dialog, and checks that Form14 then holds exactly the rows that keep holds, with Clear Search.
    Private Shared Sub AssertShowsOnly(ByVal keep As Func(Of WHMISTrainingDataSet.MSDSInfoRow, Boolean), ByVal button As Func(Of Form14, Button), ByVal ParamArray replies() As Action(Of Form))
        Dim expected = Db.Rows().Where(keep).Select(Function(r) r.MSDSID).ToList()
        ' Guards against test data with no matching rows, where an empty result would pass without
        ' testing anything.
        Assert.NotEmpty(expected)
        Dim form = Ui.OpenForm14()
        Try
            ' Some of the buttons under test stay hidden until a folder is selected.
            Ui.SelectFolder(form)
            Ui.Run(Sub() button(form).PerformClick(), replies)
            Assert.Equal(expected, Db.Shown(form.WHMISTrainingDataSet.MSDSInfo).Select(Function(r) r.MSDSID).ToList())
            ' The Clear Search button appears once the rows are narrowed.
            Assert.True(form.ToolStripButton1.Visible)
        Finally
            Ui.Close(form)
        End Try
    End Sub

    ' The address that click asks the browser for: iexplore.exe (stubs/iexplore) writes it to
    ' iexplore.log.
    Private Shared Function BrowserAddress(ByVal click As Action) As String
        Dim log As String = IO.Path.Combine(Environment.CurrentDirectory, "iexplore.log")
        ' Removes a log left by an earlier test, so only this click's address can be read.
        IO.File.Delete(log)
        Ui.Run(click)
        ' The browser is a separate process, so its log is polled for up to 20 seconds.
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Date.Now < deadline
            ' Reads only once the line ends with a newline, so a half-written file is not taken;
            ' Single needs exactly one address.
            If IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).EndsWith(vbLf) Then Return IO.File.ReadAllLines(log).Single()
            Threading.Thread.Sleep(100)
        End While
        Throw New TimeoutException("The browser was not started")
    End Function
End Class
