' Stand-in for the printer (a device): a printed page becomes a PNG image in the working directory.
Namespace Printing

    Friend Module Printer

        Friend Sub PrintPage(ByVal page As Image, ByVal fileName As String)
            page.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
        End Sub
    End Module
End Namespace
