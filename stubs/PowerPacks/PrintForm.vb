' Stand-in for Visual Basic Power Packs' PrintForm, which cannot be had here: only the members that
' MSDSList sets and calls. Print does PrintForm's own work, drawing the form's client area as the
' user sees it, and hands that page to the printer stand-in (Printer.vb).
Namespace Printing

    Public Class PrintForm
        Inherits System.ComponentModel.Component

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property DocumentName As String
        Public Property Form As Form
        Public Property PrintAction As System.Drawing.Printing.PrintAction
        Public Property PrinterSettings As System.Drawing.Printing.PrinterSettings
        Public Property PrintFileName As String

        Public Sub Print()
            Dim area As Rectangle = Form.ClientRectangle
            Using page As New Bitmap(area.Width, area.Height)
                Using g As Graphics = Graphics.FromImage(page)
                    g.CopyFromScreen(Form.PointToScreen(Point.Empty), Point.Empty, area.Size)
                End Using
                Printer.PrintPage(page, If(PrintFileName, DocumentName & ".png"))
            End Using
        End Sub
    End Class
End Namespace
