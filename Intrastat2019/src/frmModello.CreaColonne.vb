' Lays out the columns of four unbound Janus GridEX grids (rptcListaBis, rptcListaTer,
' rptcListaQuater, rptcListaQuinquies) and picks one of two column sets from the form's
' TipoModello value. CreaColonne takes each grid through the same steps: a centered three-line
' header, unbound mode, cleared columns, new columns added by caption, hidden bookkeeping columns,
' right-aligned thousand-grouped amounts, and a field name on each column through DataMember.
' Captions also act as column keys, so every lookup depends on the exact text given to Add. Any
' value other than "C" yields supplier columns and adds a currency amount to each grid, which
' renumbers the field names after it.
Option Explicit On


Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls


Partial Public Class frmModello
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the columns from scratch on every call, so running it again after TipoModello changes
    ''' leaves each grid with only the set for the current value. It reads TipoModello once and adds
    ''' no rows.
    ''' </summary>
    Private Sub CreaColonne()
        ' Only the exact value "C" picks the Acquirente layout. Every other value, including
        ' Nothing (which VB compares as unequal to "C"), goes to the Fornitore layout in the Else
        ' branch.
        If TipoModello = "C" Then
            ' Three header lines give long captions such as "Sezione 3 da rettificare - Protocollo
            ' Dichiarazione" room to wrap rather than being cut short.
            rptcListaBis.RootTable.HeaderLines = 3
            rptcListaBis.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            ' Unbound mode means the grid is not fed by a bound data source; its rows are supplied
            ' through code.
            rptcListaBis.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            ' Clearing first stops a repeated call from stacking a second set of columns under the
            ' same captions. It also removes columns that only the other layout has, for example
            ' the valuta columns left over when switching from the Fornitore layout to "C".
            rptcListaBis.RootTable.Columns.Clear()
            ' The string passed to Add also serves as the column key, and every later Columns(...)
            ' lookup finds the column by that same text. A caption change must therefore be made
            ' on every line that names it, accented letters included (as in "Unità
            ' supplementare").
            rptcListaBis.RootTable.Columns.Add("Prog.")
            ' The progressive column stays in the table but is hidden, so each row keeps its
            ' C01PROGRESSIVO value although the user never sees it.
            rptcListaBis.RootTable.Columns("Prog.").Visible = False
            rptcListaBis.RootTable.Columns.Add("Acquirente - Stato")
            rptcListaBis.RootTable.Columns.Add("Acquirente - Codice IVA")
            rptcListaBis.RootTable.Columns.Add("Ammontare delle operazioni in euro")
            rptcListaBis.RootTable.Columns.Add("Natura trans")
            rptcListaBis.RootTable.Columns.Add("Nomenclatura combinata")
            rptcListaBis.RootTable.Columns.Add("Massa netta")
            rptcListaBis.RootTable.Columns.Add("Unità supplementare")
            rptcListaBis.RootTable.Columns.Add("Valore statistico in euro")
            rptcListaBis.RootTable.Columns.Add("Cond. cons.")
            rptcListaBis.RootTable.Columns.Add("Modo trasp.")
            rptcListaBis.RootTable.Columns.Add("Paese dest.")
            rptcListaBis.RootTable.Columns.Add("Prov. orig.")
            ' Hidden like Prog. This is the only column whose field name, TipoCompilazione, lacks
            ' the numbered C prefix, and in either layout only the Bis grid has it.
            rptcListaBis.RootTable.Columns.Add("Tipo compilazione modello")
            rptcListaBis.RootTable.Columns("Tipo compilazione modello").Visible = False
            ' Amount columns are right-aligned (Far) so digits line up by place value, and they
            ' are formatted through String.Format with "{0:#,###}". With that pattern, 1234567
            ' shows as 1,234,567, using the current culture's group separator (1.234.567 under
            ' Italian settings). 1234.56 rounds to 1,235 because the pattern has no decimals. 0
            ' shows as an empty cell, because "#" prints no digit for a zero value.
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            ' Uses the same formatting as the euro amount. Columns such as Massa netta and Unità
            ' supplementare get no format string and keep the grid's default appearance.
            rptcListaBis.RootTable.Columns("Valore statistico in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaBis.RootTable.Columns("Valore statistico in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaBis.RootTable.Columns("Valore statistico in euro").FormatString = "{0:#,###}"

            ' The two-digit number after C follows each column's position in the order added, with
            ' Prog. counted as 01. Here C01 to C13 run in the same order as the columns above, and
            ' the hidden TipoCompilazione column comes last without a number.
            rptcListaBis.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaBis.RootTable.Columns("Acquirente - Stato").DataMember = "C02STATO"
            rptcListaBis.RootTable.Columns("Acquirente - Codice IVA").DataMember = "C03CODICEIVA"
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").DataMember = "C04AMMONTAREEURO"
            rptcListaBis.RootTable.Columns("Natura trans").DataMember = "C05NATURATRANS"
            rptcListaBis.RootTable.Columns("Nomenclatura combinata").DataMember = "C06NOMENCLATURA"
            rptcListaBis.RootTable.Columns("Massa netta").DataMember = "C07MASSANETTA"
            rptcListaBis.RootTable.Columns("Unità supplementare").DataMember = "C08UNITASUPPLEMENTARI"
            rptcListaBis.RootTable.Columns("Valore statistico in euro").DataMember = "C09VALSTATEURO"
            rptcListaBis.RootTable.Columns("Cond. cons.").DataMember = "C10CONCONS"
            rptcListaBis.RootTable.Columns("Modo trasp.").DataMember = "C11MODOTRASP"
            rptcListaBis.RootTable.Columns("Paese dest.").DataMember = "C12PAESEDEST"
            rptcListaBis.RootTable.Columns("Prov. orig.").DataMember = "C13PROVORIG"
            rptcListaBis.RootTable.Columns("Tipo compilazione modello").DataMember = "TipoCompilazione"

            ' In this layout the Ter grid has 11 columns, 10 of them visible. Unlike Bis it has no
            ' hidden compilation-type column, and it splits the reference period into separate
            ' month, quarter and year columns.
            rptcListaTer.RootTable.HeaderLines = 3
            rptcListaTer.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaTer.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaTer.RootTable.Columns.Clear()
            rptcListaTer.RootTable.Columns.Add("Prog.")
            rptcListaTer.RootTable.Columns("Prog.").Visible = False
            rptcListaTer.RootTable.Columns.Add("Periodo di riferimento - Mese")
            rptcListaTer.RootTable.Columns.Add("Periodo di riferimento - Trimestre")
            rptcListaTer.RootTable.Columns.Add("Periodo di riferimento - Anno")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Acquirente - Stato")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Acquirente - Codice IVA")
            ' The sign of each adjustment has a column of its own (C07SEGNO), separate from the
            ' amount columns that follow it.
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Segno")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Ammontare delle operazioni in euro")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Natura trans")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Nomenclatura combinata")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Valore statistico in euro")

            ' Only the two money columns of Ter are formatted. The Mese, Trimestre and Anno
            ' columns get no pattern, so a four-digit year is not split by the group separator
            ' that "#,###" would insert into any value of four digits or more.
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").FormatString = "{0:#,###}"

            ' Numbering restarts at C01 in each grid, so one number can mean different things in
            ' different grids. For example, C04 is the euro amount in Bis but the year (C04ANNO)
            ' here.
            rptcListaTer.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaTer.RootTable.Columns("Periodo di riferimento - Mese").DataMember = "C02MESE"
            rptcListaTer.RootTable.Columns("Periodo di riferimento - Trimestre").DataMember = "C03TRIMESTRE"
            rptcListaTer.RootTable.Columns("Periodo di riferimento - Anno").DataMember = "C04ANNO"
            rptcListaTer.RootTable.Columns("Rettifiche - Acquirente - Stato").DataMember = "C05STATO"
            rptcListaTer.RootTable.Columns("Rettifiche - Acquirente - Codice IVA").DataMember = "C06CODICEIVA"
            rptcListaTer.RootTable.Columns("Rettifiche - Segno").DataMember = "C07SEGNO"
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").DataMember = "C08AMMONTAREEURO"
            rptcListaTer.RootTable.Columns("Rettifiche - Natura trans").DataMember = "C09NATURATRANS"
            rptcListaTer.RootTable.Columns("Rettifiche - Nomenclatura combinata").DataMember = "C10NOMENCLATURA"
            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").DataMember = "C11VALSTATEURO"

            ' In this layout Quater has 10 columns, 9 visible. Invoice references and service
            ' fields take the place of the goods fields of Bis, such as Nomenclatura combinata and
            ' Massa netta.
            rptcListaQuater.RootTable.HeaderLines = 3
            rptcListaQuater.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaQuater.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaQuater.RootTable.Columns.Clear()
            rptcListaQuater.RootTable.Columns.Add("Prog.")
            rptcListaQuater.RootTable.Columns("Prog.").Visible = False
            rptcListaQuater.RootTable.Columns.Add("Acquirente - Stato")
            rptcListaQuater.RootTable.Columns.Add("Acquirente - Codice IVA")
            rptcListaQuater.RootTable.Columns.Add("Ammontare delle operazioni in euro")
            ' Captions in this layout read "Riferimenti fattura", while the Fornitore layout uses
            ' "Riferimento fattura". Code that looks these columns up by caption must use the
            ' spelling of the layout currently built.
            rptcListaQuater.RootTable.Columns.Add("Riferimenti fattura - Numero")
            rptcListaQuater.RootTable.Columns.Add("Riferimenti fattura - Data")
            rptcListaQuater.RootTable.Columns.Add("Codice servizio")
            rptcListaQuater.RootTable.Columns.Add("Modalità di erogazione")
            rptcListaQuater.RootTable.Columns.Add("Modalità di incasso")
            rptcListaQuater.RootTable.Columns.Add("Paese di pagamento")

            ' Only the euro amount is formatted here. The invoice date column has no format string
            ' and shows its value in the grid's default form.
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            ' C05NUMEROFT and C06DATAFT come right after the amount because this layout has no
            ' currency column. In the Fornitore layout the same invoice fields map to C06 and C07.
            rptcListaQuater.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaQuater.RootTable.Columns("Acquirente - Stato").DataMember = "C02STATO"
            rptcListaQuater.RootTable.Columns("Acquirente - Codice IVA").DataMember = "C03CODICEIVA"
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").DataMember = "C04AMMONTAREEURO"
            rptcListaQuater.RootTable.Columns("Riferimenti fattura - Numero").DataMember = "C05NUMEROFT"
            rptcListaQuater.RootTable.Columns("Riferimenti fattura - Data").DataMember = "C06DATAFT"
            rptcListaQuater.RootTable.Columns("Codice servizio").DataMember = "C07CODICESERVIZIO"
            rptcListaQuater.RootTable.Columns("Modalità di erogazione").DataMember = "C08MODEROGAZIONE"
            rptcListaQuater.RootTable.Columns("Modalità di incasso").DataMember = "C09MODINCASSO"
            rptcListaQuater.RootTable.Columns("Paese di pagamento").DataMember = "C10PAESEPAG"

            ' Quinquies has 14 columns here. Four columns identify the Sezione 3 entry being
            ' corrected (customs section, year, declaration protocol and its progressive), and
            ' they come before the same purchaser, invoice and service columns as Quater.
            rptcListaQuinquies.RootTable.HeaderLines = 3
            rptcListaQuinquies.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaQuinquies.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaQuinquies.RootTable.Columns.Clear()
            rptcListaQuinquies.RootTable.Columns.Add("Prog.")
            rptcListaQuinquies.RootTable.Columns("Prog.").Visible = False
            rptcListaQuinquies.RootTable.Columns.Add("Sezione 3 da rettificare - Sezione doganale")
            rptcListaQuinquies.RootTable.Columns.Add("Sezione 3 da rettificare - Anno")
            rptcListaQuinquies.RootTable.Columns.Add("Sezione 3 da rettificare - Protocollo Dichiarazione")
            ' "Progr. Sez.3" is visible and unformatted. It is distinct from Prog., the hidden
            ' progressive of this grid's own rows, and the two map to different fields,
            ' C05PROGSEZ3 and C01PROGRESSIVO.
            rptcListaQuinquies.RootTable.Columns.Add("Progr. Sez.3")
            rptcListaQuinquies.RootTable.Columns.Add("Acquirente - Stato")
            rptcListaQuinquies.RootTable.Columns.Add("Acquirente - Codice IVA")
            rptcListaQuinquies.RootTable.Columns.Add("Ammontare delle operazioni in euro")
            rptcListaQuinquies.RootTable.Columns.Add("Riferimenti fattura - Numero")
            rptcListaQuinquies.RootTable.Columns.Add("Riferimenti fattura - Data")
            rptcListaQuinquies.RootTable.Columns.Add("Codice servizio")
            rptcListaQuinquies.RootTable.Columns.Add("Modalità di erogazione")
            rptcListaQuinquies.RootTable.Columns.Add("Modalità di incasso")
            rptcListaQuinquies.RootTable.Columns.Add("Paese di pagamento")

            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            ' The Sezione 3 columns take C02 to C05, so every field from Stato onward is numbered
            ' four higher than its counterpart in Quater. For example, Stato is C06 here against
            ' C02 there, and Paese di pagamento is C14 against C10.
            rptcListaQuinquies.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaQuinquies.RootTable.Columns("Sezione 3 da rettificare - Sezione doganale").DataMember = "C02SEZDOGANALE"
            rptcListaQuinquies.RootTable.Columns("Sezione 3 da rettificare - Anno").DataMember = "C03ANNO"
            rptcListaQuinquies.RootTable.Columns("Sezione 3 da rettificare - Protocollo Dichiarazione").DataMember = "C04PROTOCOLLO"
            rptcListaQuinquies.RootTable.Columns("Progr. Sez.3").DataMember = "C05PROGSEZ3"
            rptcListaQuinquies.RootTable.Columns("Acquirente - Stato").DataMember = "C06STATO"
            rptcListaQuinquies.RootTable.Columns("Acquirente - Codice IVA").DataMember = "C07CODICEIVA"
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").DataMember = "C08AMMONTAREEURO"
            rptcListaQuinquies.RootTable.Columns("Riferimenti fattura - Numero").DataMember = "C09NUMEROFT"
            rptcListaQuinquies.RootTable.Columns("Riferimenti fattura - Data").DataMember = "C10DATAFT"
            rptcListaQuinquies.RootTable.Columns("Codice servizio").DataMember = "C11CODICESERVIZIO"
            rptcListaQuinquies.RootTable.Columns("Modalità di erogazione").DataMember = "C12MODEROGAZIONE"
            rptcListaQuinquies.RootTable.Columns("Modalità di incasso").DataMember = "C13MODINCASSO"
            rptcListaQuinquies.RootTable.Columns("Paese di pagamento").DataMember = "C14PAESEPAG"
        Else
            ' The Fornitore layout applies the same preparation steps to the same four grids.
            ' Supplier captions replace the purchaser ones, and each grid gains one currency
            ' amount column (Ammontare delle operazioni in valuta).
            rptcListaBis.RootTable.HeaderLines = 3
            rptcListaBis.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaBis.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaBis.RootTable.Columns.Clear()
            rptcListaBis.RootTable.Columns.Add("Prog.")
            rptcListaBis.RootTable.Columns("Prog.").Visible = False
            rptcListaBis.RootTable.Columns.Add("Fornitore - Stato")
            rptcListaBis.RootTable.Columns.Add("Fornitore - Codice IVA")
            rptcListaBis.RootTable.Columns.Add("Ammontare delle operazioni in euro")
            ' The currency amount sits right after the euro amount, so every field after it in
            ' this grid is numbered one higher than in the "C" layout. For example, Natura trans
            ' is C06NATURATRANS here but C05NATURATRANS there.
            rptcListaBis.RootTable.Columns.Add("Ammontare delle operazioni in valuta")
            rptcListaBis.RootTable.Columns.Add("Natura trans")
            rptcListaBis.RootTable.Columns.Add("Nomenclatura combinata")
            rptcListaBis.RootTable.Columns.Add("Massa netta")
            rptcListaBis.RootTable.Columns.Add("Unità supplementare")
            rptcListaBis.RootTable.Columns.Add("Valore statistico in euro")
            rptcListaBis.RootTable.Columns.Add("Cond. cons.")
            rptcListaBis.RootTable.Columns.Add("Modo trasp.")
            ' Where the "C" layout has Paese dest. and Prov. orig., this one has three columns:
            ' Paese prov., Paese origine and Prov. dest. That brings Bis to 16 columns, 14 of them
            ' visible.
            rptcListaBis.RootTable.Columns.Add("Paese prov.")
            rptcListaBis.RootTable.Columns.Add("Paese origine")
            rptcListaBis.RootTable.Columns.Add("Prov. dest.")
            ' Hidden and mapped to TipoCompilazione as in the "C" layout, so the Bis grid carries
            ' this value under the same caption whichever layout is built.
            rptcListaBis.RootTable.Columns.Add("Tipo compilazione modello")
            rptcListaBis.RootTable.Columns("Tipo compilazione modello").Visible = False

            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            ' The currency amount gets the same "#,###" pattern as the euro amount, so it is also
            ' shown without decimals: 980.40 appears as 980.
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in valuta").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in valuta").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in valuta").FormatString = "{0:#,###}"

            rptcListaBis.RootTable.Columns("Valore statistico in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaBis.RootTable.Columns("Valore statistico in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaBis.RootTable.Columns("Valore statistico in euro").FormatString = "{0:#,###}"

            ' Numbering runs C01 to C15 in the order the columns were added, and TipoCompilazione
            ' stays unnumbered.
            rptcListaBis.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaBis.RootTable.Columns("Fornitore - Stato").DataMember = "C02STATO"
            rptcListaBis.RootTable.Columns("Fornitore - Codice IVA").DataMember = "C03CODICEIVA"
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in euro").DataMember = "C04AMMONTAREEURO"
            rptcListaBis.RootTable.Columns("Ammontare delle operazioni in valuta").DataMember = "C05AMMONTAREVALUTA"
            rptcListaBis.RootTable.Columns("Natura trans").DataMember = "C06NATURATRANS"
            rptcListaBis.RootTable.Columns("Nomenclatura combinata").DataMember = "C07NOMENCLATURA"
            rptcListaBis.RootTable.Columns("Massa netta").DataMember = "C08MASSANETTA"
            rptcListaBis.RootTable.Columns("Unità supplementare").DataMember = "C09UNITASUPPLEMENTARI"
            rptcListaBis.RootTable.Columns("Valore statistico in euro").DataMember = "C10VALSTATEURO"
            rptcListaBis.RootTable.Columns("Cond. cons.").DataMember = "C11CONCONS"
            rptcListaBis.RootTable.Columns("Modo trasp.").DataMember = "C12MODOTRASP"
            rptcListaBis.RootTable.Columns("Paese prov.").DataMember = "C13PAESEPROV"
            rptcListaBis.RootTable.Columns("Paese origine").DataMember = "C14PROVORIG"
            rptcListaBis.RootTable.Columns("Prov. dest.").DataMember = "C15PROVDEST"
            rptcListaBis.RootTable.Columns("Tipo compilazione modello").DataMember = "TipoCompilazione"

            ' In this layout Ter has 12 columns, 11 visible. The extra column is the adjustment
            ' amount in currency.
            rptcListaTer.RootTable.HeaderLines = 3
            rptcListaTer.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaTer.RootTable.Columns.Clear()
            rptcListaTer.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaTer.RootTable.Columns.Add("Prog.")
            rptcListaTer.RootTable.Columns("Prog.").Visible = False
            rptcListaTer.RootTable.Columns.Add("Periodo di riferimento - Mese")
            rptcListaTer.RootTable.Columns.Add("Periodo di riferimento - Trimestre")
            rptcListaTer.RootTable.Columns.Add("Periodo di riferimento - Anno")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Fornitore - Stato")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Fornitore - Codice IVA")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Segno")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Ammontare delle operazioni in euro")
            ' The currency adjustment comes after the euro one, which moves Natura trans,
            ' Nomenclatura combinata and Valore statistico to C10, C11 and C12 (C09, C10 and C11
            ' in the "C" layout).
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Ammontare delle operazioni in valuta")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Natura trans")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Nomenclatura combinata")
            rptcListaTer.RootTable.Columns.Add("Rettifiche - Valore statistico in euro")

            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            ' This layout has three formatted money columns in Ter against two in the "C" layout.
            ' All of them use the same right alignment and "#,###" grouping.
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in valuta").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in valuta").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in valuta").FormatString = "{0:#,###}"

            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").FormatString = "{0:#,###}"

            ' C01 to C04 match the "C" layout exactly. C05STATO and C06CODICEIVA also keep their
            ' field names, and only their captions change from Acquirente to Fornitore.
            rptcListaTer.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaTer.RootTable.Columns("Periodo di riferimento - Mese").DataMember = "C02MESE"
            rptcListaTer.RootTable.Columns("Periodo di riferimento - Trimestre").DataMember = "C03TRIMESTRE"
            rptcListaTer.RootTable.Columns("Periodo di riferimento - Anno").DataMember = "C04ANNO"
            rptcListaTer.RootTable.Columns("Rettifiche - Fornitore - Stato").DataMember = "C05STATO"
            rptcListaTer.RootTable.Columns("Rettifiche - Fornitore - Codice IVA").DataMember = "C06CODICEIVA"
            rptcListaTer.RootTable.Columns("Rettifiche - Segno").DataMember = "C07SEGNO"
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in euro").DataMember = "C08AMMONTAREEURO"
            rptcListaTer.RootTable.Columns("Rettifiche - Ammontare delle operazioni in valuta").DataMember = "C09AMMONTAREVALUTA"
            rptcListaTer.RootTable.Columns("Rettifiche - Natura trans").DataMember = "C10NATURATRANS"
            rptcListaTer.RootTable.Columns("Rettifiche - Nomenclatura combinata").DataMember = "C11NOMENCLATURA"
            rptcListaTer.RootTable.Columns("Rettifiche - Valore statistico in euro").DataMember = "C12VALSTATEURO"

            ' In this layout Quater has 11 columns, 10 visible, with the currency amount placed
            ' after the euro amount.
            rptcListaQuater.RootTable.HeaderLines = 3
            rptcListaQuater.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaQuater.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaQuater.RootTable.Columns.Clear()
            rptcListaQuater.RootTable.Columns.Add("Prog.")
            rptcListaQuater.RootTable.Columns("Prog.").Visible = False
            rptcListaQuater.RootTable.Columns.Add("Fornitore - Stato")
            rptcListaQuater.RootTable.Columns.Add("Fornitore - Codice IVA")
            rptcListaQuater.RootTable.Columns.Add("Ammontare delle operazioni in euro")
            rptcListaQuater.RootTable.Columns.Add("Ammontare delle operazioni in valuta")
            rptcListaQuater.RootTable.Columns.Add("Riferimento fattura - Numero")
            rptcListaQuater.RootTable.Columns.Add("Riferimento fattura - Data")
            rptcListaQuater.RootTable.Columns.Add("Codice servizio")
            rptcListaQuater.RootTable.Columns.Add("Modalità di erogazione")
            rptcListaQuater.RootTable.Columns.Add("Modalità di incasso")
            rptcListaQuater.RootTable.Columns.Add("Paese di pagamento")

            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in valuta").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in valuta").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in valuta").FormatString = "{0:#,###}"

            ' With the currency column at C05, the invoice and service fields each move up by one.
            ' They now run from C06NUMEROFT to C11PAESEPAG, against C05 to C10 in the "C" layout.
            rptcListaQuater.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaQuater.RootTable.Columns("Fornitore - Stato").DataMember = "C02STATO"
            rptcListaQuater.RootTable.Columns("Fornitore - Codice IVA").DataMember = "C03CODICEIVA"
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in euro").DataMember = "C04AMMONTAREEURO"
            rptcListaQuater.RootTable.Columns("Ammontare delle operazioni in valuta").DataMember = "C05AMMONTAREVALUTA"
            rptcListaQuater.RootTable.Columns("Riferimento fattura - Numero").DataMember = "C06NUMEROFT"
            rptcListaQuater.RootTable.Columns("Riferimento fattura - Data").DataMember = "C07DATAFT"
            rptcListaQuater.RootTable.Columns("Codice servizio").DataMember = "C08CODICESERVIZIO"
            rptcListaQuater.RootTable.Columns("Modalità di erogazione").DataMember = "C09MODEROGAZIONE"
            rptcListaQuater.RootTable.Columns("Modalità di incasso").DataMember = "C10MODINCASSO"
            rptcListaQuater.RootTable.Columns("Paese di pagamento").DataMember = "C11PAESEPAG"

            ' In this layout Quinquies has 15 columns, 14 visible. The four Sezione 3 columns are
            ' identical to the "C" layout in both caption and field name.
            rptcListaQuinquies.RootTable.HeaderLines = 3
            rptcListaQuinquies.RootTable.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            rptcListaQuinquies.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
            rptcListaQuinquies.RootTable.Columns.Clear()
            rptcListaQuinquies.RootTable.Columns.Add("Prog.")
            rptcListaQuinquies.RootTable.Columns("Prog.").Visible = False
            rptcListaQuinquies.RootTable.Columns.Add("Sezione 3 da rettificare - Sezione doganale")
            rptcListaQuinquies.RootTable.Columns.Add("Sezione 3 da rettificare - Anno")
            rptcListaQuinquies.RootTable.Columns.Add("Sezione 3 da rettificare - Protocollo Dichiarazione")
            rptcListaQuinquies.RootTable.Columns.Add("Progr. Sez.3")
            rptcListaQuinquies.RootTable.Columns.Add("Fornitore - Stato")
            rptcListaQuinquies.RootTable.Columns.Add("Fornitore - Codice IVA")
            rptcListaQuinquies.RootTable.Columns.Add("Ammontare delle operazioni in euro")
            ' The currency column again follows the euro amount. From the invoice number onward
            ' each field number is one higher than in the "C" layout, so the last one is
            ' C15PAESEPAG instead of C14PAESEPAG.
            rptcListaQuinquies.RootTable.Columns.Add("Ammontare delle operazioni in valuta")
            rptcListaQuinquies.RootTable.Columns.Add("Riferimento fattura - Numero")
            rptcListaQuinquies.RootTable.Columns.Add("Riferimento fattura - Data")
            rptcListaQuinquies.RootTable.Columns.Add("Codice servizio")
            rptcListaQuinquies.RootTable.Columns.Add("Modalità di erogazione")
            rptcListaQuinquies.RootTable.Columns.Add("Modalità di incasso")
            rptcListaQuinquies.RootTable.Columns.Add("Paese di pagamento")

            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").FormatString = "{0:#,###}"

            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in valuta").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in valuta").FormatMode = Janus.Windows.GridEX.FormatMode.UseStringFormat
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in valuta").FormatString = "{0:#,###}"

            ' C01 to C08 keep the same field names as in the "C" layout, with only the Stato and
            ' Codice IVA captions changed to Fornitore. From C09 onward, the inserted currency
            ' amount shifts every name by one.
            rptcListaQuinquies.RootTable.Columns("Prog.").DataMember = "C01PROGRESSIVO"
            rptcListaQuinquies.RootTable.Columns("Sezione 3 da rettificare - Sezione doganale").DataMember = "C02SEZDOGANALE"
            rptcListaQuinquies.RootTable.Columns("Sezione 3 da rettificare - Anno").DataMember = "C03ANNO"
            rptcListaQuinquies.RootTable.Columns("Sezione 3 da rettificare - Protocollo Dichiarazione").DataMember = "C04PROTOCOLLO"
            rptcListaQuinquies.RootTable.Columns("Progr. Sez.3").DataMember = "C05PROGSEZ3"
            rptcListaQuinquies.RootTable.Columns("Fornitore - Stato").DataMember = "C06STATO"
            rptcListaQuinquies.RootTable.Columns("Fornitore - Codice IVA").DataMember = "C07CODICEIVA"
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in euro").DataMember = "C08AMMONTAREEURO"
            rptcListaQuinquies.RootTable.Columns("Ammontare delle operazioni in valuta").DataMember = "C09AMMONTAREVALUTA"
            rptcListaQuinquies.RootTable.Columns("Riferimento fattura - Numero").DataMember = "C10NUMEROFT"
            rptcListaQuinquies.RootTable.Columns("Riferimento fattura - Data").DataMember = "C11DATAFT"
            rptcListaQuinquies.RootTable.Columns("Codice servizio").DataMember = "C12CODICESERVIZIO"
            rptcListaQuinquies.RootTable.Columns("Modalità di erogazione").DataMember = "C13MODEROGAZIONE"
            rptcListaQuinquies.RootTable.Columns("Modalità di incasso").DataMember = "C14MODINCASSO"
            ' This is the last mapping. The method ends without filling or refreshing any grid, so
            ' loading rows into the new columns is left to other code.
            rptcListaQuinquies.RootTable.Columns("Paese di pagamento").DataMember = "C15PAESEPAG"
        End If
    End Sub

End Class
