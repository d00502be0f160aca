' Prints one image as a single page. Fenvira_PrintImage stores the image in a field, lets the user
' pick a printer in a PrintDialog, and prints a new PrintDocument whose PrintPage handler draws
' the stored image. The two methods share the field and the dialog, so the handler draws the image
' from the latest call. The two properties read the default printer name and the list of installed
' printers.
Imports System.ComponentModel
Imports System.Windows.Forms.DialogResult
Imports System.Drawing.Printing

Public Class Fenvira_Printer
    '// Includes Basic Printing
    Inherits Component
    Private m_Image As Image
    Dim pDiag As New PrintDialog

    Public ReadOnly Property Fenvira_DefaultPrinter() As String
        Get
            Dim DefaultSettings As New PageSettings
            Return DefaultSettings.PrinterSettings.PrinterName
        End Get
    End Property


    Public ReadOnly Property Fenvira_Printers() As PrinterSettings.StringCollection
        Get
            Dim DefaultSettings As New PageSettings
            Return PrinterSettings.InstalledPrinters
        End Get
    End Property


    Public Function Fenvira_PrintImage(ByVal TheImageToPrint As Image) As Boolean
        m_Image = TheImageToPrint
        Dim NewPrintDocument As New PrintDocument
        AddHandler NewPrintDocument.PrintPage, AddressOf pd_PrintPage
        pDiag.Document = NewPrintDocument
        If TheImageToPrint.Width > TheImageToPrint.Height Then
            '// We don't Have a Landscape Settings in Dialogue, so Just Set It Here
            pDiag.Document.DefaultPageSettings.Landscape = True
        End If
        If pDiag.ShowDialog = OK Then
            Try
                NewPrintDocument.Print()
            Catch ex As Exception
                Return False
            End Try
        End If
        ' True is also returned when the user cancels the dialog; only an exception while printing
        ' gives False.
        Return True
    End Function

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ev.PageSettings.PrinterSettings = pDiag.PrinterSettings
        ' Stretches the image to fill the area inside the margins, so its aspect ratio is not kept.
        ev.Graphics.DrawImage(m_Image, ev.MarginBounds)
        ev.Graphics.RotateTransform(90)
        ev.HasMorePages = False
    End Sub
End Class
