''' <summary>
''' Mai mostrata: lstvLista tiene i file delle pagine create (testo) con il loro numero d'ordine
''' (prima sottovoce), da cui StampaDefinitivamente compone il PDF.
''' </summary>
Public Class frmLista

    ''' <summary>Mette le voci nell'ordine delle pagine, secondo il numero d'ordine.</summary>
    Public Sub OrdinaLista()
        Dim Voci() As ListViewItem = lstvLista.Items.Cast(Of ListViewItem).OrderBy(Function(V) Val(V.SubItems(1).Text)).ToArray()
        lstvLista.Items.Clear()
        lstvLista.Items.AddRange(Voci)
    End Sub

End Class
