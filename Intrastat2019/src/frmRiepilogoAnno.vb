' Shows a yearly summary of one registry entry's declaration headers as a grid with one row per
' period. The rows can come from the current database or from the previous year's database. Load
' looks up the display name in Anagrafiche, sets the title and fills the grid through Aggiorna.
' The checkbox switches both the title and the data source, the button reloads the selected
' source, and the print button opens a preview. CodAnaAziendaDaCercare must be set before the form
' loads.
Imports ZallaFenGestioneErrore.GestioneErrore

Public Class frmRiepilogoAnno
    ''' <summary>
    ''' Set by the caller before the form is shown; if it is left empty, Load does nothing and the
    ''' grid stays empty.
    ''' </summary>
    Public CodAnaAziendaDaCercare As String = ""
    ''' <summary>
    ''' Built once in Load and reused in the title each time the checkbox changes.
    ''' </summary>
    Dim Denominazione As String = ""

    Private Sub frmRiepilogoAnno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rec As New ADODB.Recordset
        If CodAnaAziendaDaCercare <> "" Then
            'trovo stringa per la label
            Rec.Open("SELECT Persona, RagioneSociale, Nome FROM Anagrafiche WHERE CodiceAna='" & Replace(CodAnaAziendaDaCercare, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            ' With no matching record the name stays empty and the title ends with just the colon
            ' and a space.
            If Not Rec.EOF Then
                ' For a Persona record the name is RagioneSociale, a space, then Nome, so "X" and
                ' "Y" give "X Y". If only Nome is present, the result starts with a space.
                If Rec.Fields("Persona").Value Then
                    If Not IsDBNull(Rec.Fields("RagioneSociale").Value) Then
                        Denominazione = Rec.Fields("RagioneSociale").Value
                    End If
                    If Not IsDBNull(Rec.Fields("Nome").Value) Then
                        Denominazione = Denominazione & " " & Rec.Fields("Nome").Value
                    End If
                Else
                    ' For other records only RagioneSociale is used.
                    If Not IsDBNull(Rec.Fields("RagioneSociale").Value) Then
                        Denominazione = Rec.Fields("RagioneSociale").Value
                    End If
                End If
            End If
            Rec.Close()
            ' At load the title always shows 2019, because the checkbox is read only in its own
            ' handler and in the button handler.
            Me.Text = "Riepilogo anno 2019: " & Denominazione
            Aggiorna()
        End If

    End Sub

    Private Sub cmdRiepilogoTrimetri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRiepilogoTrimetri.Click
        ' Reloads whichever year the checkbox selects; the title is left as it is.
        If chkAnnoPrec.Checked = True Then
            AggiornaAnnoPrecedente()
        Else
            Aggiorna()
        End If
    End Sub

    ''' <summary>
    ''' Runs one query per period code from 01 to 12 on the shared connection Base and adds one grid
    ''' row for each period that has data. A row holds the label, four UE totals and four EXTRA
    ''' totals, in the column order the grid expects.
    ''' </summary>
    Private Sub Aggiorna()
        Dim AcqUE1 As Double = 0
        Dim AcqUE2 As Double = 0
        Dim AcqUE3 As Double = 0
        Dim AcqUE4 As Double = 0
        Dim AcqEXTRA1 As Double = 0
        Dim AcqEXTRA2 As Double = 0
        Dim AcqEXTRA3 As Double = 0
        Dim AcqEXTRA4 As Double = 0
        Dim Periodo As String = ""
        Dim Rec As New ADODB.Recordset

        rptcListaTabella.ClearItems()

        ' Format pads the counter to two digits, so 3 becomes "03", which must match the stored
        ' PERIODO text.
        For Trimestre As Integer = 1 To 12
            ' Totals are reset for each period so that amounts never carry over into the next row.
            AcqUE1 = 0
            AcqUE2 = 0
            AcqUE3 = 0
            AcqUE4 = 0
            AcqEXTRA1 = 0
            AcqEXTRA2 = 0
            AcqEXTRA3 = 0
            AcqEXTRA4 = 0
            Periodo = ""

            ' Single quotes in the code are doubled so that it stays a single literal inside the
            ' SQL.
            Rec.Open("SELECT * FROM [M_INTRA_FRONTESPIZIO] WHERE CodiceAna='" & Replace(CodAnaAziendaDaCercare, "'", "''") & "' AND PERIODO='" & Format(Trimestre, "00") & "' ORDER BY TIPO, PERIODO", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            Do While Not Rec.EOF

                ' The label comes from the last row with a non-null periodicita: "M" with PERIODO
                ' "03" gives "Mese 03", and any other value gives "Trimestre 03".
                If Not IsDBNull(Rec.Fields("periodicita").Value) Then
                    If Rec.Fields("periodicita").Value = "M" Then
                        Periodo = "Mese " + Rec.Fields("PERIODO").Value
                    Else
                        Periodo = "Trimestre " + Rec.Fields("PERIODO").Value
                    End If
                End If

                ' Only TIPO "C" goes to the UE totals; every other value is added to EXTRA.
                If Rec.Fields("TIPO").Value = "C" Then
                    ' Amounts add up across rows: two "C" rows with AMMONTARERIGHE1 of 100 and 50
                    ' give AcqUE1 = 150.
                    AcqUE1 = AcqUE1 + Rec.Fields("AMMONTARERIGHE1").Value
                    AcqUE2 = AcqUE2 + Rec.Fields("AMMONTARERIGHE2").Value
                    AcqUE3 = AcqUE3 + Rec.Fields("AMMONTARERIGHE3").Value
                    AcqUE4 = AcqUE4 + Rec.Fields("AMMONTARERIGHE4").Value
                Else
                    AcqEXTRA1 = AcqEXTRA1 + Rec.Fields("AMMONTARERIGHE1").Value
                    AcqEXTRA2 = AcqEXTRA2 + Rec.Fields("AMMONTARERIGHE2").Value
                    AcqEXTRA3 = AcqEXTRA3 + Rec.Fields("AMMONTARERIGHE3").Value
                    AcqEXTRA4 = AcqEXTRA4 + Rec.Fields("AMMONTARERIGHE4").Value
                End If

                Rec.MoveNext()
            Loop
            ' A period with no rows, or whose rows all have a null periodicita, adds no row, so
            ' the grid can have fewer than 12 rows.
            If Periodo <> "" Then
                rptcListaTabella.AddItem(New Object() {Periodo, AcqUE1, AcqUE2, AcqUE3, AcqUE4, AcqEXTRA1, AcqEXTRA2, AcqEXTRA3, AcqEXTRA4})
            End If
            ' The same Recordset is reused, so it must be closed before the next Open.
            Rec.Close()
        Next


    End Sub

    ''' <summary>
    ''' The form title is used as the document name and the page header, and the current short date
    ''' as the footer; the preview receives printDocument along with this form as owner.
    ''' </summary>
    Private Sub cmdStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampa.Click
        ' Print document's filename.
        printDocument.DocumentName = Me.Text
        printDocument.PageHeaderCenter = Me.Text
        printDocument.PageFooterCenter = FormatDateTime(Now, DateFormat.ShortDate)

        ' Always print landscape.
        printDocument.DefaultPageSettings.Landscape = True

        Dim printPreview As New frmPrintPreview
        printPreview.Show(Me.printDocument, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Builds the same totals as Aggiorna, but from a separate database whose file path is stored
    ''' in the application settings under "Intrastat2018".
    ''' </summary>
    Private Sub AggiornaAnnoPrecedente()
        Dim AcqUE1 As Double = 0
        Dim AcqUE2 As Double = 0
        Dim AcqUE3 As Double = 0
        Dim AcqUE4 As Double = 0
        Dim AcqEXTRA1 As Double = 0
        Dim AcqEXTRA2 As Double = 0
        Dim AcqEXTRA3 As Double = 0
        Dim AcqEXTRA4 As Double = 0
        Dim Periodo As String = ""
        Dim Rec As New ADODB.Recordset
        Dim PercorsoDtb2018 As String = ""

        Dim StringaConnessione As String = ""
        Dim Base2018 As New ADODB.Connection
        Dim Base2018Connesso As Boolean = False

        ' GetSetting returns the empty default when the key is absent, and the blank check below
        ' then skips the connection.
        PercorsoDtb2018 = GetSetting("Intrastat2018", "Costanti", "Connessione", "")
        If Trim(PercorsoDtb2018) <> "" Then
            If System.IO.File.Exists(PercorsoDtb2018) Then
                StringaConnessione = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PercorsoDtb2018 & _
                    ";Mode=ReadWrite|Share Deny None;Persist Security Info=False;" & _
                    "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

                Base2018.ConnectionString = StringaConnessione
                Base2018.CursorLocation = ADODB.CursorLocationEnum.adUseServer
                ' A failed Open is not handled here and propagates to the caller.
                Base2018.Open()
                Base2018Connesso = True

            End If
        End If

        ' The grid is cleared even when no connection was made, so an unavailable previous-year
        ' file leaves it empty rather than showing current-year rows.
        rptcListaTabella.ClearItems()
        If Base2018Connesso Then


            For Trimestre As Integer = 1 To 12
                Periodo = ""
                AcqUE1 = 0
                AcqUE2 = 0
                AcqUE3 = 0
                AcqUE4 = 0
                AcqEXTRA1 = 0
                AcqEXTRA2 = 0
                AcqEXTRA3 = 0
                AcqEXTRA4 = 0

                ' The query is identical to the one in Aggiorna but runs against Base2018.
                Rec.Open("SELECT * FROM [M_INTRA_FRONTESPIZIO] WHERE CodiceAna='" & Replace(CodAnaAziendaDaCercare, "'", "''") & "' AND PERIODO='" & Format(Trimestre, "00") & "' ORDER BY TIPO, PERIODO", Base2018, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                Do While Not Rec.EOF

                    If Not IsDBNull(Rec.Fields("periodicita").Value) Then
                        If Rec.Fields("periodicita").Value = "M" Then
                            Periodo = "Mese " + Rec.Fields("PERIODO").Value
                        Else
                            Periodo = "Trimestre " + Rec.Fields("PERIODO").Value
                        End If
                    End If

                    If Rec.Fields("TIPO").Value = "C" Then
                        AcqUE1 = AcqUE1 + Rec.Fields("AMMONTARERIGHE1").Value
                        AcqUE2 = AcqUE2 + Rec.Fields("AMMONTARERIGHE2").Value
                        AcqUE3 = AcqUE3 + Rec.Fields("AMMONTARERIGHE3").Value
                        AcqUE4 = AcqUE4 + Rec.Fields("AMMONTARERIGHE4").Value
                    Else
                        AcqEXTRA1 = AcqEXTRA1 + Rec.Fields("AMMONTARERIGHE1").Value
                        AcqEXTRA2 = AcqEXTRA2 + Rec.Fields("AMMONTARERIGHE2").Value
                        AcqEXTRA3 = AcqEXTRA3 + Rec.Fields("AMMONTARERIGHE3").Value
                        AcqEXTRA4 = AcqEXTRA4 + Rec.Fields("AMMONTARERIGHE4").Value
                    End If

                    Rec.MoveNext()
                Loop
                If Periodo <> "" Then
                    rptcListaTabella.AddItem(New Object() {Periodo, AcqUE1, AcqUE2, AcqUE3, AcqUE4, AcqEXTRA1, AcqEXTRA2, AcqEXTRA3, AcqEXTRA4})
                End If

                Rec.Close()
            Next
            ' Closed only inside the branch, because that is the only path on which it was opened.
            Base2018.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every toggle rebuilds both the title and the grid from the chosen year's source.
    ''' </summary>
    Private Sub chkAnnoPrec_CheckedChanged(sender As Object, e As EventArgs) Handles chkAnnoPrec.CheckedChanged
        If chkAnnoPrec.Checked = True Then
            Me.Text = "Riepilogo anno 2018: " & Denominazione
            AggiornaAnnoPrecedente()
        Else
            Me.Text = "Riepilogo anno 2019: " & Denominazione
            Aggiorna()
        End If
    End Sub
End Class
