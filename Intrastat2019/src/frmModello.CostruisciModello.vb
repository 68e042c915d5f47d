' Sets up the form for one of two declaration types: the argument is stored in TipoModello, "C"
' selects INTRA-1 captions for the window, five tab pages and four section frames, any other value
' selects INTRA-2 captions, and CreaColonne then runs.
Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    Public Sub CostruisciModello(ByVal Tipo_c1_a2 As String)

        'INTRA1 - Cessioni
        TipoModello = Tipo_c1_a2

        ' Only the exact value "C" picks the INTRA-1 layout; "A", an empty string or anything else
        ' falls to the INTRA-2 branch.
        If TipoModello = "C" Then
            Me.Text = "Modello INTRA-1 Anno 2019"
            ' Only this branch sets the tab control's TabIndex.
            tabModello.TabIndex = 0
            tabModello.TabPages(0).Text = "Mod. INTRA-1"
            tabModello.TabPages(1).Text = "Mod. INTRA-1 Bis"
            grpBis.Text = "Sezione 1. Cessioni di beni registrate nel periodo"
            tabModello.TabPages(2).Text = "Mod. INTRA-1 Ter"
            grpTer.Text = "Sezione 2. Rettifiche alle cessioni di beni relative a periodi precedenti"
            tabModello.TabPages(3).Text = "Mod. INTRA-1 Quater"
            grpQuater.Text = "Sezione 3. Servizi resi registrati nel periodo"
            tabModello.TabPages(4).Text = "Mod. INTRA-1 Quinquies"
            grpQuinquies.Text = "Sezione 4. Rettifiche ai servizi resi indicati in sezioni 3 di periodi precedenti"
        Else
            Me.Text = "Modello INTRA-2 Anno 2019"
            tabModello.TabPages(0).Text = "Mod. INTRA-2"
            tabModello.TabPages(1).Text = "Mod. INTRA-2 Bis"
            grpBis.Text = "Sezione 1. Acquisti di beni registrate nel periodo"
            tabModello.TabPages(2).Text = "Mod. INTRA-2 Ter"
            grpTer.Text = "Sezione 2. Rettifiche agli acquisti di beni relative a periodi precedenti"
            tabModello.TabPages(3).Text = "Mod. INTRA-2 Quater"
            grpQuater.Text = "Sezione 3. Servizi ricevuti registrati nel periodo"
            tabModello.TabPages(4).Text = "Mod. INTRA-2 Quinquies"
            grpQuinquies.Text = "Sezione 4. Rettifiche ai servizi ricevuti indicati in sezioni 3 di periodi precedenti"
        End If

        ' Copies whichever title the If set, e.g. "Modello INTRA-2 Anno 2019" for a non-"C" type.
        grpModello.Text = Me.Text

        ' Called last, after TipoModello and every caption are set.
        CreaColonne()

    End Sub
End Class
