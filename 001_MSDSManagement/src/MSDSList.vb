''' <summary>
''' Shows the MSDSInfo records in a grid, and lets the user print the form or copy the grid into a
''' new Excel sheet. The export writes a fixed nine-label header, then one sheet row per grid row.
''' </summary>
Public Class MSDSList

    Private Sub MSDSList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill runs on load so the grid, which the export reads from, already holds the MSDSInfo
        ' rows.
        MSDSInfoTableAdapter.Fill(WHMISTrainingDataSet.MSDSInfo)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PrintForm1.Print()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ColI As Integer
        Dim RowI As Integer

        'Start a New Workbook and Set up Column Widths and Header
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        oExcel.Visible = True
        oBooks = oExcel.Workbooks.Add
        oSheet = oBooks.ActiveSheet()

        ' A1:I1 is the header row, nine cells for the nine labels below.
        oSheet.Range("A1:I1").Interior.ColorIndex = 37
        oSheet.Columns("A:I").WrapText = True
        oSheet.Columns("B").ColumnWidth = 35
        oSheet.Columns("C").ColumnWidth = 15
        oSheet.Columns("D").ColumnWidth = 35
        oSheet.Columns("E").ColumnWidth = 15
        oSheet.Columns("F").ColumnWidth = 15
        oSheet.Columns("G").ColumnWidth = 15
        oSheet.Columns("H").ColumnWidth = 15
        oSheet.Columns("I").ColumnWidth = 15
        ' F and G are the Date Entered and MSDS Preparation Date columns.
        oSheet.Range("F:G").NumberFormat = "dd-mmm-yy"
        For ColI = 0 To DataGridView1.Columns.Count - 1
            ' A single index counts across row 1, so Cells(1) to Cells(9) are A1 to I1; only the
            ' bolding depends on ColI.
            oSheet.Cells(1).value = "MSDS ID"
            oSheet.Cells(2).value = "Product Name"
            oSheet.Cells(3).value = "Company Part #"
            oSheet.Cells(4).value = "Supplier"
            oSheet.Cells(5).value = "Supplier Part #"
            oSheet.Cells(6).value = "Date Entered"
            oSheet.Cells(7).value = "MSDS Preparation Date"
            oSheet.Cells(8).value = "Facility"
            oSheet.Cells(9).value = "Active"
            oSheet.Cells(1, ColI + 1).font.bold = True
        Next

        'iterate through all rows
        For RowI = 0 To DataGridView1.Rows.Count - 1
            For ColI = 0 To DataGridView1.Columns.Count - 1
                ' Sheet row RowI + 2 keeps row 1 for headers, so grid cell (0, 0) lands in A2.
                oSheet.Cells(RowI + 2, ColI + 1).value = DataGridView1.Item(ColI, RowI).Value.ToString()
            Next
        Next
        oExcel.Visible = True
        ' UserControl leaves Excel open for the user after this handler returns.
        oExcel.UserControl = True

    End Sub
End Class
