' Stand-in for Microsoft Excel (a host program) and its interop assembly: only the members that
' MSDSList.Button2_Click calls. A sheet keeps its cell values and the formats set on its ranges.
' When the program hands Excel to the user (UserControl = True), each workbook's first sheet is
' written as BookN.csv in the working directory, standing for Excel's window.

Public Class Application
    Private _userControl As Boolean

    ''' <summary>
    ''' Only stored in this stub; Excel shows or hides its window when this is set.
    ''' </summary>
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New Workbooks

    Public Property UserControl As Boolean
        Get
            Return _userControl
        End Get
        Set(ByVal value As Boolean)
            _userControl = value
            If value Then
                For i As Integer = 0 To Workbooks.Items.Count - 1
                    IO.File.WriteAllText("Book" & (i + 1) & ".csv", Workbooks.Items(i).Sheet.ToCsv())
                Next
            End If
        End Set
    End Property
End Class

Public Class Workbooks
    Friend ReadOnly Items As New List(Of Workbook)

    ''' <summary>
    ''' Template is ignored, and the workbook is always empty, unlike Excel, which bases the new
    ''' workbook on the template it is given.
    ''' </summary>
    Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
        Dim book As New Workbook
        Items.Add(book)
        Return book
    End Function
End Class

Public Class Workbook
    Friend ReadOnly Sheet As New Worksheet

    Public ReadOnly Property ActiveSheet As Object
        Get
            Return Sheet
        End Get
    End Property
End Class

Public Class Worksheet
    Friend Const MaxRows As Integer = 1048576
    Friend Const MaxColumns As Integer = 16384
    Friend ReadOnly Values As New Dictionary(Of Long, Object)
    Friend ReadOnly Formats As New List(Of Tuple(Of Range, String, Object))

    ''' <summary>
    ''' Cell2 is ignored, so only Cell1's address counts, unlike Excel, where Range(Cell1, Cell2)
    ''' spans from one cell to the other.
    ''' </summary>
    Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        Get
            Return Excel.Range.FromAddress(Me, CStr(Cell1))
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return New Range(Me, 1, 1, MaxRows, MaxColumns, True)
        End Get
    End Property

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, MaxRows, MaxColumns, False)
        End Get
    End Property

    Friend Shared Function Key(ByVal row As Integer, ByVal column As Integer) As Long
        Return CLng(row) * MaxColumns + column - 1
    End Function

    Friend Function ToCsv() As String
        Dim lastRow As Integer = 0
        Dim lastColumn As Integer = 0
        For Each k As Long In Values.Keys
            lastRow = Math.Max(lastRow, CInt(k \ MaxColumns))
            lastColumn = Math.Max(lastColumn, CInt(k Mod MaxColumns) + 1)
        Next
        Dim csv As New Text.StringBuilder
        For r As Integer = 1 To lastRow
            Dim fields As New List(Of String)
            For c As Integer = 1 To lastColumn
                Dim value As Object = Nothing
                Values.TryGetValue(Key(r, c), value)
                Dim text As String = If(value Is Nothing, "", CStr(value))
                If text.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                    text = """" & text.Replace("""", """""") & """"
                End If
                fields.Add(text)
            Next
            csv.Append(String.Join(",", fields)).Append(ControlChars.CrLf)
        Next
        Return csv.ToString()
    End Function
End Class

Public Class Range
    Private ReadOnly Sheet As Worksheet
    Private ReadOnly Row1, Column1, Row2, Column2 As Integer
    Private ReadOnly IsColumns As Boolean

    Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal column1 As Integer, ByVal row2 As Integer, ByVal column2 As Integer, ByVal isColumns As Boolean)
        Me.Sheet = sheet
        Me.Row1 = row1
        Me.Column1 = column1
        Me.Row2 = row2
        Me.Column2 = column2
        Me.IsColumns = isColumns
    End Sub

    ' An address such as "A1:I1", "F:G" or "B"; a part without a row number takes whole columns.
    Friend Shared Function FromAddress(ByVal sheet As Worksheet, ByVal address As String) As Range
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(address.ToUpperInvariant(), "^([A-Z]+)(\d*)(?::([A-Z]+)(\d*))?$")
        If Not m.Success Then Throw New ArgumentException("Bad range address: " & address)
        Dim column1 As Integer = ColumnNumber(m.Groups(1).Value)
        Dim row1 As Integer = If(m.Groups(2).Value = "", 1, CInt(m.Groups(2).Value))
        Dim column2 As Integer = If(m.Groups(3).Success, ColumnNumber(m.Groups(3).Value), column1)
        Dim row2 As Integer = If(m.Groups(3).Success, If(m.Groups(4).Value = "", Worksheet.MaxRows, CInt(m.Groups(4).Value)),
                                 If(m.Groups(2).Value = "", Worksheet.MaxRows, row1))
        Return New Range(sheet, row1, column1, row2, column2, False)
    End Function

    Private Shared Function ColumnNumber(ByVal letters As String) As Integer
        Dim n As Integer = 0
        For Each ch As Char In letters
            n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
        Next
        Return n
    End Function

    ' Columns("A:I") or Columns("B") give whole columns; a single number counts across the range's
    ' rows, so Cells(2) is B1; two numbers are row and column within the range.
    Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
        Get
            If ColumnIndex IsNot Nothing Then
                Return Cell(Row1 + CInt(RowIndex) - 1, Column1 + CInt(ColumnIndex) - 1)
            End If
            If TypeOf RowIndex Is String Then
                Return FromAddress(Sheet, CStr(RowIndex))
            End If
            Dim index As Integer = CInt(RowIndex) - 1
            If IsColumns Then
                Return New Range(Sheet, 1, Column1 + index, Worksheet.MaxRows, Column1 + index, False)
            End If
            Dim width As Integer = Column2 - Column1 + 1
            Return Cell(Row1 + index \ width, Column1 + index Mod width)
        End Get
    End Property

    Private Function Cell(ByVal row As Integer, ByVal column As Integer) As Range
        Return New Range(Sheet, row, column, row, column, False)
    End Function

    Public Property Value As Object
        Get
            ' Returns only the first cell's value, unlike Excel, which gives a two-dimensional
            ' array for a range of several cells.
            Dim v As Object = Nothing
            Sheet.Values.TryGetValue(Worksheet.Key(Row1, Column1), v)
            Return v
        End Get
        Set(ByVal v As Object)
            For r As Integer = Row1 To Row2
                For c As Integer = Column1 To Column2
                    Sheet.Values(Worksheet.Key(r, c)) = v
                Next
            Next
        End Set
    End Property

    Public ReadOnly Property Interior As Interior
        Get
            Return New Interior(Me)
        End Get
    End Property

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    Public Property WrapText As Object
        Get
            Return GetFormat("WrapText")
        End Get
        Set(ByVal v As Object)
            SetFormat("WrapText", v)
        End Set
    End Property

    Public Property ColumnWidth As Object
        Get
            Return GetFormat("ColumnWidth")
        End Get
        Set(ByVal v As Object)
            SetFormat("ColumnWidth", v)
        End Set
    End Property

    Public Property NumberFormat As Object
        Get
            Return GetFormat("NumberFormat")
        End Get
        Set(ByVal v As Object)
            SetFormat("NumberFormat", v)
        End Set
    End Property

    Friend Sub SetFormat(ByVal name As String, ByVal v As Object)
        Sheet.Formats.Add(Tuple.Create(Me, name, v))
    End Sub

    ' The format last set on a range that holds this range's first cell.
    Friend Function GetFormat(ByVal name As String) As Object
        For i As Integer = Sheet.Formats.Count - 1 To 0 Step -1
            Dim f As Tuple(Of Range, String, Object) = Sheet.Formats(i)
            If f.Item2 = name AndAlso f.Item1.Row1 <= Row1 AndAlso Row1 <= f.Item1.Row2 AndAlso
               f.Item1.Column1 <= Column1 AndAlso Column1 <= f.Item1.Column2 Then
                Return f.Item3
            End If
        Next
        Return Nothing
    End Function
End Class

Public Class Interior
    Private ReadOnly Owner As Range

    Friend Sub New(ByVal owner As Range)
        Me.Owner = owner
    End Sub

    Public Property ColorIndex As Object
        Get
            Return Owner.GetFormat("ColorIndex")
        End Get
        Set(ByVal v As Object)
            Owner.SetFormat("ColorIndex", v)
        End Set
    End Property
End Class

Public Class Font
    Private ReadOnly Owner As Range

    Friend Sub New(ByVal owner As Range)
        Me.Owner = owner
    End Sub

    Public Property Bold As Object
        Get
            Return Owner.GetFormat("Bold")
        End Get
        Set(ByVal v As Object)
            Owner.SetFormat("Bold", v)
        End Set
    End Property
End Class
