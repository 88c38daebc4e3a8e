' Stand-in for MigraDoc.Rendering.Printing.MigraDocPrintDocument, MigraDoc's PrintDocument that
' draws the laid-out pages on the printer, which MigraDocCore does not ship (PdfSharpCore cannot draw
' on a System.Drawing surface). Printers are devices: this plain stand-in prints, for each page, a
' sheet naming the page, and when no printer is installed (as here) Print sends nothing instead of
' failing.
Imports System.Drawing
Imports System.Drawing.Printing
Imports MigraDocCore.Rendering

Namespace Global.MigraDoc.Rendering.Printing

    Public Class MigraDocPrintDocument
        Inherits PrintDocument

        ''' <summary>
        ''' The prepared renderer whose pages are printed.
        ''' </summary>
        Public Property Renderer As DocumentRenderer
        ''' <summary>
        ''' When above 0, only this page (1-based) is printed; otherwise all pages.
        ''' </summary>
        Public Property SelectedPage As Integer

        Private pag As Integer
        Private ultima As Integer

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Prints through the chosen printer; without a valid printer nothing is sent.
        ''' </summary>
        Public Shadows Sub Print()
            If Not PrinterSettings.IsValid Then Exit Sub
            MyBase.Print()
        End Sub

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            If SelectedPage > 0 Then
                pag = SelectedPage
                ultima = SelectedPage
            Else
                pag = 1
                ultima = Renderer.FormattedDocument.PageCount
            End If
        End Sub

        ''' <summary>
        ''' Draws "Pagina n di N" at the top left of the printable area.
        ''' </summary>
        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Using f As New Font("Arial", 10)
                e.Graphics.DrawString("Pagina " & pag & " di " & Renderer.FormattedDocument.PageCount, f, Brushes.Black, e.MarginBounds.Location)
            End Using
            pag += 1
            e.HasMorePages = pag <= ultima
        End Sub
    End Class

End Namespace
