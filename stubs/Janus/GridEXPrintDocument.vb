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
            ' Mono's printer surface places text in points whatever the page unit, so there the page is drawn in
            ' points; the preview's picture keeps the default unit, hundredths of an inch.
            Dim k As Single = 1
            If TypeOf PrintController Is StandardPrintController Then g.PageUnit = GraphicsUnit.Point : k = 0.72F
            Dim m As New RectangleF(e.MarginBounds.X * k, e.MarginBounds.Y * k, e.MarginBounds.Width * k, e.MarginBounds.Height * k)
            Dim centro As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Using f As New Font(GridEX.Font.FontFamily, 8), fg As New Font(GridEX.Font.FontFamily, 8, FontStyle.Bold)
                Dim hr As Single = f.GetHeight(g) + 4
                g.DrawString(PageHeaderCenter, fg, Brushes.Black, New RectangleF(m.Left, m.Top - hr * 2, m.Width, hr * 2), centro)
                g.DrawString(PageFooterCenter, f, Brushes.Black, New RectangleF(m.Left, m.Bottom, m.Width, hr * 2), centro)
                Dim colonne As New List(Of GridEXColumn)
                Dim larghezze As New List(Of Single)
                Dim totale As Single = 0
                For Each c As GridEXColumn In GridEX.RootTable.Columns
                    If c.Visible Then
                        ' Each column is wide enough for its caption's longest word and for its cells, as on screen.
                        Dim minima As Single = c.Caption.Split(" "c).Max(Function(p) g.MeasureString(p, fg).Width)
                        For r As Integer = 0 To GridEX.RowCount - 1
                            minima = Math.Max(minima, g.MeasureString(GridEX.Testo(r, c.Index), f).Width)
                        Next
                        colonne.Add(c) : larghezze.Add(minima + 4) : totale += c.colonna.FillWeight
                    End If
                Next
                ' The rest of the page goes to the columns by their layout weights.
                Dim resto As Single = m.Width - larghezze.Sum()
                For i As Integer = 0 To colonne.Count - 1
                    larghezze(i) = If(resto >= 0, larghezze(i) + resto * colonne(i).colonna.FillWeight / totale, larghezze(i) * m.Width / (m.Width - resto))
                Next
                Dim y As Single = m.Top
                Dim x As Single = m.Left
                For Each c As GridEXColumn In colonne
                    Dim w As Single = larghezze(colonne.IndexOf(c))
                    g.DrawRectangle(Pens.Black, x, y, w, hr * 3)
                    g.DrawString(c.Caption, fg, Brushes.Black, New RectangleF(x + 2, y, w - 4, hr * 3), centro)
                    x += w
                Next
                y += hr * 3
                Do While prossima < GridEX.RowCount AndAlso y + hr <= m.Bottom
                    x = m.Left
                    For Each c As GridEXColumn In colonne
                        Dim w As Single = larghezze(colonne.IndexOf(c))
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
