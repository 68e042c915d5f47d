' Builds the printed pages of an INTRA declaration from one database record. The frontispiece row
' (selected by the numeric id) fills one array of cells. Its TIPO value picks one of two branches,
' and each branch reads four detail tables into fixed-size string arrays, one array per page
' layout. Detail rows go ten to a page. Each time a page fills, the array is handed to the
' matching Crea routine and its row cells are cleared; after the last row, one more page is
' rendered with the grand total. ChiediData and ApriDataBase must run before any query, and the
' shared Base connection is closed when the work ends.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Windows.Forms
Imports ADODB
Imports PDFCreatorPilotLib
Imports PDFCreatorPilotLib.PDFCreatorPilot
Partial Public Class clsCreaModelli

    ''' <summary>
    ''' Path is both stored in PathModelli and passed to ControllaEsistenzaModelli. Idc is reduced
    ''' to a number before it reaches any SQL text. ConnessioneVista is handed to ApriDataBase. The
    ''' return value comes only from the template check: it stays True even when no frontispiece row
    ''' is found and the "Nessun dato trovato" message is shown.
    ''' </summary>
    Public Function IniziaStampa(ByVal Path As String, ByVal Idc As String, ByVal ConnessioneVista As String) As Boolean
        ' Each array is declared by upper bound, so X(28) has cells 0 to 28 and Length 29. Cell 0
        ' is never written. Cells 1 to 28 hold the frontispiece fields in page order: period and
        ' year characters, the three content boxes, VAT number, names, special cases, delegate,
        ' four count/amount pairs, print date and reference number.
        Dim Intra1Allegato1(28) As String
        ' Layout shared by every annex array: cells 1 to 16 are the header (period, year, eleven
        ' VAT digits). Rows start at 17. Here each row uses 13 cells, so ten rows fill 17 to 146
        ' and cell 147 holds the total.
        Dim Intra1Allegato2(147) As String
        ' Rows of 11 cells fill 17 to 126. Cell 127 holds the sign of the total and cell 128 its
        ' absolute formatted value.
        Dim Intra1Allegato3(128) As String
        ' Rows of 10 cells fill 17 to 116, and the total sits in 117.
        Dim Intra1Allegato4(117) As String
        ' Rows of 14 cells fill 17 to 156, and the total sits in 157.
        Dim Intra1Allegato5(157) As String

        ' INTRA2 layouts are wider than their INTRA1 counterparts. Here rows of 15 cells fill 17
        ' to 166, with the total in 167.
        Dim Intra2Allegato2(167) As String
        ' Rows of 12 cells fill 17 to 136, the sign goes in 137 and the total in 138.
        Dim Intra2Allegato3(138) As String
        ' Rows of 11 cells fill 17 to 126, and the total sits in 127.
        Dim Intra2Allegato4(127) As String
        ' Same geometry as Intra2Allegato2: rows of 15 cells from 17 to 166, total in 167.
        Dim Intra2Allegato5(167) As String


        ' Empties the list view on FrmL so entries from an earlier run do not stay mixed with this
        ' one.
        FrmL.lstvLista.Items.Clear()
        ' Drops any document reference kept from a previous run before new pages are created.
        PDFPrincipale = Nothing


        ' Keeps the template folder in class state for the other members that read PathModelli.
        PathModelli = Path
        ' Runs before the database is opened. DataStampa, copied later into the frontispiece cell
        ' 27, is read as it stands after this call.
        Call ChiediData()

        ' Opens the shared Base connection that every recordset below uses. This call sits before
        ' the Try, so only failures after it reach the Finally that closes Base.
        Call ApriDataBase(ConnessioneVista)
        Try

        ' Nothing is queried or printed unless the template check succeeds. When it fails, the
        ' method goes straight to the Finally and returns False.
        IniziaStampa = ControllaEsistenzaModelli(Path)
        If IniziaStampa Then

            ' One Recordset variable is reused for all nine queries. It is closed and set to
            ' Nothing after each query, and a new instance is created before the next Open.
            Dim rsStampa As ADODB.Recordset
            rsStampa = New ADODB.Recordset
            ' Stays empty unless the frontispiece TIPO is "C" or "A". An empty value sends control
            ' to the message box instead of either print branch.
            Dim vTipo As String = ""
            ' The A/B pieces are for monthly filings and the C/D pieces for quarterly ones. The
            ' unused set keeps its empty default, so those page cells print blank.
            Dim vPeriodicitaA As String = ""
            Dim vPeriodicitaB As String = ""
            Dim vAnnoA As String = ""
            Dim vAnnoB As String = ""
            Dim vPeriodicitaC As String = ""
            Dim vAnnoC As String = ""
            Dim vAnnoD As String = ""

            ' Cells 1 to 11 each hold one character of PartitaIVA, and cell 0 is unused. These
            ' eleven cells are copied into header cells 6 to 16 of every annex page.
            Dim vPartitaIva(11) As String

            ' vIndice is the 1-based slot (1 to 10) of the current row on the page. vOffSet is the
            ' first array cell of that slot.
            Dim vIndice As Short = 1
            Dim vOffSet As Short = 0

            ' The Tot1 variables are used in the INTRA1 branch and the Tot2 variables in the
            ' INTRA2 branch. Each one adds up amounts over every row of its table, not per page.
            Dim vTot1Allegato2 As Decimal = 0
            Dim vTot2Allegato2 As Decimal = 0

            Dim vTot1Allegato3 As Decimal = 0
            Dim vTot2Allegato3 As Decimal = 0

            Dim vTot1Allegato4 As Decimal = 0
            Dim vTot2Allegato4 As Decimal = 0

            Dim vTot1Allegato5 As Decimal = 0
            Dim vTot2Allegato5 As Decimal = 0

            ' Val keeps only the leading numeric part of Idc, and the invariant culture keeps "."
            ' as the decimal point. Worked cases: "42abc" becomes "42", "" becomes "0", and 1.5
            ' stays "1.5" even where the current culture writes "1,5". This keeps the WHERE clause
            ' numeric.
            Dim vIdSql As String = Val(Idc).ToString(System.Globalization.CultureInfo.InvariantCulture)

            ' Shows the wait cursor while the queries and page rendering run.
            Cursor.Current = Cursors.WaitCursor

            '*********************************************INTRA 1 st


            rsStampa.Open("SELECT * FROM M_INTRA_FRONTESPIZIO " & _
                    "WHERE ID=" & vIdSql & "", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

            ' Only the first frontispiece row for the id is read. If there is none, vTipo stays
            ' empty and nothing is printed.
            If rsStampa.EOF = False Then

                ' Mid starting past the end of the string returns "". A VAT number shorter than 11
                ' characters therefore leaves the trailing digit cells blank, and anything past 11
                ' characters is ignored here.
                vPartitaIva(1) = Mid(rsStampa.Fields("PartitaIVA").Value, 1, 1)
                vPartitaIva(2) = Mid(rsStampa.Fields("PartitaIVA").Value, 2, 1)
                vPartitaIva(3) = Mid(rsStampa.Fields("PartitaIVA").Value, 3, 1)
                vPartitaIva(4) = Mid(rsStampa.Fields("PartitaIVA").Value, 4, 1)
                vPartitaIva(5) = Mid(rsStampa.Fields("PartitaIVA").Value, 5, 1)
                vPartitaIva(6) = Mid(rsStampa.Fields("PartitaIVA").Value, 6, 1)
                vPartitaIva(7) = Mid(rsStampa.Fields("PartitaIVA").Value, 7, 1)
                vPartitaIva(8) = Mid(rsStampa.Fields("PartitaIVA").Value, 8, 1)
                vPartitaIva(9) = Mid(rsStampa.Fields("PartitaIVA").Value, 9, 1)
                vPartitaIva(10) = Mid(rsStampa.Fields("PartitaIVA").Value, 10, 1)
                vPartitaIva(11) = Mid(rsStampa.Fields("PartitaIVA").Value, 11, 1)


                ' Maps "C" to the INTRA1 layout set and "A" to INTRA2. Any other code leaves vTipo
                ' empty.
                Select Case rsStampa.Fields("TIPO").Value
                    Case "C"
                        vTipo = "INTRA1"
                    Case "A"
                        vTipo = "INTRA2"
                End Select

                ' For "M", both characters of PERIODO and the first two characters of anno are
                ' split out. For "T", only the second character of PERIODO is kept, with the same
                ' two year characters. Example: PERIODO "03" gives "0" and "3" when monthly, but
                ' only "3" when quarterly.
                Select Case rsStampa.Fields("PERIODICITA").Value
                    Case "M"
                        vPeriodicitaA = Mid(rsStampa.Fields("PERIODO").Value, 1, 1)
                        vPeriodicitaB = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                        vAnnoA = Mid(rsStampa.Fields("anno").Value, 1, 1)
                        vAnnoB = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Case "T"
                        vPeriodicitaC = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                        vAnnoC = Mid(rsStampa.Fields("anno").Value, 1, 1)
                        vAnnoD = Mid(rsStampa.Fields("anno").Value, 2, 1)
                End Select



                ' Monthly values go to cells 1 to 4 and quarterly values to 5 to 7. Only one set
                ' was filled above, so the other prints blank.
                Intra1Allegato1(1) = vPeriodicitaA
                Intra1Allegato1(2) = vPeriodicitaB
                Intra1Allegato1(3) = vAnnoA
                Intra1Allegato1(4) = vAnnoB
                Intra1Allegato1(5) = vPeriodicitaC
                Intra1Allegato1(6) = vAnnoC
                Intra1Allegato1(7) = vAnnoD
                ' The three content boxes are marked only for quarterly filings. Code "0" marks
                ' cell 10, "8" marks cell 8 and "9" marks cell 9. Any other code leaves all three
                ' unassigned.
                If rsStampa.Fields("PERIODICITA").Value = "T" Then
                    Select Case rsStampa.Fields("CONTENUTOELENCHI").Value
                        Case "0"
                            Intra1Allegato1(8) = ""
                            Intra1Allegato1(9) = ""
                            Intra1Allegato1(10) = "X" 'NULLA DA SEGNALARE
                        Case "8"
                            Intra1Allegato1(8) = "X"
                            Intra1Allegato1(9) = ""
                            Intra1Allegato1(10) = ""
                        Case "9"
                            Intra1Allegato1(8) = ""
                            Intra1Allegato1(9) = "X"
                            Intra1Allegato1(10) = ""
                    End Select
                Else
                    ' Monthly filings never mark any of the three content boxes.
                    Intra1Allegato1(8) = ""
                    Intra1Allegato1(9) = ""
                    Intra1Allegato1(10) = "" 'NULLA DA SEGNALARE
                End If

                ' The full VAT string also goes into cell 11 in one piece. The annex headers use
                ' the per-character copy instead.
                Intra1Allegato1(11) = rsStampa.Fields("PartitaIVA").Value

                ' When Persona is -1, RagioneSociale and NOME fill the surname and name cells and
                ' the company cell stays blank. Otherwise RagioneSociale moves to the company cell
                ' and both name cells are blank.
                If rsStampa.Fields("Persona").Value = -1 Then
                    Intra1Allegato1(12) = rsStampa.Fields("RagioneSociale").Value
                    Intra1Allegato1(13) = rsStampa.Fields("NOME").Value
                    Intra1Allegato1(14) = "" 'societa
                Else
                    Intra1Allegato1(12) = "" 'cognome
                    Intra1Allegato1(13) = ""
                    Intra1Allegato1(14) = rsStampa.Fields("RagioneSociale").Value
                End If
                ' Both boxes are cleared first, so only the CASIPARTICOLARI codes below can mark
                ' them.
                Intra1Allegato1(15) = "" 'ditta individuale
                Intra1Allegato1(16) = "" 'altri soggetti
                ' Code "9" marks both boxes, "7" marks only cell 15 and "8" marks only cell 16.
                ' Every other value leaves both blank.
                Select Case rsStampa.Fields("CASIPARTICOLARI").Value
                    Case "9"
                        Intra1Allegato1(15) = "X"
                        Intra1Allegato1(16) = "X"
                    Case "7"
                        Intra1Allegato1(15) = "X"
                    Case "8"
                        Intra1Allegato1(16) = "X"
                End Select

                ' The delegate VAT cell defaults to "" and is overwritten only by a non-empty
                ' value.
                Intra1Allegato1(17) = ""

                If Len(rsStampa.Fields("DelegatoPartitaIVA").Value) > 0 Then Intra1Allegato1(17) = rsStampa.Fields("DelegatoPartitaIVA").Value
                Intra1Allegato1(18) = rsStampa.Fields("DelegatoRagioneSociale").Value

                ' Four pairs of a row count and an amount. Each amount is formatted with no
                ' decimals using the current culture's grouping, so 1234.6 prints as 1235 with a
                ' thousands separator.
                Intra1Allegato1(19) = rsStampa.Fields("NRIGHE1").Value
                Intra1Allegato1(20) = FormatNumber(rsStampa.Fields("AMMONTARERIGHE1").Value, 0)

                Intra1Allegato1(21) = rsStampa.Fields("NRIGHE2").Value
                Intra1Allegato1(22) = FormatNumber(rsStampa.Fields("AMMONTARERIGHE2").Value, 0)

                Intra1Allegato1(23) = rsStampa.Fields("NRIGHE3").Value
                Intra1Allegato1(24) = FormatNumber(rsStampa.Fields("AMMONTARERIGHE3").Value, 0)

                Intra1Allegato1(25) = rsStampa.Fields("NRIGHE4").Value
                Intra1Allegato1(26) = FormatNumber(rsStampa.Fields("AMMONTARERIGHE4").Value, 0)

                ' Print date as set by ChiediData at the start of the run.
                Intra1Allegato1(27) = DataStampa
                Intra1Allegato1(28) = ""

                ' The reference number is shown only when it is greater than zero. Zero leaves the
                ' cell blank.
                If rsStampa.Fields("NRIFERIMENTO").Value > 0 Then Intra1Allegato1(28) = rsStampa.Fields("NRIFERIMENTO").Value

            End If

            ' The frontispiece recordset is closed before the annex queries reuse the variable.
            rsStampa.Close()
            rsStampa = Nothing


            Cursor.Current = Cursors.WaitCursor

            ' The INTRA1 branch prints the frontispiece and then annexes 2 to 5 in fixed order.
            ' Each annex reads its own table filtered by the same id.
            If vTipo = "INTRA1" Then

                Cursor.Current = Cursors.WaitCursor


                ' The frontispiece page is rendered from the array filled above, before any annex
                ' page.
                Call CreaIntra1Allegato1(Intra1Allegato1)

                '**********************ALLEGATO 2

                vTot1Allegato2 = 0
                ' Rows come back ordered by C01PROGRESSIVO on a forward-only, read-only cursor, so
                ' they are placed on the pages in a single pass in progressive order.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_1_BIS " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                ' The header cells 1 to 16 are filled only when the table has at least one row.
                ' With no rows they keep their initial Nothing when the final page is rendered.
                If rsStampa.EOF = False Then
                    ' The quarter digit comes from this annex row's own PERIODO. In the monthly
                    ' case, however, cells 1 and 2 take the frontispiece characters vPeriodicitaA
                    ' and vPeriodicitaB.
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra1Allegato2(1) = vPeriodicitaA
                            Intra1Allegato2(2) = vPeriodicitaB
                            Intra1Allegato2(3) = ""
                        Case "T"
                            Intra1Allegato2(1) = ""
                            Intra1Allegato2(2) = ""
                            Intra1Allegato2(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    ' The year characters come from this table's anno rather than from the
                    ' frontispiece.
                    Intra1Allegato2(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra1Allegato2(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    ' The eleven VAT characters split from the frontispiece fill header cells 6 to
                    ' 16.
                    Intra1Allegato2(6) = vPartitaIva(1)
                    Intra1Allegato2(7) = vPartitaIva(2)
                    Intra1Allegato2(8) = vPartitaIva(3)
                    Intra1Allegato2(9) = vPartitaIva(4)
                    Intra1Allegato2(10) = vPartitaIva(5)
                    Intra1Allegato2(11) = vPartitaIva(6)
                    Intra1Allegato2(12) = vPartitaIva(7)
                    Intra1Allegato2(13) = vPartitaIva(8)
                    Intra1Allegato2(14) = vPartitaIva(9)
                    Intra1Allegato2(15) = vPartitaIva(10)
                    Intra1Allegato2(16) = vPartitaIva(11)

                    ' Every table starts filling at slot 1 of a fresh page.
                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' The slot start is 17 + 13 × (vIndice − 1). For example, slot 4 starts at
                        ' 17 + 39 = 56, and slot 10 starts at 134 and ends at 146, just below the
                        ' total cell. vIndice is a Short compared against string cases, which VB
                        ' converts to numbers.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 30

                            Case "3"
                                vOffSet = 43

                            Case "4"
                                vOffSet = 56

                            Case "5"
                                vOffSet = 69

                            Case "6"
                                vOffSet = 82

                            Case "7"
                                vOffSet = 95

                            Case "8"
                                vOffSet = 108

                            Case "9"
                                vOffSet = 121
                            Case "10"
                                vOffSet = 134
                        End Select

                        ' The progressive number is copied as read. Each other field goes through
                        ' FormattaADestra with a width that matches its box: 2 for a country, 12
                        ' for a VAT code, 13 for an amount, and so on.
                        Intra1Allegato2(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        Intra1Allegato2(vOffSet + 1) = FormattaADestra(rsStampa.Fields("C02STATO").Value, 2)
                        Intra1Allegato2(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03CODICEIVA").Value, 12)
                        ' The amount is first rounded to whole units with FormatNumber, and the
                        ' resulting text is then fitted to 13 positions.
                        Intra1Allegato2(vOffSet + 3) = FormattaADestra(FormatNumber(rsStampa.Fields("C04AMMONTAREEURO").Value, 0), 13)
                        Intra1Allegato2(vOffSet + 4) = FormattaADestra(rsStampa.Fields("C05NATURATRANS").Value, 1)
                        Intra1Allegato2(vOffSet + 5) = FormattaADestra(rsStampa.Fields("C06NOMENCLATURA").Value, 8)
                        Intra1Allegato2(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07MASSANETTA").Value, 9)
                        Intra1Allegato2(vOffSet + 7) = FormattaADestra(rsStampa.Fields("C08UNITASUPPLEMENTARI").Value, 9)
                        Intra1Allegato2(vOffSet + 8) = FormattaADestra(rsStampa.Fields("C09VALSTATEURO").Value, 9)
                        Intra1Allegato2(vOffSet + 9) = FormattaADestra(rsStampa.Fields("C10CONCONS").Value, 1)
                        Intra1Allegato2(vOffSet + 10) = FormattaADestra(rsStampa.Fields("C11MODOTRASP").Value, 1)
                        Intra1Allegato2(vOffSet + 11) = FormattaADestra(rsStampa.Fields("C12PAESEDEST").Value, 2)
                        Intra1Allegato2(vOffSet + 12) = FormattaADestra(rsStampa.Fields("C13PROVORIG").Value, 2)

                        ' The running total uses the unrounded stored amounts converted with CDec.
                        ' It can therefore differ from the sum of the whole numbers printed on
                        ' each row.
                        vTot1Allegato2 = vTot1Allegato2 + CDec(rsStampa.Fields("C04AMMONTAREEURO").Value)

                        ' Slot 10 completes a page. The total cell is left blank when RecordCount
                        ' is above 10; otherwise it receives the running total. The page is then
                        ' rendered and its row cells cleared.
                        If vIndice = 10 Then

                            If rsStampa.RecordCount > vIndice Then
                                Intra1Allegato2(147) = ""
                            Else
                                Intra1Allegato2(147) = FormattaADestra(FormatNumber(vTot1Allegato2, 0), 13)
                            End If

                            ' Resetting to slot 1 before MoveNext means the next row lands at
                            ' offset 17 of the following page.
                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra1Allegato2(Intra1Allegato2)
                            ' The arguments start at 17, the first row cell. The header cells 1 to
                            ' 16 are not written again after the loop starts, so later pages reuse
                            ' whatever values they hold.
                            Call SvuotaCampi(Intra1Allegato2, 17, Intra1Allegato2.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                ' The recordset is closed whether or not it returned rows.
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor

                ' The last page is rendered unconditionally with the grand total. Trace for 23
                ' rows: two pages print inside the loop, and this call prints rows 21 to 23 with
                ' the total of all 23. With no rows, the page still prints with total 0.
                Intra1Allegato2(147) = FormattaADestra(FormatNumber(vTot1Allegato2, 0), 13)
                Call CreaIntra1Allegato2(Intra1Allegato2)

                '**********************ALLEGATO 3

                vTot1Allegato3 = 0

                ' Annex 3 follows the same paging as annex 2. Its rows carry a sign, so its total
                ' is signed as well.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_1_TER " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra1Allegato3(1) = vPeriodicitaA
                            Intra1Allegato3(2) = vPeriodicitaB
                            Intra1Allegato3(3) = ""
                        Case "T"
                            Intra1Allegato3(1) = ""
                            Intra1Allegato3(2) = ""
                            Intra1Allegato3(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra1Allegato3(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra1Allegato3(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra1Allegato3(6) = vPartitaIva(1)
                    Intra1Allegato3(7) = vPartitaIva(2)
                    Intra1Allegato3(8) = vPartitaIva(3)
                    Intra1Allegato3(9) = vPartitaIva(4)
                    Intra1Allegato3(10) = vPartitaIva(5)
                    Intra1Allegato3(11) = vPartitaIva(6)
                    Intra1Allegato3(12) = vPartitaIva(7)
                    Intra1Allegato3(13) = vPartitaIva(8)
                    Intra1Allegato3(14) = vPartitaIva(9)
                    Intra1Allegato3(15) = vPartitaIva(10)
                    Intra1Allegato3(16) = vPartitaIva(11)


                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' Rows here are 11 cells wide: the slot start is 17 + 11 × (vIndice − 1),
                        ' so slot 10 runs from 116 to 126.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 28

                            Case "3"
                                vOffSet = 39

                            Case "4"
                                vOffSet = 50

                            Case "5"
                                vOffSet = 61

                            Case "6"
                                vOffSet = 72

                            Case "7"
                                vOffSet = 83

                            Case "8"
                                vOffSet = 94

                            Case "9"
                                vOffSet = 105
                            Case "10"
                                vOffSet = 116
                        End Select

                        ' Month, quarter and year are padded to widths 2, 1 and 4, and the sign
                        ' text is copied into its own one-character cell.
                        Intra1Allegato3(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        Intra1Allegato3(vOffSet + 1) = FormattaADestra(rsStampa.Fields("C02MESE").Value, 2)
                        Intra1Allegato3(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03TRIMESTRE").Value, 1)
                        Intra1Allegato3(vOffSet + 3) = FormattaADestra(rsStampa.Fields("C04ANNO").Value, 4)
                        Intra1Allegato3(vOffSet + 4) = FormattaADestra(rsStampa.Fields("C05STATO").Value, 2)
                        Intra1Allegato3(vOffSet + 5) = FormattaADestra(rsStampa.Fields("C06CODICEIVA").Value, 12)
                        Intra1Allegato3(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07SEGNO").Value, 1)

                        ' The amount is printed without its sign. The sign travels in the separate
                        ' C07SEGNO cell.
                        Intra1Allegato3(vOffSet + 7) = FormattaADestra(FormatNumber(rsStampa.Fields("C08AMMONTAREEURO").Value, 0), 13)

                        Intra1Allegato3(vOffSet + 8) = FormattaADestra(rsStampa.Fields("C09NATURATRANS").Value, 1)
                        Intra1Allegato3(vOffSet + 9) = FormattaADestra(rsStampa.Fields("C10NOMENCLATURA").Value, 8)
                        Intra1Allegato3(vOffSet + 10) = FormattaADestra(rsStampa.Fields("C11VALSTATEURO").Value, 13)

                        ' A "-" in C07SEGNO subtracts the amount; any other value, including
                        ' blank, adds it. Example: rows of +100 and −30 leave a total of 70.
                        If rsStampa.Fields("C07SEGNO").Value = "-" Then
                            vTot1Allegato3 = vTot1Allegato3 - CDec(rsStampa.Fields("C08AMMONTAREEURO").Value)

                        Else
                            vTot1Allegato3 = vTot1Allegato3 + CDec(rsStampa.Fields("C08AMMONTAREEURO").Value)
                        End If



                        ' Same page break rule as annex 2: the total cell is blank when
                        ' RecordCount is above 10, and the running total is used otherwise.
                        If vIndice = 10 Then
                            If rsStampa.RecordCount > vIndice Then
                                Intra1Allegato3(128) = ""
                            Else
                                Intra1Allegato3(128) = FormattaADestra(FormatNumber(vTot1Allegato3, 0), 13)
                            End If

                            ' The sign cell is filled only when a total is shown on this page, so
                            ' a page with a blank total also has a blank sign.
                            If Len(Intra1Allegato3(128)) > 0 Then
                                If vTot1Allegato3 < 0 Then
                                    Intra1Allegato3(127) = "-"
                                Else
                                    Intra1Allegato3(127) = "+"
                                End If

                            Else
                                Intra1Allegato3(127) = ""
                            End If

                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra1Allegato3(Intra1Allegato3)
                            Call SvuotaCampi(Intra1Allegato3, 17, Intra1Allegato3.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor

                ' The final page always carries a sign. A total of zero gets "+".
                If vTot1Allegato3 < 0 Then
                    Intra1Allegato3(127) = "-"
                Else
                    Intra1Allegato3(127) = "+"
                End If

                ' FormatNumber keeps a minus on a negative total, so the number cell also shows it
                ' besides the separate sign cell.
                Intra1Allegato3(128) = FormattaADestra(FormatNumber(vTot1Allegato3, 0), 13)

                Call CreaIntra1Allegato3(Intra1Allegato3)

                '**********************ALLEGATO 4

                vTot1Allegato4 = 0

                ' Annex 4 has rows of invoice references with a date cell.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_1_QUATER " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra1Allegato4(1) = vPeriodicitaA
                            Intra1Allegato4(2) = vPeriodicitaB
                            Intra1Allegato4(3) = ""
                        Case "T"
                            Intra1Allegato4(1) = ""
                            Intra1Allegato4(2) = ""
                            Intra1Allegato4(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra1Allegato4(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra1Allegato4(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra1Allegato4(6) = vPartitaIva(1)
                    Intra1Allegato4(7) = vPartitaIva(2)
                    Intra1Allegato4(8) = vPartitaIva(3)
                    Intra1Allegato4(9) = vPartitaIva(4)
                    Intra1Allegato4(10) = vPartitaIva(5)
                    Intra1Allegato4(11) = vPartitaIva(6)
                    Intra1Allegato4(12) = vPartitaIva(7)
                    Intra1Allegato4(13) = vPartitaIva(8)
                    Intra1Allegato4(14) = vPartitaIva(9)
                    Intra1Allegato4(15) = vPartitaIva(10)
                    Intra1Allegato4(16) = vPartitaIva(11)


                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' Rows here are 10 cells wide: the slot start is 17 + 10 × (vIndice − 1),
                        ' so slot 10 covers 107 to 116.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 27

                            Case "3"
                                vOffSet = 37

                            Case "4"
                                vOffSet = 47

                            Case "5"
                                vOffSet = 57

                            Case "6"
                                vOffSet = 67

                            Case "7"
                                vOffSet = 77

                            Case "8"
                                vOffSet = 87

                            Case "9"
                                vOffSet = 97
                            Case "10"
                                vOffSet = 107
                        End Select

                        Intra1Allegato4(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        Intra1Allegato4(vOffSet + 1) = FormattaADestra(rsStampa.Fields("C02STATO").Value, 2)
                        Intra1Allegato4(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03CODICEIVA").Value, 12)
                        Intra1Allegato4(vOffSet + 3) = FormattaADestra(FormatNumber(rsStampa.Fields("C04AMMONTAREEURO").Value, 0), 13)
                        ' The invoice number is copied without padding, unlike its neighbours.
                        Intra1Allegato4(vOffSet + 4) = rsStampa.Fields("C05NUMEROFT").Value

                        ' A valid date prints in the current culture's short format. Anything
                        ' IsDate rejects, including a null field, becomes ten spaces so the cell
                        ' keeps its width.
                        If IsDate(rsStampa.Fields("C06DATAFT").Value) Then
                            Intra1Allegato4(vOffSet + 5) = FormatDateTime(rsStampa.Fields("C06DATAFT").Value, DateFormat.ShortDate)
                        Else
                            Intra1Allegato4(vOffSet + 5) = Space(10)
                        End If


                        Intra1Allegato4(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07CODICESERVIZIO").Value, 6)
                        ' Only the first character of each of these two fields is printed, in a
                        ' one-character cell.
                        Intra1Allegato4(vOffSet + 7) = FormattaADestra(Mid(rsStampa.Fields("C08MODEROGAZIONE").Value, 1, 1), 1)
                        Intra1Allegato4(vOffSet + 8) = FormattaADestra(Mid(rsStampa.Fields("C09MODINCASSO").Value, 1, 1), 1)
                        Intra1Allegato4(vOffSet + 9) = FormattaADestra(rsStampa.Fields("C10PAESEPAG").Value, 2)

                        ' The total adds every amount, with no sign handling in this annex.
                        vTot1Allegato4 = vTot1Allegato4 + CDec(rsStampa.Fields("C04AMMONTAREEURO").Value)

                        ' Page break for annex 4. The total goes to cell 117 under the same
                        ' RecordCount test.
                        If vIndice = 10 Then

                            If rsStampa.RecordCount > vIndice Then
                                Intra1Allegato4(117) = ""
                            Else
                                Intra1Allegato4(117) = FormattaADestra(FormatNumber(vTot1Allegato4, 0), 13)
                            End If
                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra1Allegato4(Intra1Allegato4)
                            Call SvuotaCampi(Intra1Allegato4, 17, Intra1Allegato4.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor

                ' The final annex 4 page always shows the grand total, even when the table had no
                ' rows.
                Intra1Allegato4(117) = FormattaADestra(FormatNumber(vTot1Allegato4, 0), 13)
                Call CreaIntra1Allegato4(Intra1Allegato4)

                '**********************ALLEGATO 5

                vTot1Allegato5 = 0

                ' Annex 5 rows are the widest of the INTRA1 set, with 14 cells each.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_1_QUINQUIES " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra1Allegato5(1) = vPeriodicitaA
                            Intra1Allegato5(2) = vPeriodicitaB
                            Intra1Allegato5(3) = ""
                        Case "T"
                            Intra1Allegato5(1) = ""
                            Intra1Allegato5(2) = ""
                            Intra1Allegato5(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra1Allegato5(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra1Allegato5(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra1Allegato5(6) = vPartitaIva(1)
                    Intra1Allegato5(7) = vPartitaIva(2)
                    Intra1Allegato5(8) = vPartitaIva(3)
                    Intra1Allegato5(9) = vPartitaIva(4)
                    Intra1Allegato5(10) = vPartitaIva(5)
                    Intra1Allegato5(11) = vPartitaIva(6)
                    Intra1Allegato5(12) = vPartitaIva(7)
                    Intra1Allegato5(13) = vPartitaIva(8)
                    Intra1Allegato5(14) = vPartitaIva(9)
                    Intra1Allegato5(15) = vPartitaIva(10)
                    Intra1Allegato5(16) = vPartitaIva(11)

                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' The slot start is 17 + 14 × (vIndice − 1), so slot 10 runs from 143 to
                        ' 156 and cell 157 is left for the total.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 31

                            Case "3"
                                vOffSet = 45

                            Case "4"
                                vOffSet = 59

                            Case "5"
                                vOffSet = 73

                            Case "6"
                                vOffSet = 87

                            Case "7"
                                vOffSet = 101

                            Case "8"
                                vOffSet = 115

                            Case "9"
                                vOffSet = 129
                            Case "10"
                                vOffSet = 143

                        End Select

                        Intra1Allegato5(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        ' The customs section is zero-padded to six digits before padding; for
                        ' example, 123 becomes "000123".
                        Intra1Allegato5(vOffSet + 1) = FormattaADestra(Format(rsStampa.Fields("C02SEZDOGANALE").Value, "000000"), 6)
                        Intra1Allegato5(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03ANNO").Value, 4)
                        Intra1Allegato5(vOffSet + 3) = FormattaADestra(rsStampa.Fields("C04PROTOCOLLO").Value, 8)
                        Intra1Allegato5(vOffSet + 4) = FormattaADestra(rsStampa.Fields("C05PROGSEZ3").Value, 7)
                        Intra1Allegato5(vOffSet + 5) = FormattaADestra(rsStampa.Fields("C06STATO").Value, 2)
                        Intra1Allegato5(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07CODICEIVA").Value, 12)
                        Intra1Allegato5(vOffSet + 7) = FormattaADestra(FormatNumber(rsStampa.Fields("C08AMMONTAREEURO").Value, 0), 13)
                        Intra1Allegato5(vOffSet + 8) = rsStampa.Fields("C09NUMEROFT").Value
                        ' Unlike annex 4, an invalid or missing date here becomes an empty string
                        ' rather than spaces.
                        If IsDate(rsStampa.Fields("C10DATAFT").Value) Then
                            Intra1Allegato5(vOffSet + 9) = FormatDateTime(rsStampa.Fields("C10DATAFT").Value, DateFormat.ShortDate)
                        Else
                            Intra1Allegato5(vOffSet + 9) = ""
                        End If
                        Intra1Allegato5(vOffSet + 10) = FormattaADestra(rsStampa.Fields("C11CODICESERVIZIO").Value, 6)
                        Intra1Allegato5(vOffSet + 11) = FormattaADestra(Mid(rsStampa.Fields("C12MODEROGAZIONE").Value, 1, 1), 1)
                        Intra1Allegato5(vOffSet + 12) = FormattaADestra(Mid(rsStampa.Fields("C13MODINCASSO").Value, 1, 1), 1)
                        Intra1Allegato5(vOffSet + 13) = FormattaADestra(rsStampa.Fields("C14PAESEPAG").Value, 2)


                        ' The total adds every C08AMMONTAREEURO, unsigned.
                        vTot1Allegato5 = vTot1Allegato5 + CDec(rsStampa.Fields("C08AMMONTAREEURO").Value)

                        ' Page break for annex 5, with the total in cell 157.
                        If vIndice = 10 Then
                            If rsStampa.RecordCount > vIndice Then
                                Intra1Allegato5(157) = ""
                            Else
                                Intra1Allegato5(157) = FormattaADestra(FormatNumber(vTot1Allegato5, 0), 13)
                            End If

                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra1Allegato5(Intra1Allegato5)
                            Call SvuotaCampi(Intra1Allegato5, 17, Intra1Allegato5.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor

                ' The final annex 5 page always prints with the grand total.
                Intra1Allegato5(157) = FormattaADestra(FormatNumber(vTot1Allegato5, 0), 13)
                Call CreaIntra1Allegato5(Intra1Allegato5)

            ElseIf vTipo = "INTRA2" Then

                ' The INTRA2 branch mirrors the INTRA1 one, with its own four tables and the wider
                ' INTRA2 layouts.
                Cursor.Current = Cursors.WaitCursor

                ' The INTRA2 frontispiece page is rendered from the same Intra1Allegato1 array
                ' built from M_INTRA_FRONTESPIZIO.
                Call CreaIntra2Allegato1(Intra1Allegato1)


                '**********************ALLEGATO 2

                vTot2Allegato2 = 0

                ' INTRA2 annex 2 reads M_INTRA_2_BIS in progressive order.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_2_BIS " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra2Allegato2(1) = vPeriodicitaA
                            Intra2Allegato2(2) = vPeriodicitaB
                            Intra2Allegato2(3) = ""
                        Case "T"
                            Intra2Allegato2(1) = ""
                            Intra2Allegato2(2) = ""
                            Intra2Allegato2(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra2Allegato2(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra2Allegato2(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra2Allegato2(6) = vPartitaIva(1)
                    Intra2Allegato2(7) = vPartitaIva(2)
                    Intra2Allegato2(8) = vPartitaIva(3)
                    Intra2Allegato2(9) = vPartitaIva(4)
                    Intra2Allegato2(10) = vPartitaIva(5)
                    Intra2Allegato2(11) = vPartitaIva(6)
                    Intra2Allegato2(12) = vPartitaIva(7)
                    Intra2Allegato2(13) = vPartitaIva(8)
                    Intra2Allegato2(14) = vPartitaIva(9)
                    Intra2Allegato2(15) = vPartitaIva(10)
                    Intra2Allegato2(16) = vPartitaIva(11)


                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' Rows here are 15 cells wide: the slot start is 17 + 15 × (vIndice − 1),
                        ' so slot 10 ends at 166.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 32

                            Case "3"
                                vOffSet = 47

                            Case "4"
                                vOffSet = 62

                            Case "5"
                                vOffSet = 77

                            Case "6"
                                vOffSet = 92

                            Case "7"
                                vOffSet = 107

                            Case "8"
                                vOffSet = 122

                            Case "9"
                                vOffSet = 137
                            Case "10"
                                vOffSet = 152
                        End Select

                        Intra2Allegato2(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        Intra2Allegato2(vOffSet + 1) = FormattaADestra(rsStampa.Fields("C02STATO").Value, 2)
                        Intra2Allegato2(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03CODICEIVA").Value, 12)
                        Intra2Allegato2(vOffSet + 3) = FormattaADestra(FormatNumber(rsStampa.Fields("C04AMMONTAREEURO").Value, 0), 13)
                        ' The currency amount is padded as stored, without the FormatNumber
                        ' rounding applied to the euro amount beside it.
                        Intra2Allegato2(vOffSet + 4) = FormattaADestra(rsStampa.Fields("C05AMMONTAREVALUTA").Value, 13)
                        Intra2Allegato2(vOffSet + 5) = FormattaADestra(rsStampa.Fields("C06NATURATRANS").Value, 1)
                        Intra2Allegato2(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07NOMENCLATURA").Value, 8)
                        ' Net mass and supplementary units use width 10 here, where the INTRA1
                        ' annex 2 uses 9.
                        Intra2Allegato2(vOffSet + 7) = FormattaADestra(rsStampa.Fields("C08MASSANETTA").Value, 10)
                        Intra2Allegato2(vOffSet + 8) = FormattaADestra(rsStampa.Fields("C09UNITASUPPLEMENTARI").Value, 10)
                        Intra2Allegato2(vOffSet + 9) = FormattaADestra(rsStampa.Fields("C10VALSTATEURO").Value, 13)
                        Intra2Allegato2(vOffSet + 10) = FormattaADestra(rsStampa.Fields("C11CONCONS").Value, 1)
                        Intra2Allegato2(vOffSet + 11) = FormattaADestra(rsStampa.Fields("C12MODOTRASP").Value, 1)
                        Intra2Allegato2(vOffSet + 12) = FormattaADestra(rsStampa.Fields("C13PAESEPROV").Value, 2)
                        Intra2Allegato2(vOffSet + 13) = FormattaADestra(rsStampa.Fields("C14PROVORIG").Value, 2)
                        Intra2Allegato2(vOffSet + 14) = FormattaADestra(rsStampa.Fields("C15PROVDEST").Value, 2)

                        ' Only the euro amount adds to the total; the currency amount never does.
                        vTot2Allegato2 = vTot2Allegato2 + CDec(rsStampa.Fields("C04AMMONTAREEURO").Value)
                        ' Page break for INTRA2 annex 2, with the total in cell 167.
                        If vIndice = 10 Then

                            If rsStampa.RecordCount > vIndice Then
                                Intra2Allegato2(167) = ""
                            Else
                                Intra2Allegato2(167) = FormattaADestra(FormatNumber(vTot2Allegato2, 0), 13)
                            End If

                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra2Allegato2(Intra2Allegato2)
                            Call SvuotaCampi(Intra2Allegato2, 17, Intra2Allegato2.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor

                ' The final INTRA2 annex 2 page always prints with the grand total.
                Intra2Allegato2(167) = FormattaADestra(FormatNumber(vTot2Allegato2, 0), 13)
                Call CreaIntra2Allegato2(Intra2Allegato2)

                '**********************ALLEGATO 3

                vTot2Allegato3 = 0

                ' INTRA2 annex 3 is signed like INTRA1 annex 3 and adds a currency amount column.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_2_TER " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra2Allegato3(1) = vPeriodicitaA
                            Intra2Allegato3(2) = vPeriodicitaB
                            Intra2Allegato3(3) = ""
                        Case "T"
                            Intra2Allegato3(1) = ""
                            Intra2Allegato3(2) = ""
                            Intra2Allegato3(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra2Allegato3(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra2Allegato3(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra2Allegato3(6) = vPartitaIva(1)
                    Intra2Allegato3(7) = vPartitaIva(2)
                    Intra2Allegato3(8) = vPartitaIva(3)
                    Intra2Allegato3(9) = vPartitaIva(4)
                    Intra2Allegato3(10) = vPartitaIva(5)
                    Intra2Allegato3(11) = vPartitaIva(6)
                    Intra2Allegato3(12) = vPartitaIva(7)
                    Intra2Allegato3(13) = vPartitaIva(8)
                    Intra2Allegato3(14) = vPartitaIva(9)
                    Intra2Allegato3(15) = vPartitaIva(10)
                    Intra2Allegato3(16) = vPartitaIva(11)


                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' Rows here are 12 cells wide: the slot start is 17 + 12 × (vIndice − 1),
                        ' so slot 10 covers 125 to 136.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 29

                            Case "3"
                                vOffSet = 41

                            Case "4"
                                vOffSet = 53

                            Case "5"
                                vOffSet = 65

                            Case "6"
                                vOffSet = 77

                            Case "7"
                                vOffSet = 89

                            Case "8"
                                vOffSet = 101

                            Case "9"
                                vOffSet = 113
                            Case "10"
                                vOffSet = 125
                        End Select

                        Intra2Allegato3(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        Intra2Allegato3(vOffSet + 1) = FormattaADestra(rsStampa.Fields("C02MESE").Value, 2)
                        Intra2Allegato3(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03TRIMESTRE").Value, 1)
                        Intra2Allegato3(vOffSet + 3) = FormattaADestra(rsStampa.Fields("C04ANNO").Value, 4)
                        Intra2Allegato3(vOffSet + 4) = FormattaADestra(rsStampa.Fields("C05STATO").Value, 2)
                        Intra2Allegato3(vOffSet + 5) = FormattaADestra(rsStampa.Fields("C06CODICEIVA").Value, 12)
                        Intra2Allegato3(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07SEGNO").Value, 1)

                        Intra2Allegato3(vOffSet + 7) = FormattaADestra(FormatNumber(rsStampa.Fields("C08AMMONTAREEURO").Value, 0), 13)
                        ' Here, unlike INTRA2 annex 2, the currency amount is rounded with
                        ' FormatNumber before padding.
                        Intra2Allegato3(vOffSet + 8) = FormattaADestra(FormatNumber(rsStampa.Fields("C09AMMONTAREVALUTA").Value, 0), 13)

                        Intra2Allegato3(vOffSet + 9) = FormattaADestra(rsStampa.Fields("C10NATURATRANS").Value, 1)
                        Intra2Allegato3(vOffSet + 10) = FormattaADestra(rsStampa.Fields("C11NOMENCLATURA").Value, 8)
                        Intra2Allegato3(vOffSet + 11) = FormattaADestra(rsStampa.Fields("C12VALSTATEURO").Value, 13)


                        ' A "-" sign subtracts the euro amount and any other value adds it. The
                        ' currency amount is not totalled.
                        If rsStampa.Fields("C07SEGNO").Value = "-" Then
                            vTot2Allegato3 = vTot2Allegato3 - CDec(rsStampa.Fields("C08AMMONTAREEURO").Value)

                        Else
                            vTot2Allegato3 = vTot2Allegato3 + CDec(rsStampa.Fields("C08AMMONTAREEURO").Value)
                        End If

                        ' Page break: the total cell 138 is blank when RecordCount is above 10.
                        If vIndice = 10 Then

                            If rsStampa.RecordCount > vIndice Then
                                Intra2Allegato3(138) = ""
                            Else
                                Intra2Allegato3(138) = FormattaADestra(FormatNumber(vTot2Allegato3, 0), 13)
                            End If
                            ' The slot is reset before the sign is worked out, which only reads
                            ' cell 138 and the running total.
                            vIndice = 1

                            ' The sign cell 137 is filled only when cell 138 shows a total.
                            If Len(Intra2Allegato3(138)) > 0 Then
                                If vTot2Allegato3 < 0 Then
                                    Intra2Allegato3(137) = "-"
                                Else
                                    Intra2Allegato3(137) = "+"
                                End If

                            Else
                                Intra2Allegato3(137) = ""
                            End If


                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra2Allegato3(Intra2Allegato3)
                            Call SvuotaCampi(Intra2Allegato3, 17, Intra2Allegato3.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor


                ' Final page: negative totals get "-" and zero or positive totals get "+".
                If vTot2Allegato3 < 0 Then
                    Intra2Allegato3(137) = "-"
                Else
                    Intra2Allegato3(137) = "+"
                End If
                ' The grand total fills cell 138 just before the last page is rendered.
                Intra2Allegato3(138) = FormattaADestra(FormatNumber(vTot2Allegato3, 0), 13)
                Call CreaIntra2Allegato3(Intra2Allegato3)

                '**********************ALLEGATO 4

                vTot2Allegato4 = 0

                ' INTRA2 annex 4 has invoice rows with both euro and currency amounts.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_2_QUATER " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra2Allegato4(1) = vPeriodicitaA
                            Intra2Allegato4(2) = vPeriodicitaB
                            Intra2Allegato4(3) = ""
                        Case "T"
                            Intra2Allegato4(1) = ""
                            Intra2Allegato4(2) = ""
                            Intra2Allegato4(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra2Allegato4(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra2Allegato4(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra2Allegato4(6) = vPartitaIva(1)
                    Intra2Allegato4(7) = vPartitaIva(2)
                    Intra2Allegato4(8) = vPartitaIva(3)
                    Intra2Allegato4(9) = vPartitaIva(4)
                    Intra2Allegato4(10) = vPartitaIva(5)
                    Intra2Allegato4(11) = vPartitaIva(6)
                    Intra2Allegato4(12) = vPartitaIva(7)
                    Intra2Allegato4(13) = vPartitaIva(8)
                    Intra2Allegato4(14) = vPartitaIva(9)
                    Intra2Allegato4(15) = vPartitaIva(10)
                    Intra2Allegato4(16) = vPartitaIva(11)


                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' Rows here are 11 cells wide: the slot start is 17 + 11 × (vIndice − 1),
                        ' so slot 10 covers 116 to 126.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 28

                            Case "3"
                                vOffSet = 39

                            Case "4"
                                vOffSet = 50

                            Case "5"
                                vOffSet = 61

                            Case "6"
                                vOffSet = 72

                            Case "7"
                                vOffSet = 83

                            Case "8"
                                vOffSet = 94

                            Case "9"
                                vOffSet = 105
                            Case "10"
                                vOffSet = 116
                        End Select

                        Intra2Allegato4(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        Intra2Allegato4(vOffSet + 1) = FormattaADestra(rsStampa.Fields("C02STATO").Value, 2)
                        Intra2Allegato4(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03CODICEIVA").Value, 12)
                        Intra2Allegato4(vOffSet + 3) = FormattaADestra(FormatNumber(rsStampa.Fields("C04AMMONTAREEURO").Value, 0), 13)
                        ' The currency amount is rounded with FormatNumber and padded to 13, like
                        ' the euro amount.
                        Intra2Allegato4(vOffSet + 4) = FormattaADestra(FormatNumber(rsStampa.Fields("C05AMMONTAREVALUTA").Value, 0), 13)
                        ' The invoice number is copied unpadded.
                        Intra2Allegato4(vOffSet + 5) = rsStampa.Fields("C06NUMEROFT").Value
                        ' An invalid or missing date becomes ten spaces, as in INTRA1 annex 4.
                        If IsDate(rsStampa.Fields("C07DATAFT").Value) Then
                            Intra2Allegato4(vOffSet + 6) = FormatDateTime(rsStampa.Fields("C07DATAFT").Value, DateFormat.ShortDate)
                        Else
                            Intra2Allegato4(vOffSet + 6) = Space(10)
                        End If
                        Intra2Allegato4(vOffSet + 7) = FormattaADestra(rsStampa.Fields("C08CODICESERVIZIO").Value, 6)
                        Intra2Allegato4(vOffSet + 8) = FormattaADestra(Mid(rsStampa.Fields("C09MODEROGAZIONE").Value, 1, 1), 1)
                        Intra2Allegato4(vOffSet + 9) = FormattaADestra(Mid(rsStampa.Fields("C10MODINCASSO").Value, 1, 1), 1)
                        Intra2Allegato4(vOffSet + 10) = FormattaADestra(rsStampa.Fields("C11PAESEPAG").Value, 2)

                        ' The total counts only euro amounts.
                        vTot2Allegato4 = vTot2Allegato4 + CDec(rsStampa.Fields("C04AMMONTAREEURO").Value)

                        ' Page break for INTRA2 annex 4, with the total in cell 127.
                        If vIndice = 10 Then

                            If rsStampa.RecordCount > vIndice Then
                                Intra2Allegato4(127) = ""
                            Else
                                Intra2Allegato4(127) = FormattaADestra(FormatNumber(vTot2Allegato4, 0), 13)
                            End If

                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra2Allegato4(Intra2Allegato4)
                            Call SvuotaCampi(Intra2Allegato4, 17, Intra2Allegato4.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                Cursor.Current = Cursors.WaitCursor

                ' The final INTRA2 annex 4 page always prints with the grand total.
                Intra2Allegato4(127) = FormattaADestra(FormatNumber(vTot2Allegato4, 0), 13)
                Call CreaIntra2Allegato4(Intra2Allegato4)

                '**********************ALLEGATO 5

                vTot2Allegato5 = 0

                ' INTRA2 annex 5 has the same 15-cell rows as INTRA2 annex 2.
                rsStampa = New ADODB.Recordset
                rsStampa.Open("SELECT * FROM M_INTRA_2_QUINQUIES " & _
                    "WHERE ID=" & vIdSql & " ORDER BY C01PROGRESSIVO", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

                If rsStampa.EOF = False Then
                    Select Case rsStampa.Fields("PERIODICITA").Value
                        Case "M"
                            Intra2Allegato5(1) = vPeriodicitaA
                            Intra2Allegato5(2) = vPeriodicitaB
                            Intra2Allegato5(3) = ""
                        Case "T"
                            Intra2Allegato5(1) = ""
                            Intra2Allegato5(2) = ""
                            Intra2Allegato5(3) = Mid(rsStampa.Fields("PERIODO").Value, 2, 1)
                    End Select

                    Intra2Allegato5(4) = Mid(rsStampa.Fields("anno").Value, 1, 1)
                    Intra2Allegato5(5) = Mid(rsStampa.Fields("anno").Value, 2, 1)
                    Intra2Allegato5(6) = vPartitaIva(1)
                    Intra2Allegato5(7) = vPartitaIva(2)
                    Intra2Allegato5(8) = vPartitaIva(3)
                    Intra2Allegato5(9) = vPartitaIva(4)
                    Intra2Allegato5(10) = vPartitaIva(5)
                    Intra2Allegato5(11) = vPartitaIva(6)
                    Intra2Allegato5(12) = vPartitaIva(7)
                    Intra2Allegato5(13) = vPartitaIva(8)
                    Intra2Allegato5(14) = vPartitaIva(9)
                    Intra2Allegato5(15) = vPartitaIva(10)
                    Intra2Allegato5(16) = vPartitaIva(11)


                    vIndice = 1

                    Do While rsStampa.EOF = False
                        ' The slot start is 17 + 15 × (vIndice − 1), so slot 10 runs from 152 to
                        ' 166.
                        Select Case vIndice

                            Case "1"
                                vOffSet = 17

                            Case "2"
                                vOffSet = 32

                            Case "3"
                                vOffSet = 47

                            Case "4"
                                vOffSet = 62

                            Case "5"
                                vOffSet = 77

                            Case "6"
                                vOffSet = 92

                            Case "7"
                                vOffSet = 107

                            Case "8"
                                vOffSet = 122

                            Case "9"
                                vOffSet = 137
                            Case "10"
                                vOffSet = 152
                        End Select

                        Intra2Allegato5(vOffSet) = rsStampa.Fields("C01PROGRESSIVO").Value
                        ' The customs section is zero-padded to six digits, then fitted to width
                        ' 6.
                        Intra2Allegato5(vOffSet + 1) = FormattaADestra(Format(rsStampa.Fields("C02SEZDOGANALE").Value, "000000"), 6)
                        Intra2Allegato5(vOffSet + 2) = FormattaADestra(rsStampa.Fields("C03ANNO").Value, 4)
                        ' The protocol and section progressive use widths 6 and 4, narrower than
                        ' the 8 and 7 of the INTRA1 annex 5.
                        Intra2Allegato5(vOffSet + 3) = FormattaADestra(rsStampa.Fields("C04PROTOCOLLO").Value, 6)
                        Intra2Allegato5(vOffSet + 4) = FormattaADestra(rsStampa.Fields("C05PROGSEZ3").Value, 4)
                        Intra2Allegato5(vOffSet + 5) = FormattaADestra(rsStampa.Fields("C06STATO").Value, 2)
                        Intra2Allegato5(vOffSet + 6) = FormattaADestra(rsStampa.Fields("C07CODICEIVA").Value, 12)
                        Intra2Allegato5(vOffSet + 7) = FormattaADestra(FormatNumber(rsStampa.Fields("C08AMMONTAREEURO").Value, 0), 13)

                        Intra2Allegato5(vOffSet + 8) = FormattaADestra(FormatNumber(rsStampa.Fields("C09AMMONTAREVALUTA").Value, 0), 13)


                        Intra2Allegato5(vOffSet + 9) = rsStampa.Fields("C10NUMEROFT").Value
                        ' Here an invalid or missing date becomes six spaces, not ten.
                        If IsDate(rsStampa.Fields("C11DATAFT").Value) Then
                            Intra2Allegato5(vOffSet + 10) = FormatDateTime(rsStampa.Fields("C11DATAFT").Value, DateFormat.ShortDate)
                        Else
                            Intra2Allegato5(vOffSet + 10) = "      "
                        End If

                        Intra2Allegato5(vOffSet + 11) = FormattaADestra(rsStampa.Fields("C12CODICESERVIZIO").Value, 6)
                        Intra2Allegato5(vOffSet + 12) = FormattaADestra(Mid(rsStampa.Fields("C13MODEROGAZIONE").Value, 1, 1), 1)
                        Intra2Allegato5(vOffSet + 13) = FormattaADestra(Mid(rsStampa.Fields("C14MODINCASSO").Value, 1, 1), 1)
                        Intra2Allegato5(vOffSet + 14) = FormattaADestra(rsStampa.Fields("C15PAESEPAG").Value, 2)

                        ' Only the euro amount adds to the total.
                        vTot2Allegato5 = vTot2Allegato5 + CDec(rsStampa.Fields("C08AMMONTAREEURO").Value)

                        ' Page break for INTRA2 annex 5, with the total in cell 167.
                        If vIndice = 10 Then
                            If rsStampa.RecordCount > vIndice Then
                                Intra2Allegato5(167) = ""
                            Else
                                Intra2Allegato5(167) = FormattaADestra(FormatNumber(vTot2Allegato5, 0), 13)
                            End If

                            vIndice = 1
                            Cursor.Current = Cursors.WaitCursor
                            Call CreaIntra2Allegato5(Intra2Allegato5)
                            Call SvuotaCampi(Intra2Allegato5, 17, Intra2Allegato5.Length)
                        Else
                            vIndice = vIndice + 1
                        End If
                        rsStampa.MoveNext()

                    Loop
                End If
                rsStampa.Close()
                rsStampa = Nothing

                ' The grand total is written before the final INTRA2 annex 5 page is rendered.
                Intra2Allegato5(167) = FormattaADestra(FormatNumber(vTot2Allegato5, 0), 13)

                Cursor.Current = Cursors.WaitCursor

                Call CreaIntra2Allegato5(Intra2Allegato5)

            Else

                ' Reached when no frontispiece row exists or TIPO is neither "C" nor "A". Nothing
                ' is printed, yet the function still returns True.
                MsgBox("Nessun dato trovato", vbInformation, "Controllo:")

            End If

        End If

        ' Base is closed and released on every path, including when the template check failed
        ' or a field could not be read.
        Finally
        Base.Close()
        ' Base is set to Nothing, so each later call relies on its own ApriDataBase call at the
        ' start to reopen the connection.
        Base = Nothing
        End Try


    End Function

End Class
