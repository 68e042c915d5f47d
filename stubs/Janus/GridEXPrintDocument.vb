' Stand-in for the commercial grid print document (Janus.Windows.GridEX.GridEXPrintDocument): prints
' the visible columns and the rows of its grid as a table, with a centred header and footer; the page
' orientation comes from DefaultPageSettings.
Imports System.Drawing.Printing

Namespace Janus.Windows.GridEX
    Public Class GridEXPrintDocument
        Inherits PrintDocument
        Private prossima As Integer
        Public Property GridEX As GridEX
        Public Property PrintCellBackground As Boolean
        Public Property PageHeaderCenter As String = ""
        Public Property PageFooterCenter As String = ""

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            prossima = 0
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim g As Graphics = e.Graphics
            ' Drawn in points: Mono's print surface places text in points whatever the page unit.
            g.PageUnit = GraphicsUnit.Point
            Dim m As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
            Dim centro As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Using f As New Font(GridEX.Font.FontFamily, 8), fg As New Font(GridEX.Font.FontFamily, 8, FontStyle.Bold)
                Dim hr As Single = f.GetHeight(g) + 4
                g.DrawString(PageHeaderCenter, fg, Brushes.Black, New RectangleF(m.Left, m.Top - hr * 2, m.Width, hr * 2), centro)
                g.DrawString(PageFooterCenter, f, Brushes.Black, New RectangleF(m.Left, m.Bottom, m.Width, hr * 2), centro)
                Dim colonne As New List(Of GridEXColumn)
                Dim totale As Single = 0
                For Each c As GridEXColumn In GridEX.RootTable.Columns
                    If c.Visible Then colonne.Add(c) : totale += c.colonna.FillWeight
                Next
                Dim y As Single = m.Top
                Dim x As Single = m.Left
                For Each c As GridEXColumn In colonne
                    Dim w As Single = m.Width * c.colonna.FillWeight / totale
                    g.DrawRectangle(Pens.Black, x, y, w, hr * 3)
                    g.DrawString(c.Caption, fg, Brushes.Black, New RectangleF(x + 2, y, w - 4, hr * 3), centro)
                    x += w
                Next
                y += hr * 3
                Do While prossima < GridEX.RowCount AndAlso y + hr <= m.Bottom
                    x = m.Left
                    For Each c As GridEXColumn In colonne
                        Dim w As Single = m.Width * c.colonna.FillWeight / totale
                        Dim sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter,
                            .Alignment = If(c.TextAlignment = TextAlignment.Far, StringAlignment.Far, If(c.TextAlignment = TextAlignment.Center, StringAlignment.Center, StringAlignment.Near))}
                        g.DrawRectangle(Pens.Black, x, y, w, hr)
                        g.DrawString(GridEX.Testo(prossima, c.Index), f, Brushes.Black, New RectangleF(x + 2, y, w - 4, hr), sf)
                        x += w
                    Next
                    y += hr
                    prossima += 1
                Loop
            End Using
            e.HasMorePages = prossima < GridEX.RowCount
        End Sub
    End Class
End Namespace
