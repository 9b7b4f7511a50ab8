''' <summary>
''' Lets the user browse, filter and save records of the MSDSInfo table, and open a product's PDF
''' sheet or a web search for its supplier. The data adapter loads the table on Load, and the filter
''' handlers replace its rows with query results. ToolStripButton1 reloads the full table and hides
''' itself until the next filter. Folder-dependent buttons appear only after the folder dialog
''' returns OK, because the PDF path is built from the dialog's SelectedPath.
''' </summary>
Public Class Form14


    Private Sub MSDSInfoBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSDSInfoBindingNavigatorSaveItem.Click
        ' Validate first so the control being edited pushes its value into the row. The
        ' date-entered picker only updates on validation, so without this the last change would
        ' not be saved. ValidateChildren, because Mono's Validate does nothing.
        Me.ValidateChildren()
        ' EndEdit commits the current row's pending edits into the dataset table, so that Update
        ' sees them and writes the added, changed and deleted rows back through the adapter.
        Me.MSDSInfoBindingSource.EndEdit()
        Me.MSDSInfoTableAdapter.Update(Me.WHMISTrainingDataSet.MSDSInfo)

    End Sub

    Private Sub Form14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The table starts with every row. The filter handlers later overwrite it, and
        ' ToolStripButton1 repeats this same Fill to undo a filter.
        Me.MSDSInfoTableAdapter.Fill(Me.WHMISTrainingDataSet.MSDSInfo)
        MessageBox.Show("To View Material Safety Data Sheets, click the" & vbCrLf & "[Select MSDS Folder] button to browse to the" & vbCrLf & "location of your files" & vbCrLf & vbCrLf & "The full version of this program will allow" & vbCrLf & "users to add to the MSDS database" & vbCrLf & "For demonstration purposes, users can only work" & vbCrLf & "with the MSDS's supplied with this demo")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The path is the chosen folder plus the bound product name, so a folder "C:\MSDS" and
        ' product "Acetone" give "C:\MSDS\Acetone.pdf". A sheet is found only if its file is named
        ' exactly after the product.
        Dim pdfPath As String = FolderBrowserDialog1.SelectedPath & "\" & Me.ProductNameTextBox.Text & ".pdf"
        ' Embedded quotes are stripped and the whole path is then wrapped in quotes, so a path
        ' with spaces reaches the started program as a single argument.
        System.Diagnostics.Process.Start("iexplore.exe", """" & pdfPath.Replace("""", "") & """")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.FolderBrowserDialog1.Description = "Select a folder, or create a new one to store MSDS"
        ' Cancel picks no folder, so the folder buttons stay hidden.
        If Me.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The widened button and the revealed buttons mark that SelectedPath now holds a folder
        ' for the PDF path.
        Me.Button3.Width = 149
        Button8.Visible = True
        Button1.Visible = True
        Button7.Visible = True
        Button4.Visible = True

    End Sub

    Private Sub FillByOverdueToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillByOverdueToolStripButton.Click
        Try
            ' FillByOverdue replaces the table's rows with the adapter's overdue query. A failing
            ' query shows its message instead of ending the handler.
            Me.MSDSInfoTableAdapter.FillByOverdue(Me.WHMISTrainingDataSet.MSDSInfo)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Me.MSDSInfoTableAdapter.FillByOverdue(Me.WHMISTrainingDataSet.MSDSInfo)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        ' The reset button is shown after the query, even if it failed, so the user can always
        ' return to the full list.
        Me.ToolStripButton1.Visible = True
    End Sub

    Private Sub FillByProductNameToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillByProductNameToolStripButton.Click
        Try
            Me.MSDSInfoTableAdapter.FillByProductName(Me.WHMISTrainingDataSet.MSDSInfo, ProductParameterNameToolStripTextBox.Text)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' ShowDialog blocks until Dialog3 closes, so the search text is read only after the user
        ' has finished typing it; Cancel runs no search.
        If Dialog3.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dialog3.TextBox1.Focus()
        ' The search text is stored in the toolstrip box because FillByProductNameToolStripButton
        ' reads its parameter from there when PerformClick reruns the query.
        Me.ProductParameterNameToolStripTextBox.Text = Dialog3.TextBox1.Text
        Try
            Me.MSDSInfoTableAdapter.FillByProductName(Me.WHMISTrainingDataSet.MSDSInfo, Me.ProductParameterNameToolStripTextBox.Text)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        Me.ToolStripButton1.Visible = True
        Me.FillByProductNameToolStripButton.PerformClick()

    End Sub

    Private Sub FillByCompanyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillByCompanyToolStripButton.Click
        Try
            Me.MSDSInfoTableAdapter.FillByCompany(Me.WHMISTrainingDataSet.MSDSInfo, CompanyParameterNameToolStripTextBox1.Text)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The reset button is shown before the dialog, so it stays visible even when the dialog is
        ' cancelled, unlike in Button5.
        Me.ToolStripButton1.Visible = True
        If Dialog3.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dialog3.TextBox1.Focus()

        ' The company filter text goes into the toolstrip box read by
        ' FillByCompanyToolStripButton, which PerformClick below runs again.
        Me.CompanyParameterNameToolStripTextBox1.Text = Dialog3.TextBox1.Text
        Try
            Me.MSDSInfoTableAdapter.FillByCompany(Me.WHMISTrainingDataSet.MSDSInfo, Me.CompanyParameterNameToolStripTextBox1.Text)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        Me.FillByCompanyToolStripButton.PerformClick()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reloading every row discards the current filter. The button then hides itself until a
        ' filter shows it again.
        Me.MSDSInfoTableAdapter.Fill(Me.WHMISTrainingDataSet.MSDSInfo)
        Me.ToolStripButton1.Visible = False


    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' EscapeDataString keeps spaces and symbols from breaking the query string, so a supplier
        ' "A&B" becomes "A%26B%20MSDS".
        System.Diagnostics.Process.Start("iexplore.exe", "http://search.msn.com/results.asp?FORM=sCPN&RS=CHECKED&un=doc&v=1&q=" & Uri.EscapeDataString(SupplierTextBox.Text & " MSDS"))
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Show opens the list without blocking, so this form stays usable while the list is open.
        MSDSList.Show()
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' This handler only shows a message and adds no row itself.
        MessageBox.Show("the full program will allow addition of items")
    End Sub
End Class
