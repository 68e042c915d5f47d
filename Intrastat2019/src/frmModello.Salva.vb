' Saves the model being edited on this form to the database through ADODB: first a header row in
' M_INTRA_FRONTESPIZIO, then the detail rows of four section tables. The header is filled from the
' form's period and option controls, the totals labels, and the company's record in Anagrafiche.
' After the header is written, lblID.Text holds its ID, and every detail row written afterwards
' carries that ID as its link. This is why the header must be saved first. TipoModello chooses the
' detail tables: "C" selects the M_INTRA_1_* tables and any other value selects the M_INTRA_2_*
' tables. For each section the stored rows are deleted and rebuilt from the matching DataSet.
Imports System.Windows.Forms

Imports ADODB

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the header and then replaces all detail rows for the current model, showing a
    ''' progress bar while it works. The form is disabled until the label Fine is reached, whether
    ''' the save succeeds or the error handler leaves through Resume Fine.
    ''' </summary>
    Private Sub Salva()
        ' From here on, any failing statement jumps to errori, and GestioneERRORE's answer decides
        ' whether the save stops or goes on.
        On Error GoTo errori

        ' db is reused for several tables in turn: first the header, then each detail table. Each
        ' use closes it before the next Open.
        Dim db As New ADODB.Recordset
        ' dbA is used only to read the company's Anagrafiche row once.
        Dim dbA As New ADODB.Recordset

        Dim Periodicita As String
        Dim NumeroMese As String
        ' "0" is written when none of the options below applies. For example, a monthly model
        ' always keeps "0" here.
        Dim ContenutoElenchi As String = "0"
        Dim CasiParticolari As String = "0"
        Dim Anno As String
        ' Numbers the detail rows 1, 2, 3 and so on. It is reset before each table, so each
        ' section is numbered on its own.
        Dim IndiceSalto As Long = 0
        ' VB arrays are declared by upper bound, so this holds 11 slots, indexes 0 to 10. Each
        ' slot holds one Anagrafiche field, copied later to the header column of the same name.
        Dim strDati(10) As String

        ' The form is disabled because Application.DoEvents runs inside the loops below. Without
        ' this, clicks could reach the form while the save is half done. Fine turns it back on.
        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        Dim i As Integer = 0
        ' Sets all 11 slots to "" instead of leaving them Nothing. A field that is missing or null
        ' in Anagrafiche is then stored in the header as an empty string.
        Do
            strDati(i) = ""
            i = i + 1
        Loop Until i > 10

        ' Chooses between monthly ("M") and quarterly ("T"). The year keeps only its last two
        ' characters, so a label of "2019" gives "19". The month text is stored as the control
        ' shows it. The quarter gets a leading zero, so quarter 3 becomes "03".
        If optPeriodo1.Checked = True Then
            Periodicita = "M"
            NumeroMese = udMese.Text
            Anno = Microsoft.VisualBasic.Right(lblAnno1.Text, 2)
        Else
            Periodicita = "T"
            NumeroMese = "0" & udTrimestre.Text
            Anno = Microsoft.VisualBasic.Right(lblAnno2.Text, 2)
            ' ContenutoElenchi is set only for quarterly models. If neither option is checked it
            ' stays "0". If both are checked, the later assignment wins and "9" is stored.
            If optTrim1.Checked = True Then
                ContenutoElenchi = "8"
            End If
            If optTrim2.Checked = True Then
                ContenutoElenchi = "9"
            End If
        End If

        ' The two check boxes map to one code. Only the first box gives "7", only chkCessazione
        ' gives "8", both give "9", and neither leaves "0".
        If chkBarrareSeNoPrecMod.Checked = True And chkCessazione.Checked = False Then
            CasiParticolari = "7"
        End If
        If chkBarrareSeNoPrecMod.Checked = False And chkCessazione.Checked = True Then
            CasiParticolari = "8"
        End If
        If chkBarrareSeNoPrecMod.Checked = True And chkCessazione.Checked = True Then
            CasiParticolari = "9"
        End If

        'SCRITTURA INTESTAZIONI
        If lblID.Text = "" Then
            ' With no ID yet, the whole table is opened only to append a new row. The dynamic,
            ' optimistic cursor allows Update and lets the new row's ID be read afterwards.
            db.Open("SELECT * FROM M_INTRA_FRONTESPIZIO", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            db.AddNew()
        Else
            ' CLng raises an error on text that is not a number, which sends control to the
            ' handler. If no header row has this ID, a new row is appended instead of updated.
            db.Open("SELECT * FROM M_INTRA_FRONTESPIZIO WHERE ID=" & CLng(lblID.Text) & "", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If db.EOF = True Then
                db.AddNew()
            End If
        End If

        ' *** PERSONALIZZAZIONE
        db.Fields("CodiceAna").Value = CodAnaAzienda

        ' Single quotes in the company code are doubled so the code stays one SQL string literal;
        ' for example O'Neil becomes 'O''Neil'. A forward-only, read-only cursor is enough because
        ' the row is read once.
        dbA.Open("SELECT * FROM Anagrafiche WHERE CodiceAna='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        ' If the company has no Anagrafiche row, all slots stay "" and the header's name and tax
        ' fields are blanked.
        If dbA.EOF = False Then
            ' Each column is copied only when it is not DBNull, so a null in the registry becomes
            ' "" in the header.
            If IsDBNull(dbA.Fields("RagioneSociale").Value) = False Then
                strDati(0) = dbA.Fields("RagioneSociale").Value
            End If
            If IsDBNull(dbA.Fields("Nome").Value) = False Then
                strDati(1) = dbA.Fields("Nome").Value
            End If
            If IsDBNull(dbA.Fields("PartitaIVASigla").Value) = False Then
                strDati(2) = dbA.Fields("PartitaIVASigla").Value
            End If
            If IsDBNull(dbA.Fields("PartitaIVA").Value) = False Then
                strDati(3) = dbA.Fields("PartitaIVA").Value
            End If
            If IsDBNull(dbA.Fields("Persona").Value) = False Then
                strDati(4) = dbA.Fields("Persona").Value
            End If

            ' The Delegato columns fill slots 5 to 7 under the same null rule as the fields above.
            If IsDBNull(dbA.Fields("DelegatoRagioneSociale").Value) = False Then
                strDati(5) = dbA.Fields("DelegatoRagioneSociale").Value
            End If
            If IsDBNull(dbA.Fields("DelegatoPartitaIVASigla").Value) = False Then
                strDati(6) = dbA.Fields("DelegatoPartitaIVASigla").Value
            End If
            If IsDBNull(dbA.Fields("DelegatoPartitaIVA").Value) = False Then
                strDati(7) = dbA.Fields("DelegatoPartitaIVA").Value
            End If

            If IsDBNull(dbA.Fields("CodiceUA").Value) = False Then
                strDati(8) = dbA.Fields("CodiceUA").Value
            End If

            If IsDBNull(dbA.Fields("SezioneDoganale").Value) = False Then
                strDati(9) = dbA.Fields("SezioneDoganale").Value
            End If
            If IsDBNull(dbA.Fields("ProgressivoSede").Value) = False Then
                strDati(10) = dbA.Fields("ProgressivoSede").Value
            End If
        End If
        ' dbA is closed as soon as it has been read. db still points at the header row being
        ' edited.
        dbA.Close()

        ' All 11 columns are always written, so values already stored in an existing header are
        ' overwritten with the current registry data, even with "".
        db.Fields("RagioneSociale").Value = strDati(0)
        db.Fields("Nome").Value = strDati(1)
        db.Fields("PartitaIVASigla").Value = strDati(2)
        db.Fields("PartitaIVA").Value = strDati(3)
        db.Fields("Persona").Value = strDati(4)

        db.Fields("DelegatoRagioneSociale").Value = strDati(5)
        db.Fields("DelegatoPartitaIVASigla").Value = strDati(6)
        db.Fields("DelegatoPartitaIVA").Value = strDati(7)

        db.Fields("CodiceUA").Value = strDati(8)

        db.Fields("SezioneDoganale").Value = strDati(9)
        db.Fields("ProgressivoSede").Value = strDati(10)
        ' *** FINE PERSONALIZZAZIONE

        db.Fields("TIPO").Value = TipoModello
        ' The same Anno, Periodicita and NumeroMese values are also written into every detail row
        ' below, so header and details agree on the period.
        db.Fields("ANNO").Value = Anno
        db.Fields("PERIODICITA").Value = Periodicita
        db.Fields("PERIODO").Value = NumeroMese
        db.Fields("CONTENUTOELENCHI").Value = ContenutoElenchi
        db.Fields("CASIPARTICOLARI").Value = CasiParticolari

        ' The counts and totals are parsed from the labels' text. CDbl follows the current
        ' culture, so under Italian settings "1.234,50" becomes 1234.5. An empty label makes CLng
        ' or CDbl fail, which goes to the error handler.
        db.Fields("NRIGHE1").Value = CLng(lblRighe1.Text)
        db.Fields("AMMONTARERIGHE1").Value = CDbl(lblTot1.Text)
        db.Fields("NRIGHE2").Value = CLng(lblRighe2.Text)
        db.Fields("AMMONTARERIGHE2").Value = CDbl(lblTot2.Text)
        db.Fields("NRIGHE3").Value = CLng(lblRighe3.Text)
        db.Fields("AMMONTARERIGHE3").Value = CDbl(lblTot3.Text)
        db.Fields("NRIGHE4").Value = CLng(lblRighe4.Text)
        db.Fields("AMMONTARERIGHE4").Value = CDbl(lblTot4.Text)

        ' A blank reference label is stored as 0 instead of failing in CLng.
        If lblNRiferimento.Text = "" Then
            db.Fields("NRIFERIMENTO").Value = 0
        Else
            db.Fields("NRIFERIMENTO").Value = CLng(lblNRiferimento.Text)
        End If

        db.Fields("TipoCompilazione").Value = cmbTipoCompilazione.Text
        ' Commits the header. Only after this does a newly added row have the ID it was given,
        ' which the next block reads.
        db.Update()

        ' For a new header, the ID is read back from the saved row and kept in lblID. Every detail
        ' row below uses it, and a later save updates this header instead of adding another.
        If lblID.Text = "" Then
            'PRENDE L'ID DEL RECORD APPENA CREATO..
            lblID.Text = db.Fields("ID").Value
        End If

        ' Closed here so that db can be reopened on the detail tables.
        db.Close()

        ' The progress bar is shown here and reset for each section. It is hidden again at Fine.
        stbPanelLeftTempo.Visible = True
        pgbTempo.Visible = True

        ' Only "C" selects the M_INTRA_1_* tables. Every other TipoModello value goes to the Else
        ' branch and the M_INTRA_2_* tables.
        If TipoModello = "C" Then
            'SCRITTURA MODELLO CESSIONARIO VENDITE
            If lblID.Text <> "" Then
                ' Delete-then-insert replaces the section. The delete runs even when the grid is
                ' empty, so a section the user has emptied also ends up empty in the database.
                Base.Execute("DELETE * FROM M_INTRA_1_BIS WHERE ID=" & CLng(lblID.Text))
            End If
            ' The grid's RowCount decides whether to write anything, but the rows come from the
            ' DataSet table. The bar's maximum counts rows marked Deleted too, because the loop
            ' steps over them as well.
            If rptcListaBis.RowCount > 0 Then
                pgbTempo.Maximum = dsBis.Tables("M_INTRA_1_BIS").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                ' The whole table is opened only so that AddNew can append rows. No existing row
                ' is read.
                db.Open("SELECT * FROM M_INTRA_1_BIS", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                ' i is reused from the initialising loop above. It walks every row of the table,
                ' including those marked Deleted.
                For i = 0 To dsBis.Tables("M_INTRA_1_BIS").Rows.Count - 1
                    rw = dsBis.Tables("M_INTRA_1_BIS").Rows(i)
                    ' Rows the user removed stay in the table with state Deleted until changes are
                    ' accepted. Reading their fields raises an error, so they are skipped before
                    ' anything is read.
                    If rw.RowState <> DataRowState.Deleted Then
                        ' Counting only the rows that are written keeps the numbering without
                        ' gaps. With five rows of which the third is deleted, the four saved rows
                        ' get 1, 2, 3, 4.
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        ' The header ID links this row to its header. This is also the key the
                        ' DELETE above uses on the next save.
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto
                        ' Values are copied as they are from the DataRow, DBNull included, with no
                        ' conversion here.
                        db.Fields("C02STATO").Value = rw("C02STATO")
                        db.Fields("C03CODICEIVA").Value = rw("C03CODICEIVA")
                        db.Fields("C04AMMONTAREEURO").Value = rw("C04AMMONTAREEURO")
                        db.Fields("C05NATURATRANS").Value = rw("C05NATURATRANS")
                        db.Fields("C06NOMENCLATURA").Value = rw("C06NOMENCLATURA")
                        db.Fields("C07MASSANETTA").Value = rw("C07MASSANETTA")
                        db.Fields("C08UNITASUPPLEMENTARI").Value = rw("C08UNITASUPPLEMENTARI")
                        db.Fields("C09VALSTATEURO").Value = rw("C09VALSTATEURO")
                        db.Fields("C10CONCONS").Value = rw("C10CONCONS")
                        db.Fields("C11MODOTRASP").Value = rw("C11MODOTRASP")
                        db.Fields("C12PAESEDEST").Value = rw("C12PAESEDEST")
                        db.Fields("C13PROVORIG").Value = rw("C13PROVORIG")
                        db.Fields("TipoCompilazione").Value = rw("TipoCompilazione")
                        db.Update()
                    End If
                    ' The bar advances for skipped rows too, so it ends exactly at Maximum, which
                    ' is the total number of rows in the table.
                    pgbTempo.Value = pgbTempo.Value + 1
                    ' DoEvents lets the progress bar repaint during the loop. The form stays
                    ' disabled, so user input cannot start another action meanwhile.
                    Application.DoEvents()
                Next

                db.Close()
            End If

            ' Same delete-and-rebuild pattern for the TER section, with its own set of columns.
            If lblID.Text <> "" Then
                Base.Execute("DELETE * FROM M_INTRA_1_TER WHERE ID=" & CLng(lblID.Text))
            End If
            If rptcListaTer.RowCount > 0 Then
                pgbTempo.Maximum = dsTer.Tables("M_INTRA_1_TER").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_1_TER", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                ' rw is declared again in each If block. Each declaration is scoped to its own
                ' block, so they do not clash.
                Dim rw As DataRow

                For i = 0 To dsTer.Tables("M_INTRA_1_TER").Rows.Count - 1
                    rw = dsTer.Tables("M_INTRA_1_TER").Rows(i)
                    ' Deleted rows are skipped and not numbered, as in the first section.
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto
                        db.Fields("C02MESE").Value = rw("C02MESE")
                        db.Fields("C03TRIMESTRE").Value = rw("C03TRIMESTRE")
                        db.Fields("C04ANNO").Value = rw("C04ANNO")
                        db.Fields("C05STATO").Value = rw("C05STATO")
                        db.Fields("C06CODICEIVA").Value = rw("C06CODICEIVA")
                        db.Fields("C07SEGNO").Value = rw("C07SEGNO")
                        db.Fields("C08AMMONTAREEURO").Value = rw("C08AMMONTAREEURO")
                        db.Fields("C09NATURATRANS").Value = rw("C09NATURATRANS")
                        db.Fields("C10NOMENCLATURA").Value = rw("C10NOMENCLATURA")
                        db.Fields("C11VALSTATEURO").Value = rw("C11VALSTATEURO")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If

            ' Same delete-and-rebuild pattern for the QUATER section.
            If lblID.Text <> "" Then
                Base.Execute("DELETE * FROM M_INTRA_1_QUATER WHERE ID=" & CLng(lblID.Text))
            End If
            If rptcListaQuater.RowCount > 0 Then
                pgbTempo.Maximum = dsQuater.Tables("M_INTRA_1_QUATER").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_1_QUATER", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                For i = 0 To dsQuater.Tables("M_INTRA_1_QUATER").Rows.Count - 1
                    rw = dsQuater.Tables("M_INTRA_1_QUATER").Rows(i)
                    ' Deleted rows are skipped and not numbered, as in the first section.
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto
                        db.Fields("C02STATO").Value = rw("C02STATO")
                        db.Fields("C03CODICEIVA").Value = rw("C03CODICEIVA")
                        db.Fields("C04AMMONTAREEURO").Value = rw("C04AMMONTAREEURO")
                        db.Fields("C05NUMEROFT").Value = rw("C05NUMEROFT")
                        db.Fields("C06DATAFT").Value = rw("C06DATAFT")
                        db.Fields("C07CODICESERVIZIO").Value = rw("C07CODICESERVIZIO")
                        db.Fields("C08MODEROGAZIONE").Value = rw("C08MODEROGAZIONE")
                        db.Fields("C09MODINCASSO").Value = rw("C09MODINCASSO")
                        db.Fields("C10PAESEPAG").Value = rw("C10PAESEPAG")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If

            ' Same delete-and-rebuild pattern for the QUINQUIES section, the last one in this
            ' branch.
            If lblID.Text <> "" Then
                Base.Execute("DELETE * FROM M_INTRA_1_QUINQUIES WHERE ID=" & CLng(lblID.Text) & "")
            End If
            If rptcListaQuinquies.RowCount > 0 Then
                pgbTempo.Maximum = dsQuinquies.Tables("M_INTRA_1_QUINQUIES").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_1_QUINQUIES", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                For i = 0 To dsQuinquies.Tables("M_INTRA_1_QUINQUIES").Rows.Count - 1
                    rw = dsQuinquies.Tables("M_INTRA_1_QUINQUIES").Rows(i)
                    ' Deleted rows are skipped and not numbered, as in the first section.
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto

                        db.Fields("C02SEZDOGANALE").Value = rw("C02SEZDOGANALE")
                        db.Fields("C03ANNO").Value = rw("C03ANNO")
                        db.Fields("C04PROTOCOLLO").Value = rw("C04PROTOCOLLO")
                        db.Fields("C05PROGSEZ3").Value = rw("C05PROGSEZ3")
                        db.Fields("C06STATO").Value = rw("C06STATO")
                        db.Fields("C07CODICEIVA").Value = rw("C07CODICEIVA")
                        db.Fields("C08AMMONTAREEURO").Value = rw("C08AMMONTAREEURO")
                        db.Fields("C09NUMEROFT").Value = rw("C09NUMEROFT")
                        db.Fields("C10DATAFT").Value = rw("C10DATAFT")
                        db.Fields("C11CODICESERVIZIO").Value = rw("C11CODICESERVIZIO")
                        db.Fields("C12MODEROGAZIONE").Value = rw("C12MODEROGAZIONE")
                        db.Fields("C13MODINCASSO").Value = rw("C13MODINCASSO")
                        db.Fields("C14PAESEPAG").Value = rw("C14PAESEPAG")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If
        Else
            'SCRITTURA MODELLO CESSIONARIO ACQUISTI
            If lblID.Text <> "" Then
                ' Mirrors the first branch using the M_INTRA_2_* tables. The same DataSets must
                ' now hold tables with the M_INTRA_2_* names. If a name is missing, Tables returns
                ' Nothing and the Rows access raises an error, which goes to the handler.
                Base.Execute("DELETE * FROM M_INTRA_2_BIS WHERE ID=" & CLng(lblID.Text))
            End If
            If rptcListaBis.RowCount > 0 Then
                pgbTempo.Maximum = dsBis.Tables("M_INTRA_2_BIS").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_2_BIS", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                For i = 0 To dsBis.Tables("M_INTRA_2_BIS").Rows.Count - 1
                    rw = dsBis.Tables("M_INTRA_2_BIS").Rows(i)
                    ' Deleted rows are skipped and not numbered, as in the first branch.
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        ' Besides the columns of the first branch, this section also stores
                        ' C05AMMONTAREVALUTA. Some column numbers shift because of it.
                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto
                        db.Fields("C02STATO").Value = rw("C02STATO")
                        db.Fields("C03CODICEIVA").Value = rw("C03CODICEIVA")
                        db.Fields("C04AMMONTAREEURO").Value = rw("C04AMMONTAREEURO")
                        db.Fields("C05AMMONTAREVALUTA").Value = rw("C05AMMONTAREVALUTA")
                        db.Fields("C06NATURATRANS").Value = rw("C06NATURATRANS")
                        db.Fields("C07NOMENCLATURA").Value = rw("C07NOMENCLATURA")
                        db.Fields("C08MASSANETTA").Value = rw("C08MASSANETTA")
                        db.Fields("C09UNITASUPPLEMENTARI").Value = rw("C09UNITASUPPLEMENTARI")
                        db.Fields("C10VALSTATEURO").Value = rw("C10VALSTATEURO")
                        db.Fields("C11CONCONS").Value = rw("C11CONCONS")
                        db.Fields("C12MODOTRASP").Value = rw("C12MODOTRASP")
                        db.Fields("C13PAESEPROV").Value = rw("C13PAESEPROV")
                        db.Fields("C14PROVORIG").Value = rw("C14PROVORIG")
                        db.Fields("C15PROVDEST").Value = rw("C15PROVDEST")
                        db.Fields("TipoCompilazione").Value = rw("TipoCompilazione")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If

            ' Same delete-and-rebuild pattern for the TER section of this branch.
            If lblID.Text <> "" Then
                Base.Execute("DELETE * FROM M_INTRA_2_TER WHERE ID=" & CLng(lblID.Text))
            End If
            If rptcListaTer.RowCount > 0 Then
                pgbTempo.Maximum = dsTer.Tables("M_INTRA_2_TER").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_2_TER", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                For i = 0 To dsTer.Tables("M_INTRA_2_TER").Rows.Count - 1
                    rw = dsTer.Tables("M_INTRA_2_TER").Rows(i)
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto
                        db.Fields("C02MESE").Value = rw("C02MESE")
                        db.Fields("C03TRIMESTRE").Value = rw("C03TRIMESTRE")
                        db.Fields("C04ANNO").Value = rw("C04ANNO")
                        db.Fields("C05STATO").Value = rw("C05STATO")
                        db.Fields("C06CODICEIVA").Value = rw("C06CODICEIVA")
                        db.Fields("C07SEGNO").Value = rw("C07SEGNO")
                        db.Fields("C08AMMONTAREEURO").Value = rw("C08AMMONTAREEURO")
                        ' This section also stores C09AMMONTAREVALUTA, which moves the columns
                        ' after it by one number compared with the first branch.
                        db.Fields("C09AMMONTAREVALUTA").Value = rw("C09AMMONTAREVALUTA")
                        db.Fields("C10NATURATRANS").Value = rw("C10NATURATRANS")
                        db.Fields("C11NOMENCLATURA").Value = rw("C11NOMENCLATURA")
                        db.Fields("C12VALSTATEURO").Value = rw("C12VALSTATEURO")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If

            ' Same delete-and-rebuild pattern for the QUATER section of this branch.
            If lblID.Text <> "" Then
                Base.Execute("DELETE * FROM M_INTRA_2_QUATER WHERE ID=" & CLng(lblID.Text))
            End If
            If rptcListaQuater.RowCount > 0 Then
                pgbTempo.Maximum = dsQuater.Tables("M_INTRA_2_QUATER").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_2_QUATER", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                For i = 0 To dsQuater.Tables("M_INTRA_2_QUATER").Rows.Count - 1
                    rw = dsQuater.Tables("M_INTRA_2_QUATER").Rows(i)
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto
                        db.Fields("C02STATO").Value = rw("C02STATO")
                        db.Fields("C03CODICEIVA").Value = rw("C03CODICEIVA")
                        db.Fields("C04AMMONTAREEURO").Value = rw("C04AMMONTAREEURO")
                        db.Fields("C05AMMONTAREVALUTA").Value = rw("C05AMMONTAREVALUTA")
                        db.Fields("C06NUMEROFT").Value = rw("C06NUMEROFT")
                        db.Fields("C07DATAFT").Value = rw("C07DATAFT")
                        db.Fields("C08CODICESERVIZIO").Value = rw("C08CODICESERVIZIO")
                        db.Fields("C09MODEROGAZIONE").Value = rw("C09MODEROGAZIONE")
                        db.Fields("C10MODINCASSO").Value = rw("C10MODINCASSO")
                        db.Fields("C11PAESEPAG").Value = rw("C11PAESEPAG")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If

            ' Same delete-and-rebuild pattern for the QUINQUIES section, the last one of this
            ' branch.
            If lblID.Text <> "" Then
                Base.Execute("DELETE * FROM M_INTRA_2_QUINQUIES WHERE ID=" & CLng(lblID.Text) & "")
            End If
            If rptcListaQuinquies.RowCount > 0 Then
                pgbTempo.Maximum = dsQuinquies.Tables("M_INTRA_2_QUINQUIES").Rows.Count
                pgbTempo.Value = pgbTempo.Minimum

                db.Open("SELECT * FROM M_INTRA_2_QUINQUIES", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                IndiceSalto = 0
                Dim rw As DataRow

                For i = 0 To dsQuinquies.Tables("M_INTRA_2_QUINQUIES").Rows.Count - 1
                    rw = dsQuinquies.Tables("M_INTRA_2_QUINQUIES").Rows(i)
                    If rw.RowState <> DataRowState.Deleted Then
                        IndiceSalto = IndiceSalto + 1

                        db.AddNew()
                        db.Fields("ID").Value = CLng(lblID.Text)
                        db.Fields("CodiceAna").Value = CodAnaAzienda
                        db.Fields("ANNO").Value = Anno
                        db.Fields("PERIODICITA").Value = Periodicita
                        db.Fields("PERIODO").Value = NumeroMese
                        db.Fields("C01PROGRESSIVO").Value = IndiceSalto

                        db.Fields("C02SEZDOGANALE").Value = rw("C02SEZDOGANALE")
                        db.Fields("C03ANNO").Value = rw("C03ANNO")
                        db.Fields("C04PROTOCOLLO").Value = rw("C04PROTOCOLLO")
                        db.Fields("C05PROGSEZ3").Value = rw("C05PROGSEZ3")
                        db.Fields("C06STATO").Value = rw("C06STATO")
                        db.Fields("C07CODICEIVA").Value = rw("C07CODICEIVA")
                        db.Fields("C08AMMONTAREEURO").Value = rw("C08AMMONTAREEURO")
                        db.Fields("C09AMMONTAREVALUTA").Value = rw("C09AMMONTAREVALUTA")
                        db.Fields("C10NUMEROFT").Value = rw("C10NUMEROFT")
                        db.Fields("C11DATAFT").Value = rw("C11DATAFT")
                        db.Fields("C12CODICESERVIZIO").Value = rw("C12CODICESERVIZIO")
                        db.Fields("C13MODEROGAZIONE").Value = rw("C13MODEROGAZIONE")
                        db.Fields("C14MODINCASSO").Value = rw("C14MODINCASSO")
                        db.Fields("C15PAESEPAG").Value = rw("C15PAESEPAG")
                        db.Update()
                    End If
                    pgbTempo.Value = pgbTempo.Value + 1
                    Application.DoEvents()
                Next

                db.Close()
            End If
        End If

' Reached at the normal end and through Resume Fine from the handler. It puts back the cursor and
' the enabled state, and hides the progress bar in both cases.
Fine:
        Me.Cursor = Cursors.Default
        Me.Enabled = True
        stbPanelLeftTempo.Visible = False
        pgbTempo.Visible = False
        Application.DoEvents()
        ' Needed so that normal execution does not fall through into the error handler.
        Exit Sub

errori:
        ' GestioneERRORE decides how to go on. On "N" the method closes the open recordsets and
        ' leaves through the normal end, which gives the form back. Any other answer resumes at the
        ' statement after the one that failed, so the save carries on with the remaining steps.
        If GestioneERRORE(Err().Number, Err().Description, Me.Text & " Salva", False) = "N" Then
            ' ADO raises an error when Close is called on a recordset that is not open. The State
            ' checks avoid a new error inside the handler.
            If db.State = ObjectStateEnum.adStateOpen Then db.Close()
            If dbA.State = ObjectStateEnum.adStateOpen Then dbA.Close()
            Resume Fine
        Else
            ' The statement that failed is simply skipped. If CLng(lblRighe1.Text) fails, for
            ' example, NRIGHE1 is not assigned and the save goes on with the next field.
            Resume Next
        End If
    End Sub


End Class
