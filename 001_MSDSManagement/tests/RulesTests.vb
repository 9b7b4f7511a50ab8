' The rules that Form14's jobs rest on: the 1005-day rule, the concurrency check on Save, and a
' failed statement's message.
Public Class RulesTests

    <Fact>
    Public Sub OutdatedMeansPreparedAtLeast1005DaysAgo()
        ' The pair straddles the 1005-day boundary; at midnight Today minus 1005 plus 1005 days
        ' gives today's midnight, which is earlier than now.
        Db.AddRow("Test Prepared 1005 days ago", Date.Today.AddDays(-1005))
        Db.AddRow("Test Prepared 1004 days ago", Date.Today.AddDays(-1004))
        Dim form = Ui.OpenForm14()
        Try
            Ui.SelectFolder(form)
            Ui.Run(Sub() form.Button4.PerformClick())
            Dim names = Db.Shown(form.WHMISTrainingDataSet.MSDSInfo).Select(Function(r) r.ProductName).ToList()
            Assert.Contains("Test Prepared 1005 days ago", names)
            Assert.DoesNotContain("Test Prepared 1004 days ago", names)
        Finally
            Ui.Close(form)
            ' One prefix removes both rows.
            Db.RemoveRows("Test Prepared")
        End Try
    End Sub

    <Fact>
    Public Sub SaveFailsWhenTheRowChangedUnderneath()
        Db.AddRow("Test Changed Underneath", Date.Today)
        Dim form = Ui.OpenForm14()
        Try
            ' Makes the new row current, so the text box edits it.
            Ui.Run(Sub() form.MSDSInfoBindingSource.Position = form.MSDSInfoBindingSource.Find("ProductName", "Test Changed Underneath"))
            ' Changes the row in the database after the form has loaded it, so the form's original
            ' values no longer match.
            Db.Execute("UPDATE MSDSInfo SET Facility = 'Changed by someone else' WHERE ProductName = 'Test Changed Underneath'")
            Ui.Run(Sub()
                       form.FacilityTextBox.Text = "Changed in the form"
                       ' Save lets DBConcurrencyException escape the click, and the assert catches
                       ' it on the UI thread.
                       Assert.Throws(Of DBConcurrencyException)(Sub() form.MSDSInfoBindingNavigatorSaveItem.PerformClick())
                   End Sub)
            ' The other writer's value survives the failed Save.
            Assert.Equal("Changed by someone else", Db.Row("Test Changed Underneath").Facility)
        Finally
            Ui.Close(form)
            Db.RemoveRows("Test Changed Underneath")
        End Try
    End Sub

    <Fact>
    Public Sub AFailedSearchShowsTheDatabaseMessage()
        Dim form = Ui.OpenForm14()
        Ui.SelectFolder(form)
        ' The stand-in runs the SQL on SQLite, whose ALTER TABLE takes the table out of reach.
        Db.Execute("ALTER TABLE MSDSInfo RENAME TO MSDSInfoAway")
        Try
            ' The Ok reply answers the error box and records its text.
            Ui.Run(Sub() form.Button4.PerformClick(), AddressOf Ui.Ok)
            Assert.Contains("no such table: MSDSInfo", Ui.Messages.Last())
        Finally
            ' Restores the table's name even when the assert fails, so later tests find it.
            Db.Execute("ALTER TABLE MSDSInfoAway RENAME TO MSDSInfo")
            Ui.Close(form)
        End Try
    End Sub
End Class
