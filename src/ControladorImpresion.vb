Imports System.Drawing.Printing

''' <summary>
''' Prints each page in points scaled to hundredths of an inch, the unit the pages are drawn in.
''' Mono draws a page for the printer through PostScript (libgdiplus), which clips away the text laid
''' out in a rectangle while the page unit is Display; in points the text stays where it is drawn.
''' The scale is a transform, set anew on each page: the PostScript leaves PageScale out.
''' </summary>
Public Class ControladorImpresion
    Inherits StandardPrintController

    Public Overrides Function OnStartPage(document As PrintDocument, e As PrintPageEventArgs) As Graphics
        Dim grafico = MyBase.OnStartPage(document, e)
        grafico.PageUnit = GraphicsUnit.Point
        grafico.Transform = New Drawing2D.Matrix(0.72F, 0F, 0F, 0.72F, 0F, 0F)
        Return grafico
    End Function
End Class
