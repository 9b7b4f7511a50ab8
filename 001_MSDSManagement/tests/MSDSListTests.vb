' The jobs of MSDSList, opened from Form14 as a user opens it.
Public Class MSDSListTests

    ' Opens Form14, then MSDSList through Select MSDS Folder and View List, runs check on the list
    ' and closes both.
    Private Shared Sub WithList(ByVal check As Action(Of MSDSList))
        Dim form = Ui.OpenForm14()
        Dim list As MSDSList = Nothing
        Try
            ' Button8, View List, stays hidden until a folder is selected.
            Ui.SelectFolder(form)
            Ui.Run(Sub()
                       form.Button8.PerformClick()
                       ' Single fails unless exactly one list window opened.
                       list = Application.OpenForms.OfType(Of MSDSList)().Single()
                       ' Lets the window reach the screen, as the user sees it before pressing a button.
                       For i As Integer = 1 To 20
                           Application.DoEvents()
                           Threading.Thread.Sleep(25)
                       Next
                   End Sub)
            ' check runs on the test thread; anything that clicks the list's buttons goes back
            ' through Ui.Run.
            check(list)
        Finally
            ' list stays Nothing when opening failed, and then only Form14 is closed.
            If list IsNot Nothing Then Ui.Close(list)
            Ui.Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ViewListShowsEveryRowInNineColumns()
        Dim count As Integer = Db.Rows().Count
        WithList(Sub(list)
                     Assert.Equal(count, list.DataGridView1.Rows.Count)
                     ' Nine columns, matching the nine headers that the export writes.
                     Assert.Equal(9, list.DataGridView1.Columns.Count)
                 End Sub)
    End Sub

    <Fact>
    Public Sub PrintSendsTheListsImageToThePrinter()
        Dim page As String = IO.Path.Combine(Environment.CurrentDirectory, "document.png")
        ' Removes the page from an earlier run, so only this print can pass.
        IO.File.Delete(page)
        WithList(Sub(list)
                     Ui.Run(Sub()
                                list.Refresh()
                                list.Button1.PerformClick()
                            End Sub)
                     Using image As New Drawing.Bitmap(page)
                         ' The page is as large as the client area it was copied from.
                         Assert.Equal(list.ClientSize, image.Size)
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub ExportToExcelHandsOverTheHeadersAndEveryRow()
        Dim book As String = IO.Path.Combine(Environment.CurrentDirectory, "Book1.csv")
        IO.File.Delete(book)
        WithList(Sub(list)
                     Ui.Run(Sub() list.Button2.PerformClick())
                     Dim lines = IO.File.ReadAllLines(book)
                     Assert.Equal("MSDS ID,Product Name,Company Part #,Supplier,Supplier Part #,Date Entered,MSDS Preparation Date,Facility,Active", lines(0))
                     ' One header line plus one line per grid row.
                     Assert.Equal(list.DataGridView1.Rows.Count + 1, lines.Length)
                     For i As Integer = 0 To list.DataGridView1.Rows.Count - 1
                         ' Only the first two fields, ID and product name, are compared on each
                         ' line.
                         Assert.StartsWith(list.DataGridView1.Item(0, i).Value.ToString() & "," & list.DataGridView1.Item(1, i).Value.ToString() & ",", lines(i + 1))
                     Next
                 End Sub)
    End Sub
End Class
