' Builds header-only CSV templates and imports semicolon-separated CSV files into the grids of
' frmModello for the bis, ter, quater and quinquies sections of INTRA-1 and INTRA-2. Load enables
' the four options that match the model on frmModello's first tab and preselects one of them from
' that form's selected tab index. The import copies the chosen file into the Templates folder
' under a fixed name and reads it through the ODBC text driver as a table. It checks the column
' count, then for each row clears the shared basModulo.Dato array, fills and normalises it field
' by field, and passes it to frmModello.AggiungiRiga and frmModello.CalcolaTotali. TogliSpazi and
' VBL do the per-field cleaning and cutting, and SvuotaDato runs before each row because a field
' is only copied into Dato when it is not DBNull.
Imports System.IO
Imports System.Text

''' <summary>
''' Options 1 to 4 stand for INTRA-1 bis, ter, quater and quinquies, and options 5 to 8 for the same
''' four sections of INTRA-2. Both the template generator and the importer test the options in that
''' order and act on the first checked one.
''' </summary>
Public Class frmImportaCSV
    ''' <summary>
    ''' Writes a CSV that holds only the header line for the checked section. Its column count
    ''' equals the count cmdImporta_Click requires for that section: 13, 11, 10, 14, 15, 12, 11 and
    ''' 15 for options 1 to 8.
    ''' </summary>
    Private Sub cmdGeneraFileEsempio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGeneraFileEsempio.Click
        Dim FilePath As String = ""
        'Mod.INTRA-1
        If optModello1.Checked = True Then
            'Mod.Int-1 bis
            SaveFileDialogCSV.FileName = "intra1bis.csv"
        ElseIf optModello2.Checked = True Then
            'Mod.Int-1 ter
            SaveFileDialogCSV.FileName = "intra1ter.csv"
        ElseIf optModello3.Checked = True Then
            'Mod.Int-1 quater
            SaveFileDialogCSV.FileName = "intra1quater.csv"
        ElseIf optModello4.Checked = True Then
            'Mod.Int-1 quinquies
            SaveFileDialogCSV.FileName = "intra1quinquies.csv"
        ElseIf optModello5.Checked = True Then
            'Mod.Int-2 bis
            SaveFileDialogCSV.FileName = "intra2bis.csv"
        ElseIf optModello6.Checked = True Then
            'Mod.Int-2 ter
            SaveFileDialogCSV.FileName = "intra2ter.csv"
        ElseIf optModello7.Checked = True Then
            'Mod.Int-2 quater
            SaveFileDialogCSV.FileName = "intra2quater.csv"
        ElseIf optModello8.Checked = True Then
            'Mod.Int-2 quinquies
            SaveFileDialogCSV.FileName = "intra2quinquies.csv"
        End If
        ' The suggested file name has already been set from the checked option. The dialog opens
        ' in the user's Documents folder.
        SaveFileDialogCSV.Title = "Crea file CSV"
        SaveFileDialogCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancel leaves at once, before the form is disabled and before anything is deleted or
        ' written.
        If SaveFileDialogCSV.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        FilePath = SaveFileDialogCSV.FileName
        ' An empty name is handled like a cancel, so nothing is deleted.
        If FilePath = "" Then Exit Sub
        ' The form stays disabled with a wait cursor while the file is written. Both are restored
        ' only after the completion message has been closed.
        Me.Enabled = False
        Me.UseWaitCursor = True
        ' A file already at the chosen path is deleted before the writer creates a new one.
        If File.Exists(FilePath) = True Then
            Kill(FilePath)
        End If
        If optModello1.Checked = True Then
            ' Every column name ends with a semicolon except the last, and no line break is
            ' written, so the file is a single header line. Passing Encoding.UTF8 to StreamWriter
            ' also puts the UTF-8 byte-order mark at the start of the file.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                ' The C-number prefixes follow the column order. The importer reads fields by
                ' position, so these names only guide whoever fills the file.
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 STATO;")
                sw.Write("C03 CODICE IVA;")
                sw.Write("C04 AMMONTARE EURO;")
                sw.Write("C05 NATURA TRANS;")
                sw.Write("C06 NOMENCLATURA;")
                sw.Write("C07 MASSA NETTA;")
                sw.Write("C08 UNITA SUPPLEMENTARI;")
                sw.Write("C09 VAL STAT EURO;")
                sw.Write("C10 CON CONS;")
                sw.Write("C11 MODO TRASP;")
                sw.Write("C12 PAESE DEST;")
                ' The last name has no trailing separator, which keeps this header at exactly 13
                ' fields, the count the INTRA-1 bis import requires.
                sw.Write("C13 PROV ORIG")
                ' Close flushes the header to disk, and the Using block then disposes the writer.
                sw.Close()
            End Using
        ElseIf optModello2.Checked = True Then
            ' INTRA-1 ter layout: 11 columns, with MESE, TRIMESTRE, ANNO and a SEGNO column ahead
            ' of the amount.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 MESE;")
                sw.Write("C03 TRIMESTRE;")
                sw.Write("C04 ANNO;")
                sw.Write("C05 STATO;")
                sw.Write("C06 CODICEIVA;")
                sw.Write("C07 SEGNO;")
                sw.Write("C08 AMMONTAREEURO;")
                sw.Write("C09 NATURATRANS;")
                sw.Write("C10 NOMENCLATURA;")
                sw.Write("C11 VAL STAT EURO")
                sw.Close()
            End Using
        ElseIf optModello3.Checked = True Then
            ' INTRA-1 quater layout: 10 columns, carrying invoice number and date, service code
            ' and the two method columns before the payment country.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 STATO;")
                sw.Write("C03 CODICE IVA;")
                sw.Write("C04 AMMONTARE EURO;")
                sw.Write("C05 NUMERO FT;")
                sw.Write("C06 DATA FT;")
                sw.Write("C07 CODICE SERVIZIO;")
                sw.Write("C08 MOD EROGAZIONE;")
                sw.Write("C09 MOD INCASSO;")
                sw.Write("C10 PAESE PAG")
                sw.Close()
            End Using
        ElseIf optModello4.Checked = True Then
            ' INTRA-1 quinquies layout: 14 columns. The quater columns are preceded by SEZ
            ' DOGANALE, ANNO, PROTOCOLLO and PROG SEZ 3.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 SEZ DOGANALE;")
                sw.Write("C03 ANNO;")
                sw.Write("C04 PROTOCOLLO;")
                sw.Write("C05 PROG SEZ 3;")
                sw.Write("C06 STATO;")
                sw.Write("C07 CODICE IVA;")
                sw.Write("C08 AMMONTARE EURO;")
                sw.Write("C09 NUMERO FT;")
                sw.Write("C10 DATA FT;")
                sw.Write("C11 CODICE SERVIZIO;")
                sw.Write("C12 MOD EROGAZIONE;")
                sw.Write("C13 MOD INCASSO;")
                sw.Write("C14 PAESE PAG")
                sw.Close()
            End Using
        ElseIf optModello5.Checked = True Then
            ' INTRA-2 bis layout: 15 columns. It adds AMMONTARE VALUTA after the euro amount and
            ' ends with three country and province columns.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 STATO;")
                sw.Write("C03 CODICE IVA;")
                sw.Write("C04 AMMONTARE EURO;")
                sw.Write("C05 AMMONTARE VALUTA;")
                sw.Write("C06 NATURA TRANS;")
                sw.Write("C07 NOMENCLATURA;")
                sw.Write("C08 MASSA NETTA;")
                sw.Write("C09 UNITA SUPPLEMENTARI;")
                sw.Write("C10 VAL STAT EURO;")
                sw.Write("C11 CONCONS;")
                sw.Write("C12 MODO TRASP;")
                sw.Write("C13 PAESE PROV;")
                sw.Write("C14 PROV ORIG;")
                sw.Write("C15 PROV DEST")
                sw.Close()
            End Using
        ElseIf optModello6.Checked = True Then
            ' INTRA-2 ter layout: 12 columns. It is the INTRA-1 ter layout with AMMONTARE VALUTA
            ' inserted after the euro amount.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 MESE;")
                sw.Write("C03 TRIMESTRE;")
                sw.Write("C04 ANNO;")
                sw.Write("C05 STATO;")
                sw.Write("C06 CODICE IVA;")
                sw.Write("C07 SEGNO;")
                sw.Write("C08 AMMONTARE EURO;")
                sw.Write("C09 AMMONTARE VALUTA;")
                sw.Write("C10 NATURATRANS;")
                sw.Write("C11 NOMENCLATURA;")
                sw.Write("C12 VAL STAT EURO")
                sw.Close()
            End Using
        ElseIf optModello7.Checked = True Then
            ' INTRA-2 quater layout: 11 columns. It is the INTRA-1 quater layout with AMMONTARE
            ' VALUTA after the euro amount.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 STATO;")
                sw.Write("C03 CODICE IVA;")
                sw.Write("C04 AMMONTARE EURO;")
                sw.Write("C05 AMMONTARE VALUTA;")
                sw.Write("C06 NUMERO FT;")
                sw.Write("C07 DATA FT;")
                sw.Write("C08 CODICE SERVIZIO;")
                sw.Write("C09 MOD EROGAZIONE;")
                sw.Write("C10 MOD INCASSO;")
                sw.Write("C11 PAESE PAG")
                sw.Close()
            End Using
        ElseIf optModello8.Checked = True Then
            ' INTRA-2 quinquies layout: 15 columns. It is the INTRA-1 quinquies layout with
            ' AMMONTARE VALUTA after the euro amount.
            Using sw As New StreamWriter(FilePath, False, Encoding.UTF8)
                sw.Write("C01 PROGRESSIVO;")
                sw.Write("C02 SEZ DOGANALE;")
                sw.Write("C03 ANNO;")
                sw.Write("C04 PROTOCOLLO;")
                sw.Write("C05 PROG SEZ 3;")
                sw.Write("C06 STATO;")
                sw.Write("C07 CODICE IVA;")
                sw.Write("C08 AMMONTARE EURO;")
                sw.Write("C09 AMMONTARE VALUTA;")
                sw.Write("C10 NUMERO FT;")
                sw.Write("C11 DATA FT;")
                sw.Write("C12 CODICE SERVIZIO;")
                sw.Write("C13 MOD EROGAZIONE;")
                sw.Write("C14 MOD INCASSO;")
                sw.Write("C15 PAESE PAG")
                sw.Close()
            End Using
        End If
        ' The message appears while the form is still disabled, so the user must acknowledge it
        ' before the form can be used again.
        MsgBox("Creazione file ultimata.", MsgBoxStyle.Information, "Crea file")
        Me.Enabled = True
        Me.UseWaitCursor = False
    End Sub

    ''' <summary>
    ''' Imports one CSV file into the frmModello grid for the checked section. Every branch runs the
    ''' same steps. It writes the schema through CreateSchemaFile, copies the file to the Templates
    ''' folder under the section's fixed name and opens it as a table. It rejects the file if the
    ''' column count differs, optionally skips the first row, then converts each remaining row into
    ''' grid values and totals.
    ''' </summary>
    Private Sub cmdImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImporta.Click
        ' Any runtime error jumps to ErroreGestito. When GestioneERRORE returns "N" the sub closes
        ' the file, gives the form back and ends there. Any other answer resumes at the statement
        ' after the one that failed, so the import carries on from that point.
        On Error GoTo ErroreGestito

        Dim FilePath As String

        ' The Templates folder is the working folder for the text driver: schema.ini and the
        ' copied CSV both go there, and DBQ and DefaultDir point at it. The trailing backslash
        ' lets file names be appended directly.
        Dim PathTemplate As String = Environment.GetFolderPath(Environment.SpecialFolder.Templates) & "\"

        ' One connection and one recordset serve whichever branch runs. The error handler closes
        ' each of them only if it is still open.
        Dim dbsO As New ADODB.Connection
        Dim rstO As New ADODB.Recordset


        OpenFileDialogCSV.Title = "Seleziona file CSV"
        OpenFileDialogCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancelling the dialog leaves before the form is disabled or any file is touched.
        If OpenFileDialogCSV.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        FilePath = OpenFileDialogCSV.FileName


        ' Only a non-empty path starts an import. With an empty path the code goes straight to the
        ' finishing block below and still shows the completion message.
        If FilePath <> "" Then
            Me.Enabled = False
            Me.UseWaitCursor = True

            ' Panel 0 of the status bar carries the progress text and panel 1 the progress bar.
            ' The finishing block clears the text and hides the bar.
            UiStatusBar1.Panels(0).Text = "Importazioni dati modello... Attendere."

            ' A schema.ini left over from an earlier import is removed before the schema for the
            ' chosen section is created.
            If File.Exists(PathTemplate & "schema.ini") = True Then
                Kill(PathTemplate & "schema.ini")
            End If

            'Mod.INTRA-1
            If optModello1.Checked = True Then
                'Mod.Int-1 bis
                CreateSchemaFile(PathTemplate, "intra1bis.csv", 13)

                ' File.Copy without an overwrite flag throws when the target exists, so the
                ' previous copy is deleted first.
                If File.Exists(PathTemplate & "intra1bis.csv") = True Then
                    Kill(PathTemplate & "intra1bis.csv")
                End If


                ' The user's file is copied rather than read in place. That way the driver finds
                ' it under intra1bis.csv, the name the SELECT uses as its table name, whatever the
                ' original file was called.
                File.Copy(FilePath, PathTemplate & "intra1bis.csv")

                ' MSDASQL reaches the ODBC data source named Text Files. With DBQ and DefaultDir
                ' on the Templates folder, any file in that folder can be queried as a table.
                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                ' The static cursor is what lets RecordCount give the row count used for the progress
                ' bar.
                rstO.Open("SELECT * FROM intra1bis.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                ' An empty file leaves EOF True here. The column check, the progress bar and the
                ' loop are then all skipped, and the import still reports completion.
                If rstO.EOF = False Then
                    ' Moving to the last record and back fetches every row and leaves the cursor
                    ' on the first record before Fields.Count and RecordCount are read.
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 13 Then
                        ' Only the number of columns is checked, not their names or content. A
                        ' 13-column file with its columns in another order is imported by position
                        ' as it stands.
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 13 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        ' Both objects are closed and the form is enabled again before leaving,
                        ' because this exit skips the finishing block at the end of the sub.
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    ' RecordCount includes a header row when there is one. That is why the header
                    ' skip below advances the bar by one.
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    ' When the checkbox says the first CSV line holds column names, that record is
                    ' stepped over without being imported. The bar still counts it.
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        ' DoEvents lets the status bar repaint. The form is already disabled, so
                        ' the user cannot start another import meanwhile.
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If

                ' INTRA-1 bis rows are added to frmModello.rptcListaBis.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaBis
                Do Until rstO.EOF
                    ' Each field below is copied only when it is not DBNull. Clearing Dato first
                    ' makes every slot an empty string, so a null field cannot inherit the value
                    ' from the previous row.
                    Call SvuotaDato()
                    ' The flag stays True from the first row until the loop ends, and it is
                    ' cleared once the recordset is closed.
                    InsRigoDaImportazione = True
                    ' Slot 1 gets "1", but the grid call starts from slot 2. Slot n holds CSV
                    ' column n-1, so column 0 (PROGRESSIVO) is never read.
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        ' The state loses spaces and punctuation and keeps two characters, so
                        ' "I.T." becomes "IT". Letter case is not changed.
                        basModulo.Dato(2) = VBL(TogliSpazi(rstO.Fields(1).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        ' The VAT code loses spaces, dots, dashes, colons, semicolons and commas
                        ' and is cut to 12 characters. For example, "IT 123.456-789-01" becomes
                        ' "IT12345678901" and then "IT1234567890".
                        basModulo.Dato(3) = VBL(TogliSpazi(rstO.Fields(2).Value), 12) 'C.F.
                    End If
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Ammontare euro
                    End If
                    ' An empty or non-numeric amount becomes 0, so CLng on the next line always
                    ' receives a number.
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "0"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "0"
                    ' CLng rounds to a whole number, halves going to the even neighbour: 1234,5
                    ' becomes 1234 and 1235,5 becomes 1236 when the culture uses a decimal comma.
                    ' A value beyond the Long range raises an overflow, which jumps to
                    ' ErroreGestito.
                    basModulo.Dato(4) = CStr(CLng(basModulo.Dato(4)))
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        ' Only the first character of the transaction-nature field is kept. A null
                        ' field leaves the slot empty.
                        basModulo.Dato(5) = VBL(Trim(rstO.Fields(4).Value), 1) 'Natura trans.
                    End If
                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        ' The nomenclature code is stripped and cut to 8 characters, so
                        ' "8471.30.00" becomes "84713000". A result that still holds letters fails
                        ' IsNumeric and becomes 0.
                        basModulo.Dato(6) = VBL(TogliSpazi(rstO.Fields(5).Value), 8) 'Nomenclatura
                    End If
                    If Trim(basModulo.Dato(6)) = "" Then basModulo.Dato(6) = "0"
                    If IsNumeric(basModulo.Dato(6)) = False Then basModulo.Dato(6) = "0"
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        ' MASSA NETTA, UNITA SUPPLEMENTARI and VAL STAT are only trimmed. They
                        ' keep any decimals and are not rounded, but an empty or non-numeric value
                        ' becomes 0.
                        basModulo.Dato(7) = Trim(rstO.Fields(6).Value) 'Massa netta
                    End If
                    If Trim(basModulo.Dato(7)) = "" Then basModulo.Dato(7) = "0"
                    If IsNumeric(basModulo.Dato(7)) = False Then basModulo.Dato(7) = "0"
                    If IsDBNull(rstO.Fields(7).Value) = False Then
                        basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Unità suppl.
                    End If
                    If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                    If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                    If IsDBNull(rstO.Fields(8).Value) = False Then
                        basModulo.Dato(9) = Trim(rstO.Fields(8).Value) 'Val.statistico
                    End If
                    If Trim(basModulo.Dato(9)) = "" Then basModulo.Dato(9) = "0"
                    If IsNumeric(basModulo.Dato(9)) = False Then basModulo.Dato(9) = "0"
                    If IsDBNull(rstO.Fields(9).Value) = False Then
                        ' This field is cut to 3 characters without removing punctuation. An empty
                        ' field stays empty.
                        basModulo.Dato(10) = VBL(Trim(rstO.Fields(9).Value), 3) 'Paesi continuo consegne
                    End If
                    If IsDBNull(rstO.Fields(10).Value) = False Then
                        ' The transport mode becomes 0 when empty or non-numeric. It is not cut to
                        ' any length.
                        basModulo.Dato(11) = Trim(rstO.Fields(10).Value) 'Modo di trasporto
                    End If
                    If Trim(basModulo.Dato(11)) = "" Then basModulo.Dato(11) = "0"
                    If IsNumeric(basModulo.Dato(11)) = False Then basModulo.Dato(11) = "0"
                    If IsDBNull(rstO.Fields(11).Value) = False Then
                        ' The origin country and province are trimmed and cut to 2 characters.
                        ' Punctuation is kept, so "M.I." would become "M.".
                        basModulo.Dato(12) = VBL(Trim(rstO.Fields(11).Value), 2) 'Paese origine
                    End If
                    If IsDBNull(rstO.Fields(12).Value) = False Then
                        basModulo.Dato(13) = VBL(Trim(rstO.Fields(12).Value), 2) 'Provincia di origine
                    End If
                    ' Slot 14 always carries the fixed text "Nessun controllo" as the last value
                    ' passed to AggiungiRiga.
                    basModulo.Dato(14) = "Nessun controllo"


                    ' AggiungiRiga receives slots 2 to 14 in the order of the CSV columns after
                    ' PROGRESSIVO, followed by the fixed text. The second argument is False on
                    ' every call in this sub.
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11), basModulo.Dato(12), basModulo.Dato(13), basModulo.Dato(14))

                    ' CalcolaTotali is called once per row, after the row is added, with the
                    ' rounded euro amount from slot 4.
                    Call frmModello.CalcolaTotali(myGrid, 0, basModulo.Dato(4), False)
                    ' DoEvents after each row lets the grid and the status bar repaint during a
                    ' long import.
                    Application.DoEvents()

                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()

                InsRigoDaImportazione = False
                ' The bar goes back to 0 but stays visible until the finishing block hides it.
                UiStatusBar1.Panels(1).ProgressBarValue = 0

                '-----------------------------

            ElseIf optModello2.Checked = True Then
                'Mod.Int-1 ter
                CreateSchemaFile(PathTemplate, "intra1ter.csv", 11)

                ' INTRA-1 ter is copied as intra1ter.csv and read with an 11-column schema.
                If File.Exists(PathTemplate & "intra1ter.csv") = True Then
                    Kill(PathTemplate & "intra1ter.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra1ter.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                ' This branch uses the same static, read-only cursor as the bis branch, and it is
                ' again needed for RecordCount.
                rstO.Open("SELECT * FROM intra1ter.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 11 Then
                        ' Exactly 11 columns are required. A 12-column file is reported with its
                        ' count and nothing from it is imported.
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 11 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If

                ' INTRA-1 ter rows are added to frmModello.rptcListaTer.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaTer
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        ' Month and quarter are trimmed and become 0 when empty or non-numeric. No
                        ' range is checked, so a month of 13 is passed on as it is.
                        basModulo.Dato(2) = Trim(rstO.Fields(1).Value) 'Mese
                    End If
                    If Trim(basModulo.Dato(2)) = "" Then basModulo.Dato(2) = "0"
                    If IsNumeric(basModulo.Dato(2)) = False Then basModulo.Dato(2) = "0"
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        basModulo.Dato(3) = Trim(rstO.Fields(2).Value) 'Trimestre
                    End If
                    If Trim(basModulo.Dato(3)) = "" Then basModulo.Dato(3) = "0"
                    If IsNumeric(basModulo.Dato(3)) = False Then basModulo.Dato(3) = "0"
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        ' The year becomes "19" when empty or non-numeric, and exactly "2019" is
                        ' shortened to "19". Any other number, such as "2018" or "20", is kept as
                        ' typed.
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Anno
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "19"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "19"
                    If Trim(basModulo.Dato(4)) = "2019" Then basModulo.Dato(4) = "19"
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        ' The state is cleaned and cut to 2 characters, and the VAT code to 12, as
                        ' in the bis branch.
                        basModulo.Dato(5) = VBL(TogliSpazi(rstO.Fields(4).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        basModulo.Dato(6) = VBL(TogliSpazi(rstO.Fields(5).Value), 12) 'C.F.
                    End If
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        ' The sign is the first character of its field. Anything other than "-" or
                        ' "+", including an empty or null field, is stored as "-". So "+10" keeps
                        ' "+", and "x" becomes "-".
                        basModulo.Dato(7) = VBL(Trim(rstO.Fields(6).Value), 1) 'Segno
                    End If
                    If basModulo.Dato(7) <> "-" Then
                        If basModulo.Dato(7) <> "+" Then
                            basModulo.Dato(7) = "-"
                        End If
                    End If
                    If IsDBNull(rstO.Fields(7).Value) = False Then
                        basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Ammontare euro
                    End If
                    If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                    If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                    ' The euro amount is rounded to a Long as in the bis branch. The sign stays in
                    ' slot 7 and is not applied to this slot.
                    basModulo.Dato(8) = CStr(CLng(basModulo.Dato(8)))
                    If IsDBNull(rstO.Fields(8).Value) = False Then
                        basModulo.Dato(9) = VBL(Trim(rstO.Fields(8).Value), 1) 'Natura trans.
                    End If
                    If IsDBNull(rstO.Fields(9).Value) = False Then
                        ' The nomenclature code is cleaned, cut to 8 characters and forced to 0 if
                        ' not numeric, as in the bis branch.
                        basModulo.Dato(10) = VBL(TogliSpazi(rstO.Fields(9).Value), 8) 'Nomenclatura
                    End If
                    If Trim(basModulo.Dato(10)) = "" Then basModulo.Dato(10) = "0"
                    If IsNumeric(basModulo.Dato(10)) = False Then basModulo.Dato(10) = "0"
                    If IsDBNull(rstO.Fields(10).Value) = False Then
                        basModulo.Dato(11) = Trim(rstO.Fields(10).Value) 'Val.statistico
                    End If
                    If Trim(basModulo.Dato(11)) = "" Then basModulo.Dato(11) = "0"
                    If IsNumeric(basModulo.Dato(11)) = False Then basModulo.Dato(11) = "0"

                    ' AggiungiRiga receives the sign and the unsigned amount as separate values,
                    ' in slots 7 and 8.
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11))

                    ' DatoImportoNuovo carries the signed amount to CalcolaTotali. Sign "-" with
                    ' amount "150" gives -150, and sign "+" gives 150. It is set to 0 first so it
                    ' never holds the previous row's value.
                    DatoImportoNuovo = 0
                    If basModulo.Dato(7) = "-" Then
                        If IsNumeric(basModulo.Dato(8)) = True Then
                            DatoImportoNuovo = CDbl(basModulo.Dato(8)) * -1
                        End If
                    Else
                        If IsNumeric(basModulo.Dato(8)) = True Then
                            DatoImportoNuovo = CDbl(basModulo.Dato(8))
                        End If
                    End If
                    Call frmModello.CalcolaTotali(myGrid, 0, DatoImportoNuovo, False)
                    Application.DoEvents()

                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()

                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                '---------------------

            ElseIf optModello3.Checked = True Then
                'Mod.Int-1 quater
                CreateSchemaFile(PathTemplate, "intra1quater.csv", 10)

                ' INTRA-1 quater is copied as intra1quater.csv and read with a 10-column schema.
                If File.Exists(PathTemplate & "intra1quater.csv") = True Then
                    Kill(PathTemplate & "intra1quater.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra1quater.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                ' Opening the table also parses the copy, so a file the driver cannot read fails
                ' here and goes to the error handler.
                rstO.Open("SELECT * FROM intra1quater.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 10 Then
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 10 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If

                ' INTRA-1 quater rows are added to frmModello.rptcListaQuater.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaQuater
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        basModulo.Dato(2) = VBL(TogliSpazi(rstO.Fields(1).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        basModulo.Dato(3) = VBL(TogliSpazi(rstO.Fields(2).Value), 12) 'C.F.
                    End If
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Ammontare euro
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "0"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "0"
                    ' The amount is rounded with CLng like every euro amount in this sub, and it
                    ' is the value later passed to the totals.
                    basModulo.Dato(4) = CStr(CLng(basModulo.Dato(4)))
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        ' The invoice number is trimmed and cut to 15 characters. Spaces and
                        ' punctuation inside it are kept.
                        basModulo.Dato(5) = VBL(Trim(rstO.Fields(4).Value), 15) 'Num.operazione
                    End If

                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        basModulo.Dato(6) = Trim(rstO.Fields(5).Value) 'Data Operazione
                    End If
                    ' A value IsDate cannot parse is emptied. A valid one is rewritten as day,
                    ' month and two-digit year, so "2019-03-05" becomes "05/03/19". Ambiguous
                    ' dates such as 03/05/2019 are read by the current culture's rules, and the
                    ' "/" in the pattern is that culture's date separator.
                    If IsDate(basModulo.Dato(6)) = False Then basModulo.Dato(6) = ""
                    If IsDate(basModulo.Dato(6)) = True Then
                        basModulo.Dato(6) = Format(CDate(basModulo.Dato(6)), "dd/MM/yy")
                    End If
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        ' The service code is stripped of spaces and punctuation and cut to 6
                        ' characters, so "12.34.56" becomes "123456". A non-numeric result becomes
                        ' 0.
                        basModulo.Dato(7) = VBL(TogliSpazi(rstO.Fields(6).Value), 6) 'Cod.servizio
                    End If
                    If Trim(basModulo.Dato(7)) = "" Then basModulo.Dato(7) = "0"
                    If IsNumeric(basModulo.Dato(7)) = False Then basModulo.Dato(7) = "0"
                    If IsDBNull(rstO.Fields(7).Value) = False Then
                        basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Mod.erogazione
                    End If
                    ' The delivery method accepts a single letter. "R" becomes "R - A più
                    ' riprese". Every other value, including an empty field, another letter or a
                    ' longer text such as "RR", becomes "I - Istantanea".
                    If Len(basModulo.Dato(8)) = 1 Then
                        Select Case basModulo.Dato(8)
                            Case "I"
                                basModulo.Dato(8) = "I - Istantanea"
                            Case "R"
                                basModulo.Dato(8) = "R - A più riprese"
                            Case Else
                                basModulo.Dato(8) = "I - Istantanea"
                        End Select
                    Else
                        basModulo.Dato(8) = "I - Istantanea"
                    End If

                    If IsDBNull(rstO.Fields(8).Value) = False Then
                        basModulo.Dato(9) = Trim(rstO.Fields(8).Value) 'Mod.incasso
                    End If
                    ' For the collection method, a single "A" or "B" gets its label. "X", any
                    ' other single character, an empty field or a longer text all become "X -
                    ' Altro".
                    If Len(basModulo.Dato(9)) = 1 Then
                        Select Case basModulo.Dato(9)
                            Case "A"
                                basModulo.Dato(9) = "A - Accredito"
                            Case "B"
                                basModulo.Dato(9) = "B - Bonifico"
                            Case "X"
                                basModulo.Dato(9) = "X - Altro"
                            Case Else
                                basModulo.Dato(9) = "X - Altro"
                        End Select
                    Else
                        basModulo.Dato(9) = "X - Altro"
                    End If
                    If IsDBNull(rstO.Fields(9).Value) = False Then
                        ' The destination country is stripped of spaces and punctuation and cut to
                        ' 2 characters.
                        basModulo.Dato(10) = VBL(TogliSpazi(rstO.Fields(9).Value), 2) 'Paese dest.
                    End If
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10))
                    ' The euro amount goes to the totals unsigned, since this layout has no sign
                    ' column.
                    Call frmModello.CalcolaTotali(myGrid, 0, basModulo.Dato(4), False)

                    ' The bar advances once per data row. With a header skipped, it ends at
                    ' RecordCount.
                    UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                    Application.DoEvents()

                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()
                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                '---------------------

            ElseIf optModello4.Checked = True Then
                'Mod.Int-1 quinquies
                CreateSchemaFile(PathTemplate, "intra1quinquies.csv", 14)

                ' INTRA-1 quinquies is copied as intra1quinquies.csv and read with a 14-column
                ' schema.
                If File.Exists(PathTemplate & "intra1quinquies.csv") = True Then
                    Kill(PathTemplate & "intra1quinquies.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra1quinquies.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                ' The table name in the SELECT must match the copy name above, or the driver
                ' cannot find the table.
                rstO.Open("SELECT * FROM intra1quinquies.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 14 Then
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 14 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If


                ' INTRA-1 quinquies rows are added to frmModello.rptcListaQuinquies.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaQuinquies
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        ' The month is trimmed and becomes 0 when empty or non-numeric.
                        basModulo.Dato(2) = Trim(rstO.Fields(1).Value) 'Mese
                    End If
                    If Trim(basModulo.Dato(2)) = "" Then basModulo.Dato(2) = "0"
                    If IsNumeric(basModulo.Dato(2)) = False Then basModulo.Dato(2) = "0"
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        ' The year follows the same rule as the ter section: empty or non-numeric
                        ' gives "19", and "2019" is shortened to "19".
                        basModulo.Dato(3) = Trim(rstO.Fields(2).Value) 'Anno
                    End If
                    If Trim(basModulo.Dato(3)) = "" Then basModulo.Dato(3) = "19"
                    If IsNumeric(basModulo.Dato(3)) = False Then basModulo.Dato(3) = "19"
                    If Trim(basModulo.Dato(3)) = "2019" Then basModulo.Dato(3) = "19"
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        ' PROTOCOLLO and PROG SEZ 3 are trimmed and become 0 when empty or
                        ' non-numeric. They are neither rounded nor cut to a length.
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Protocollo
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "0"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "0"
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        basModulo.Dato(5) = Trim(rstO.Fields(4).Value) 'Prog.sezione 3
                    End If
                    If Trim(basModulo.Dato(5)) = "" Then basModulo.Dato(5) = "0"
                    If IsNumeric(basModulo.Dato(5)) = False Then basModulo.Dato(5) = "0"
                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        ' The state (2 characters) and the VAT code (12 characters) are cleaned
                        ' before the test below, so a field that holds only punctuation counts as
                        ' empty.
                        basModulo.Dato(6) = VBL(TogliSpazi(rstO.Fields(5).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        basModulo.Dato(7) = VBL(TogliSpazi(rstO.Fields(6).Value), 12) 'C.F.
                    End If
                    ' The rest of the row is read only when both the state and the VAT code are
                    ' non-empty. Otherwise CSV columns 7 to 13 are ignored and slots 8 to 14 get
                    ' the fixed defaults in the Else part, so the row is still added, with amount
                    ' 0.
                    If basModulo.Dato(6) <> "" And basModulo.Dato(7) <> "" Then
                        If IsDBNull(rstO.Fields(7).Value) = False Then
                            basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Ammontare euro
                        End If
                        If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                        If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                        ' Only rows that pass the state and VAT test reach this rounding, so an
                        ' overflowing amount on a row without a state cannot raise an error.
                        basModulo.Dato(8) = CStr(CLng(basModulo.Dato(8)))
                        If IsDBNull(rstO.Fields(8).Value) = False Then
                            basModulo.Dato(9) = VBL(Trim(rstO.Fields(8).Value), 15) 'Num.operazione
                        End If

                        If IsDBNull(rstO.Fields(9).Value) = False Then
                            basModulo.Dato(10) = Trim(rstO.Fields(9).Value) 'Data Operazione
                        End If
                        If IsDate(basModulo.Dato(10)) = False Then basModulo.Dato(10) = ""
                        If IsDate(basModulo.Dato(10)) = True Then
                            ' The date is reformatted to dd/MM/yy as in the quater branch, and an
                            ' unreadable date is emptied.
                            basModulo.Dato(10) = Format(CDate(basModulo.Dato(10)), "dd/MM/yy")
                        End If
                        If IsDBNull(rstO.Fields(10).Value) = False Then
                            basModulo.Dato(11) = VBL(TogliSpazi(rstO.Fields(10).Value), 6) 'Cod.servizio
                        End If
                        If Trim(basModulo.Dato(11)) = "" Then basModulo.Dato(11) = "0"
                        If IsNumeric(basModulo.Dato(11)) = False Then basModulo.Dato(11) = "0"
                        If IsDBNull(rstO.Fields(11).Value) = False Then
                            basModulo.Dato(12) = Trim(rstO.Fields(11).Value) 'Mod.erogazione
                        End If
                        ' The delivery and collection methods are mapped to their labels by the
                        ' same rules as in the quater branch.
                        If Len(basModulo.Dato(12)) = 1 Then
                            Select Case basModulo.Dato(12)
                                Case "I"
                                    basModulo.Dato(12) = "I - Istantanea"
                                Case "R"
                                    basModulo.Dato(12) = "R - A più riprese"
                                Case Else
                                    basModulo.Dato(12) = "I - Istantanea"
                            End Select
                        Else
                            basModulo.Dato(12) = "I - Istantanea"
                        End If

                        If IsDBNull(rstO.Fields(12).Value) = False Then
                            basModulo.Dato(13) = Trim(rstO.Fields(12).Value) 'Mod.incasso
                        End If
                        If Len(basModulo.Dato(13)) = 1 Then
                            Select Case basModulo.Dato(13)
                                Case "A"
                                    basModulo.Dato(13) = "A - Accredito"
                                Case "B"
                                    basModulo.Dato(13) = "B - Bonifico"
                                Case "X"
                                    basModulo.Dato(13) = "X - Altro"
                                Case Else
                                    basModulo.Dato(13) = "X - Altro"
                            End Select
                        Else
                            basModulo.Dato(13) = "X - Altro"
                        End If
                        If IsDBNull(rstO.Fields(13).Value) = False Then
                            basModulo.Dato(14) = VBL(TogliSpazi(rstO.Fields(13).Value), 2) 'Paese dest.
                        End If

                    Else
                        ' These are the defaults for a row without state or VAT code: amount and
                        ' service code 0, and every other slot empty. That includes the two method
                        ' slots, which on the other path always get a label.
                        basModulo.Dato(8) = "0"
                        basModulo.Dato(9) = ""
                        basModulo.Dato(10) = ""
                        basModulo.Dato(11) = "0"
                        basModulo.Dato(12) = ""
                        basModulo.Dato(13) = ""
                        basModulo.Dato(14) = ""
                    End If

                    ' AggiungiRiga receives slots 2 to 14. Here slot 14 is the destination
                    ' country, not a fixed text.
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11), basModulo.Dato(12), basModulo.Dato(13), basModulo.Dato(14))
                    ' The totals receive slot 8, which is the rounded amount, or 0 for a row
                    ' without state or VAT code.
                    Call frmModello.CalcolaTotali(myGrid, 0, basModulo.Dato(8), False)
                    Application.DoEvents()
                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()
                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                ' A final DoEvents repaints the cleared bar before the finishing block runs.
                Application.DoEvents()
                '---------------------

            ElseIf optModello5.Checked = True Then
                'Mod.Int-2 bis
                CreateSchemaFile(PathTemplate, "intra2bis.csv", 15)

                ' INTRA-2 bis is copied as intra2bis.csv and read with a 15-column schema.
                If File.Exists(PathTemplate & "intra2bis.csv") = True Then
                    Kill(PathTemplate & "intra2bis.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra2bis.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                rstO.Open("SELECT * FROM intra2bis.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 15 Then
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 15 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If

                ' INTRA-2 bis rows are added to frmModello.rptcListaBis, the same grid the INTRA-1
                ' bis branch fills. Load enables only one of the two option groups, based on the
                ' caption of frmModello's first tab.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaBis
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        basModulo.Dato(2) = VBL(TogliSpazi(rstO.Fields(1).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        basModulo.Dato(3) = VBL(TogliSpazi(rstO.Fields(2).Value), 12) 'C.F.
                    End If
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Ammontare euro
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "0"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "0"
                    basModulo.Dato(4) = CStr(CLng(basModulo.Dato(4)))
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        ' The currency amount gets the same treatment as the euro amount: it
                        ' becomes 0 when empty or non-numeric, and is otherwise rounded by CLng.
                        basModulo.Dato(5) = Trim(rstO.Fields(4).Value) 'Ammontare valuta
                    End If
                    If Trim(basModulo.Dato(5)) = "" Then basModulo.Dato(5) = "0"
                    If IsNumeric(basModulo.Dato(5)) = False Then basModulo.Dato(5) = "0"
                    basModulo.Dato(5) = CStr(CLng(basModulo.Dato(5)))
                    ' After rounding, the currency amount is set to 0 whenever StatoConValutaEuro
                    ' returns True for the two-letter state in slot 2.
                    If StatoConValutaEuro(basModulo.Dato(2)) = True Then
                        basModulo.Dato(5) = "0"
                    End If


                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        ' Only the first character of the transaction nature is kept.
                        basModulo.Dato(6) = VBL(Trim(rstO.Fields(5).Value), 1) 'Natura trans.
                    End If
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        basModulo.Dato(7) = VBL(TogliSpazi(rstO.Fields(6).Value), 8) 'Nomenclatura
                    End If
                    If Trim(basModulo.Dato(7)) = "" Then basModulo.Dato(7) = "0"
                    If IsNumeric(basModulo.Dato(7)) = False Then basModulo.Dato(7) = "0"
                    If IsDBNull(rstO.Fields(7).Value) = False Then
                        ' Net mass, supplementary units and statistical value are trimmed and
                        ' become 0 when empty or non-numeric, without rounding.
                        basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Massa netta
                    End If
                    If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                    If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                    If IsDBNull(rstO.Fields(8).Value) = False Then
                        basModulo.Dato(9) = Trim(rstO.Fields(8).Value) 'Unità suppl.
                    End If
                    If Trim(basModulo.Dato(9)) = "" Then basModulo.Dato(9) = "0"
                    If IsNumeric(basModulo.Dato(9)) = False Then basModulo.Dato(9) = "0"
                    If IsDBNull(rstO.Fields(9).Value) = False Then
                        basModulo.Dato(10) = Trim(rstO.Fields(9).Value) 'Val.statistico
                    End If
                    If Trim(basModulo.Dato(10)) = "" Then basModulo.Dato(10) = "0"
                    If IsNumeric(basModulo.Dato(10)) = False Then basModulo.Dato(10) = "0"
                    If IsDBNull(rstO.Fields(10).Value) = False Then
                        ' Only the first character of this field is kept, and punctuation is not
                        ' removed.
                        basModulo.Dato(11) = VBL(Trim(rstO.Fields(10).Value), 1) 'Paesi continuo consegne
                    End If
                    If IsDBNull(rstO.Fields(11).Value) = False Then
                        ' The transport mode becomes 0 when empty or non-numeric.
                        basModulo.Dato(12) = Trim(rstO.Fields(11).Value) 'Modo di trasporto
                    End If
                    If Trim(basModulo.Dato(12)) = "" Then basModulo.Dato(12) = "0"
                    If IsNumeric(basModulo.Dato(12)) = False Then basModulo.Dato(12) = "0"
                    If IsDBNull(rstO.Fields(12).Value) = False Then
                        ' The three country and province fields in CSV columns 12 to 14 are
                        ' trimmed and cut to 2 characters each.
                        basModulo.Dato(13) = VBL(Trim(rstO.Fields(12).Value), 2) 'Paese provenienza
                    End If
                    If IsDBNull(rstO.Fields(13).Value) = False Then
                        basModulo.Dato(14) = VBL(Trim(rstO.Fields(13).Value), 2) 'Paese origine
                    End If
                    If IsDBNull(rstO.Fields(14).Value) = False Then
                        basModulo.Dato(15) = VBL(Trim(rstO.Fields(14).Value), 2) 'Paese destinazione
                    End If
                    ' Slot 16 carries the fixed text "Nessun controllo" as the last value for the
                    ' grid.
                    basModulo.Dato(16) = "Nessun controllo"

                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11), basModulo.Dato(12), basModulo.Dato(13), basModulo.Dato(14), basModulo.Dato(15), basModulo.Dato(16))
                    ' Only the rounded euro amount in slot 4 goes to the totals. The currency
                    ' amount in slot 5 does not.
                    Call frmModello.CalcolaTotali(myGrid, 0, basModulo.Dato(4), False)

                    Application.DoEvents()
                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()

                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                Application.DoEvents()
                '-----------------------------

            ElseIf optModello6.Checked = True Then
                'Mod.Int-2 ter
                CreateSchemaFile(PathTemplate, "intra2ter.csv", 12)

                ' INTRA-2 ter is copied as intra2ter.csv and read with a 12-column schema.
                If File.Exists(PathTemplate & "intra2ter.csv") = True Then
                    Kill(PathTemplate & "intra2ter.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra2ter.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                rstO.Open("SELECT * FROM intra2ter.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 12 Then
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 12 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If

                ' INTRA-2 ter rows are added to frmModello.rptcListaTer.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaTer
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        basModulo.Dato(2) = Trim(rstO.Fields(1).Value) 'Mese
                    End If
                    If Trim(basModulo.Dato(2)) = "" Then basModulo.Dato(2) = "0"
                    If IsNumeric(basModulo.Dato(2)) = False Then basModulo.Dato(2) = "0"
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        basModulo.Dato(3) = Trim(rstO.Fields(2).Value) 'Trimestre
                    End If
                    If Trim(basModulo.Dato(3)) = "" Then basModulo.Dato(3) = "0"
                    If IsNumeric(basModulo.Dato(3)) = False Then basModulo.Dato(3) = "0"
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Anno
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "19"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "19"
                    ' The year follows the same rule as the other sections: empty or non-numeric
                    ' gives "19", and "2019" is shortened to "19".
                    If Trim(basModulo.Dato(4)) = "2019" Then basModulo.Dato(4) = "19"
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        basModulo.Dato(5) = VBL(TogliSpazi(rstO.Fields(4).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        basModulo.Dato(6) = VBL(TogliSpazi(rstO.Fields(5).Value), 12) 'C.F.
                    End If
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        ' The sign follows the INTRA-1 ter rule: anything other than "-" or "+"
                        ' becomes "-".
                        basModulo.Dato(7) = VBL(Trim(rstO.Fields(6).Value), 1) 'Segno
                    End If
                    If basModulo.Dato(7) <> "-" Then
                        If basModulo.Dato(7) <> "+" Then
                            basModulo.Dato(7) = "-"
                        End If
                    End If
                    If IsDBNull(rstO.Fields(7).Value) = False Then
                        basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Ammontare euro
                    End If
                    If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                    If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                    basModulo.Dato(8) = CStr(CLng(basModulo.Dato(8)))
                    If IsDBNull(rstO.Fields(8).Value) = False Then
                        basModulo.Dato(9) = Trim(rstO.Fields(8).Value) 'Ammontare valuta
                    End If
                    If Trim(basModulo.Dato(9)) = "" Then basModulo.Dato(9) = "0"
                    If IsNumeric(basModulo.Dato(9)) = False Then basModulo.Dato(9) = "0"
                    ' The currency amount is rounded by CLng, so a currency value beyond the Long
                    ' range also jumps to the error handler.
                    basModulo.Dato(9) = CStr(CLng(basModulo.Dato(9)))
                    ' In this section the state is in slot 5, so that is the slot passed to
                    ' StatoConValutaEuro. When it returns True, the currency amount in slot 9
                    ' becomes 0.
                    If StatoConValutaEuro(basModulo.Dato(5)) = True Then
                        basModulo.Dato(9) = "0"
                    End If

                    If IsDBNull(rstO.Fields(9).Value) = False Then
                        basModulo.Dato(10) = VBL(Trim(rstO.Fields(9).Value), 1) 'Natura trans.
                    End If
                    If IsDBNull(rstO.Fields(10).Value) = False Then
                        basModulo.Dato(11) = VBL(TogliSpazi(rstO.Fields(10).Value), 8) 'Nomenclatura
                    End If
                    If Trim(basModulo.Dato(11)) = "" Then basModulo.Dato(11) = "0"
                    If IsNumeric(basModulo.Dato(11)) = False Then basModulo.Dato(11) = "0"
                    If IsDBNull(rstO.Fields(11).Value) = False Then
                        basModulo.Dato(12) = Trim(rstO.Fields(11).Value) 'Val.statistico
                    End If
                    If Trim(basModulo.Dato(12)) = "" Then basModulo.Dato(12) = "0"
                    If IsNumeric(basModulo.Dato(12)) = False Then basModulo.Dato(12) = "0"

                    ' AggiungiRiga receives slots 2 to 12: the period fields, state and VAT code,
                    ' sign, both amounts, transaction nature, nomenclature and statistical value.
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11), basModulo.Dato(12))

                    ' The signed euro amount is built from slots 7 and 8 as in the INTRA-1 ter
                    ' branch, so "-" and "75" give -75. The currency amount plays no part in the
                    ' totals.
                    DatoImportoNuovo = 0
                    If basModulo.Dato(7) = "-" Then
                        If IsNumeric(basModulo.Dato(8)) = True Then
                            DatoImportoNuovo = CDbl(basModulo.Dato(8)) * -1
                        End If
                    Else
                        If IsNumeric(basModulo.Dato(8)) = True Then
                            DatoImportoNuovo = CDbl(basModulo.Dato(8))
                        End If
                    End If
                    Call frmModello.CalcolaTotali(myGrid, 0, DatoImportoNuovo, False)
                    Application.DoEvents()

                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()

                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                Application.DoEvents()
                '---------------------

            ElseIf optModello7.Checked = True Then
                'Mod.Int-2 quater
                CreateSchemaFile(PathTemplate, "intra2quater.csv", 11)

                ' INTRA-2 quater is copied as intra2quater.csv and read with an 11-column schema.
                If File.Exists(PathTemplate & "intra2quater.csv") = True Then
                    Kill(PathTemplate & "intra2quater.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra2quater.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                rstO.Open("SELECT * FROM intra2quater.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 11 Then
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 11 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If


                ' INTRA-2 quater rows are added to frmModello.rptcListaQuater.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaQuater
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        basModulo.Dato(2) = VBL(TogliSpazi(rstO.Fields(1).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        basModulo.Dato(3) = VBL(TogliSpazi(rstO.Fields(2).Value), 12) 'C.F.
                    End If
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Ammontare euro
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "0"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "0"
                    basModulo.Dato(4) = CStr(CLng(basModulo.Dato(4)))
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        basModulo.Dato(5) = Trim(rstO.Fields(4).Value) 'Ammontare valuta
                    End If
                    If Trim(basModulo.Dato(5)) = "" Then basModulo.Dato(5) = "0"
                    If IsNumeric(basModulo.Dato(5)) = False Then basModulo.Dato(5) = "0"
                    basModulo.Dato(5) = CStr(CLng(basModulo.Dato(5)))
                    ' The state in slot 2 decides whether the rounded currency amount in slot 5 is
                    ' kept or set to 0.
                    If StatoConValutaEuro(basModulo.Dato(2)) = True Then
                        basModulo.Dato(5) = "0"
                    End If


                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        ' The invoice number is cut to 15 characters and keeps its inner spaces
                        ' and punctuation.
                        basModulo.Dato(6) = VBL(Trim(rstO.Fields(5).Value), 15) 'Num.operazione
                    End If

                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        basModulo.Dato(7) = Trim(rstO.Fields(6).Value) 'Data Operazione
                    End If
                    ' An unreadable date is emptied, and a valid one is rewritten as dd/MM/yy with
                    ' the culture's date separator.
                    If IsDate(basModulo.Dato(7)) = False Then basModulo.Dato(7) = ""
                    If IsDate(basModulo.Dato(7)) = True Then
                        basModulo.Dato(7) = Format(CDate(basModulo.Dato(7)), "dd/MM/yy")
                    End If
                    If IsDBNull(rstO.Fields(7).Value) = False Then
                        ' The service code is stripped, cut to 6 characters and becomes 0 if not
                        ' numeric.
                        basModulo.Dato(8) = VBL(TogliSpazi(rstO.Fields(7).Value), 6) 'Cod.servizio
                    End If
                    If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                    If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                    If IsDBNull(rstO.Fields(8).Value) = False Then
                        basModulo.Dato(9) = Trim(rstO.Fields(8).Value) 'Mod.erogazione
                    End If
                    ' The delivery method falls back to "I - Istantanea" unless the field is
                    ' exactly one "R" or one "I".
                    If Len(basModulo.Dato(9)) = 1 Then
                        Select Case basModulo.Dato(9)
                            Case "I"
                                basModulo.Dato(9) = "I - Istantanea"
                            Case "R"
                                basModulo.Dato(9) = "R - A più riprese"
                            Case Else
                                basModulo.Dato(9) = "I - Istantanea"
                        End Select
                    Else
                        basModulo.Dato(9) = "I - Istantanea"
                    End If

                    If IsDBNull(rstO.Fields(9).Value) = False Then
                        basModulo.Dato(10) = Trim(rstO.Fields(9).Value) 'Mod.incasso
                    End If
                    ' The collection method falls back to "X - Altro" unless the field is exactly
                    ' one "A" or one "B".
                    If Len(basModulo.Dato(10)) = 1 Then
                        Select Case basModulo.Dato(10)
                            Case "A"
                                basModulo.Dato(10) = "A - Accredito"
                            Case "B"
                                basModulo.Dato(10) = "B - Bonifico"
                            Case "X"
                                basModulo.Dato(10) = "X - Altro"
                            Case Else
                                basModulo.Dato(10) = "X - Altro"
                        End Select
                    Else
                        basModulo.Dato(10) = "X - Altro"
                    End If
                    If IsDBNull(rstO.Fields(10).Value) = False Then
                        basModulo.Dato(11) = VBL(TogliSpazi(rstO.Fields(10).Value), 2) 'Paese dest.
                    End If
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11))
                    ' The totals receive the rounded euro amount, unsigned.
                    Call frmModello.CalcolaTotali(myGrid, 0, basModulo.Dato(4), False)

                    ' The bar advances once per data row, as in the INTRA-1 quater branch.
                    UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                    Application.DoEvents()

                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()
                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                Application.DoEvents()
                '---------------------

            ElseIf optModello8.Checked = True Then
                'Mod.Int-2 quinquies
                CreateSchemaFile(PathTemplate, "intra2quinquies.csv", 15)

                ' INTRA-2 quinquies is copied as intra2quinquies.csv and read with a 15-column
                ' schema.
                If File.Exists(PathTemplate & "intra2quinquies.csv") = True Then
                    Kill(PathTemplate & "intra2quinquies.csv")
                End If


                File.Copy(FilePath, PathTemplate & "intra2quinquies.csv")

                dbsO.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extended Properties= DSN=Text Files;DBQ=" & PathTemplate & ";DefaultDir=" & PathTemplate
                dbsO.Open()
                rstO.Open("SELECT * FROM intra2quinquies.csv", dbsO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstO.EOF = False Then
                    rstO.MoveLast()
                    rstO.MoveFirst()
                    'Controllo validita' file.
                    If rstO.Fields.Count <> 15 Then
                        MsgBox("Nel file sono presenti " & rstO.Fields.Count & " colonne invece che le 15 richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
                        rstO.Close()
                        dbsO.Close()
                        Me.UseWaitCursor = False
                        Me.Enabled = True
                        Exit Sub
                    End If
                    UiStatusBar1.Panels(1).Visible = True
                    UiStatusBar1.Panels(1).ProgressBarMaxValue = rstO.RecordCount
                    UiStatusBar1.Panels(1).ProgressBarMinValue = 0
                    UiStatusBar1.Panels(1).ProgressBarValue = 0
                End If
                If rstO.EOF = False Then
                    If chkIntestazioneSuPrimaRigaCSV.Checked = True Then
                        UiStatusBar1.Panels(1).ProgressBarValue = UiStatusBar1.Panels(1).ProgressBarValue + 1
                        Application.DoEvents()
                        rstO.MoveNext()
                    End If
                End If

                ' INTRA-2 quinquies rows are added to frmModello.rptcListaQuinquies.
                Dim myGrid As Janus.Windows.GridEX.GridEX = frmModello.rptcListaQuinquies
                Do Until rstO.EOF
                    Call SvuotaDato()
                    InsRigoDaImportazione = True
                    basModulo.Dato(1) = "1"
                    If IsDBNull(rstO.Fields(1).Value) = False Then
                        basModulo.Dato(2) = Trim(rstO.Fields(1).Value) 'Mese
                    End If
                    If Trim(basModulo.Dato(2)) = "" Then basModulo.Dato(2) = "0"
                    If IsNumeric(basModulo.Dato(2)) = False Then basModulo.Dato(2) = "0"
                    If IsDBNull(rstO.Fields(2).Value) = False Then
                        basModulo.Dato(3) = Trim(rstO.Fields(2).Value) 'Anno
                    End If
                    If Trim(basModulo.Dato(3)) = "" Then basModulo.Dato(3) = "19"
                    If IsNumeric(basModulo.Dato(3)) = False Then basModulo.Dato(3) = "19"
                    ' A year written as "2019" is stored as "19". Other numeric years pass through
                    ' unchanged.
                    If Trim(basModulo.Dato(3)) = "2019" Then basModulo.Dato(3) = "19"
                    If IsDBNull(rstO.Fields(3).Value) = False Then
                        basModulo.Dato(4) = Trim(rstO.Fields(3).Value) 'Protocollo
                    End If
                    If Trim(basModulo.Dato(4)) = "" Then basModulo.Dato(4) = "0"
                    If IsNumeric(basModulo.Dato(4)) = False Then basModulo.Dato(4) = "0"
                    If IsDBNull(rstO.Fields(4).Value) = False Then
                        basModulo.Dato(5) = Trim(rstO.Fields(4).Value) 'Prog.sezione 3
                    End If
                    If Trim(basModulo.Dato(5)) = "" Then basModulo.Dato(5) = "0"
                    If IsNumeric(basModulo.Dato(5)) = False Then basModulo.Dato(5) = "0"
                    If IsDBNull(rstO.Fields(5).Value) = False Then
                        basModulo.Dato(6) = VBL(TogliSpazi(rstO.Fields(5).Value), 2) 'Stato
                    End If
                    If IsDBNull(rstO.Fields(6).Value) = False Then
                        basModulo.Dato(7) = VBL(TogliSpazi(rstO.Fields(6).Value), 12) 'C.F.
                    End If
                    ' As in INTRA-1 quinquies, the remaining columns are read only when the state
                    ' and the VAT code are both non-empty after cleaning. Here that covers CSV
                    ' columns 7 to 14 and slots 8 to 15.
                    If basModulo.Dato(6) <> "" And basModulo.Dato(7) <> "" Then
                        If IsDBNull(rstO.Fields(7).Value) = False Then
                            basModulo.Dato(8) = Trim(rstO.Fields(7).Value) 'Ammontare euro
                        End If
                        If Trim(basModulo.Dato(8)) = "" Then basModulo.Dato(8) = "0"
                        If IsNumeric(basModulo.Dato(8)) = False Then basModulo.Dato(8) = "0"
                        basModulo.Dato(8) = CStr(CLng(basModulo.Dato(8)))
                        If IsDBNull(rstO.Fields(8).Value) = False Then
                            basModulo.Dato(9) = Trim(rstO.Fields(8).Value) 'Ammontare valuta
                        End If
                        If Trim(basModulo.Dato(9)) = "" Then basModulo.Dato(9) = "0"
                        If IsNumeric(basModulo.Dato(9)) = False Then basModulo.Dato(9) = "0"
                        basModulo.Dato(9) = CStr(CLng(basModulo.Dato(9)))
                        ' The euro check uses slot 6, where this section keeps the state. A True
                        ' result sets the currency amount to 0.
                        If StatoConValutaEuro(basModulo.Dato(6)) = True Then
                            basModulo.Dato(9) = "0"
                        End If


                        If IsDBNull(rstO.Fields(9).Value) = False Then
                            basModulo.Dato(10) = VBL(Trim(rstO.Fields(9).Value), 15) 'Num.operazione
                        End If

                        If IsDBNull(rstO.Fields(10).Value) = False Then
                            basModulo.Dato(11) = Trim(rstO.Fields(10).Value) 'Data Operazione
                        End If
                        If IsDate(basModulo.Dato(11)) = False Then basModulo.Dato(11) = ""
                        If IsDate(basModulo.Dato(11)) = True Then
                            ' A valid date is rewritten as two-digit day, month and year, for
                            ' example "2019-11-30" becomes "30/11/19".
                            basModulo.Dato(11) = Format(CDate(basModulo.Dato(11)), "dd/MM/yy")
                        End If
                        If IsDBNull(rstO.Fields(11).Value) = False Then
                            basModulo.Dato(12) = VBL(TogliSpazi(rstO.Fields(11).Value), 6) 'Cod.servizio
                        End If
                        If Trim(basModulo.Dato(12)) = "" Then basModulo.Dato(12) = "0"
                        If IsNumeric(basModulo.Dato(12)) = False Then basModulo.Dato(12) = "0"
                        If IsDBNull(rstO.Fields(12).Value) = False Then
                            basModulo.Dato(13) = Trim(rstO.Fields(12).Value) 'Mod.erogazione
                        End If
                        If Len(basModulo.Dato(13)) = 1 Then
                            Select Case basModulo.Dato(13)
                                Case "I"
                                    basModulo.Dato(13) = "I - Istantanea"
                                Case "R"
                                    basModulo.Dato(13) = "R - A più riprese"
                                Case Else
                                    basModulo.Dato(13) = "I - Istantanea"
                            End Select
                        Else
                            basModulo.Dato(13) = "I - Istantanea"
                        End If

                        If IsDBNull(rstO.Fields(13).Value) = False Then
                            basModulo.Dato(14) = Trim(rstO.Fields(13).Value) 'Mod.incasso
                        End If
                        If Len(basModulo.Dato(14)) = 1 Then
                            Select Case basModulo.Dato(14)
                                Case "A"
                                    basModulo.Dato(14) = "A - Accredito"
                                Case "B"
                                    basModulo.Dato(14) = "B - Bonifico"
                                Case "X"
                                    basModulo.Dato(14) = "X - Altro"
                                Case Else
                                    basModulo.Dato(14) = "X - Altro"
                            End Select
                        Else
                            basModulo.Dato(14) = "X - Altro"
                        End If
                        If IsDBNull(rstO.Fields(14).Value) = False Then
                            basModulo.Dato(15) = VBL(TogliSpazi(rstO.Fields(14).Value), 2) 'Paese dest.
                        End If

                    Else
                        ' These are the defaults when the state or VAT code is missing: both
                        ' amounts and the service code are 0, and every other slot is empty.
                        basModulo.Dato(8) = "0"
                        basModulo.Dato(9) = "0"
                        basModulo.Dato(10) = ""
                        basModulo.Dato(11) = ""
                        basModulo.Dato(12) = "0"
                        basModulo.Dato(13) = ""
                        basModulo.Dato(14) = ""
                        basModulo.Dato(15) = ""
                    End If

                    ' AggiungiRiga receives slots 2 to 15, the last being the destination country.
                    Call frmModello.AggiungiRiga(myGrid, False, basModulo.Dato(2), basModulo.Dato(3), basModulo.Dato(4), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9), basModulo.Dato(10), basModulo.Dato(11), basModulo.Dato(12), basModulo.Dato(13), basModulo.Dato(14), basModulo.Dato(15))
                    ' The totals receive the rounded euro amount, or 0 for a row without state or
                    ' VAT code.
                    Call frmModello.CalcolaTotali(myGrid, 0, basModulo.Dato(8), False)
                    Application.DoEvents()
                    rstO.MoveNext()
                Loop
                rstO.Close()
                dbsO.Close()
                InsRigoDaImportazione = False
                UiStatusBar1.Panels(1).ProgressBarValue = 0
                Application.DoEvents()
                '---------------------

            End If
        End If

        ' This finishing block runs after any branch completes and also when no path was chosen.
        ' It gives the form back and hides the progress bar.
        Me.Enabled = True
        Me.UseWaitCursor = False

        UiStatusBar1.Panels(1).Visible = False
        ' Clearing panel 0 removes the "Attendere" text set when the import started.
        UiStatusBar1.Panels(0).Text = ""

        Application.DoEvents()

        ' The completion message is shown even when the file was empty.
        MsgBox("Importazione terminata.", MsgBoxStyle.Information, Me.Text)
        Exit Sub
' Error handler for the whole sub. The decision is left to basGestioneErrore.GestioneERRORE, which
' receives the error number, the description and a location built from the form caption and the
' sub name. The final False argument is passed unchanged on every call.
ErroreGestito:
        If basGestioneErrore.GestioneERRORE(Err.Number, Err.Description, Me.Text & " cmdImporta_Click", False) <> "N" Then
            Resume Next
        End If
        ' On "N" the file is closed and the form given back to the user.
        If rstO.State = ADODB.ObjectStateEnum.adStateOpen Then rstO.Close()
        If dbsO.State = ADODB.ObjectStateEnum.adStateOpen Then dbsO.Close()
        ' The wait cursor and the enabled state are restored here because the finishing block is
        ' not reached on this path.
        Me.UseWaitCursor = False
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Removes every space, dot, dash, colon, semicolon and comma from a field and trims the
    ''' result, so " DE-12.34 " gives "DE1234". The Object argument is converted to text when passed
    ''' to Replace, and callers pass only values already checked against DBNull.
    ''' </summary>
    Private Function TogliSpazi(ByVal tsCampo As Object) As String
        Dim appCampo As String
        ' Only these six characters are removed. Other characters, such as "/" or "_", stay in the
        ' result and can still make a code fail IsNumeric later.
        appCampo = Trim(Replace(tsCampo, " ", ""))
        appCampo = Trim(Replace(appCampo, ".", ""))
        appCampo = Trim(Replace(appCampo, "-", ""))
        appCampo = Trim(Replace(appCampo, ":", ""))
        appCampo = Trim(Replace(appCampo, ";", ""))
        appCampo = Trim(Replace(appCampo, ",", ""))
        Return appCampo
    End Function
    ''' <summary>
    ''' Returns at most vblLen characters from the left. A shorter string comes back whole, so "IT"
    ''' with length 12 stays "IT", and an empty string stays empty.
    ''' </summary>
    Private Function VBL(ByVal vblCampo As String, ByVal vblLen As Integer) As String
        Return Strings.Left(vblCampo, vblLen)
    End Function
    ''' <summary>
    ''' Closing the form raises FormClosed, which disposes it.
    ''' </summary>
    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposing on close releases the form's controls and components once the window has closed.
    ''' </summary>
    Private Sub frmImportaCSV_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Enables one group of four options based on the caption of frmModello's first tab: "Mod.
    ''' INTRA-1" enables options 1 to 4, and any other caption enables options 5 to 8. The selected
    ''' tab index on frmModello then preselects an option. For example, with an INTRA-2 caption and
    ''' tab 3 selected, option 7 is checked.
    ''' </summary>
    Private Sub frmImportaCSV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If frmModello.tabModello.TabPages(0).Text = "Mod. INTRA-1" Then
            optModello1.Enabled = True
            optModello2.Enabled = True
            optModello3.Enabled = True
            optModello4.Enabled = True
            optModello5.Enabled = False
            optModello6.Enabled = False
            optModello7.Enabled = False
            optModello8.Enabled = False
            ' Tab indexes 1 to 4 map to bis, ter, quater and quinquies. Index 0 or any other value
            ' falls back to bis, so exactly one enabled option is always checked.
            Select Case frmModello.tabModello.SelectedIndex
                Case 1
                    optModello1.Checked = True
                Case 2
                    optModello2.Checked = True
                Case 3
                    optModello3.Checked = True
                Case 4
                    optModello4.Checked = True
                Case Else
                    optModello1.Checked = True
            End Select
        Else
            optModello1.Enabled = False
            optModello2.Enabled = False
            optModello3.Enabled = False
            optModello4.Enabled = False
            optModello5.Enabled = True
            optModello6.Enabled = True
            optModello7.Enabled = True
            optModello8.Enabled = True
            ' Same mapping for the INTRA-2 group: index 2 checks option 6, and index 0 or any
            ' other value checks option 5.
            Select Case frmModello.tabModello.SelectedIndex
                Case 1
                    optModello5.Checked = True
                Case 2
                    optModello6.Checked = True
                Case 3
                    optModello7.Checked = True
                Case 4
                    optModello8.Checked = True
                Case Else
                    optModello5.Checked = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets every slot of basModulo.Dato, from index 0 to its upper bound, to an empty string. The
    ''' importer calls it at the start of each row. The bound comes from the array itself, so the
    ''' INTRA-2 bis branch, which writes up to slot 16, needs an array that holds at least 17 slots.
    ''' </summary>
    Private Sub SvuotaDato()
        Dim I As Integer
        For I = 0 To UBound(basModulo.Dato)
            basModulo.Dato(I) = ""
        Next I
    End Sub
End Class
