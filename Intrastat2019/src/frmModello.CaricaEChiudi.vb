' Sets up the model form when it opens and decides what happens when it closes. On load it reads
' the company's data from Anagrafiche into the header labels. For a new model it reads the most
' recent frontispiece of the same type and proposes the next reporting period. If there is no such
' frontispiece, it proposes the period before today's date. On closing it can ask whether to save,
' then opens either the electronic-sending form or the model-management form, depending on
' InviaFile.
Imports ADODB
Imports Functions
Imports System.IO.Path
Imports PackageError
Imports RegistrazioneIVA

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The prompt appears only when ControllaUscita is set. Yes saves first and No skips the save,
    ''' but both then open the next form. Cancel sets e.Cancel, so the form stays open and no other
    ''' form is shown.
    ''' </summary>
    Private Sub frmModello_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ControllaUscita Then
            Select Case MsgBox("Salvo le modifiche?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Me.Text)
                Case MsgBoxResult.Yes
                    Salva()
                    If InviaFile Then
                        frmInvioTelematico.Show()
                    Else
                        frmGestioneModello.Show()
                    End If
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                Case Else
                    If InviaFile Then
                        frmInvioTelematico.Show()
                    Else
                        frmGestioneModello.Show()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' lblID is read to tell a new model from an existing one, so it must be filled before Load
    ''' runs for the edit case.
    ''' </summary>
    Private Sub frmModello_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Errors go to errTrap, which can resume at the statement after the one that failed.
        On Error GoTo errTrap
        tabModello.TabIndex = 0
        Dim r As New Recordset

        ' Single quotes in the code are doubled before it goes into the SQL text, so a quote in
        ' the value does not end the string literal early.
        If basModulo.CodAnaAzienda <> "" Then
            'carica dati ditta
            r.Open("SELECT RagioneSociale, Nome, PartitaIVASigla, PartitaIVA, Persona, DelegatoRagioneSociale, DelegatoPartitaIVASigla, DelegatoPartitaIVA, CodiceUA FROM Anagrafiche WHERE CodiceAna='" & Replace(basModulo.CodAnaAzienda, "'", "''") & "'", basModulo.Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            If Not r.EOF Then
                If Not IsDBNull(r.Fields("PartitaIVA").Value) Then lblPartitaIVA.Text = r.Fields("PartitaIVA").Value
                If Not IsDBNull(r.Fields("Persona").Value) Then
                    ' When Persona is true the label shows RagioneSociale followed by Nome.
                    ' Otherwise it shows RagioneSociale only. If Persona is null, neither is set.
                    If r.Fields("Persona").Value Then
                        If Not IsDBNull(r.Fields("RagioneSociale").Value) Then lblRagioneSociale.Text = r.Fields("RagioneSociale").Value
                        If Not IsDBNull(r.Fields("Nome").Value) Then lblRagioneSociale.Text &= " " & r.Fields("Nome").Value
                    Else
                        If Not IsDBNull(r.Fields("RagioneSociale").Value) Then lblRagioneSociale.Text = r.Fields("RagioneSociale").Value
                    End If
                End If
                ' The status bar repeats whatever name ended up in the label, which may still be
                ' the designer text.
                stbPanelLeftAna.Text = lblRagioneSociale.Text
                If Not IsDBNull(r.Fields("DelegatoRagioneSociale").Value) Then lblRagioneSocialeDelegato.Text = r.Fields("DelegatoRagioneSociale").Value
                If Not IsDBNull(r.Fields("DelegatoPartitaIVA").Value) Then lblPartitaIVADelegato.Text = r.Fields("DelegatoPartitaIVA").Value
                If Not IsDBNull(r.Fields("CodiceUA").Value) Then CodiceUAModello = r.Fields("CodiceUA").Value


            End If
            ' The same Recordset object is reopened below, so it has to be closed here first.
            r.Close()
        End If
        ' An empty lblID means a new model. Because of the sort order, the first row read is the
        ' latest year and period for this company and type.
        If lblID.Text = "" Then
            r.Open("SELECT * FROM [M_INTRA_FRONTESPIZIO] WHERE CodiceAna='" & Replace(basModulo.CodAnaAzienda, "'", "''") & "' AND TIPO='" & Replace(TipoModello, "'", "''") & "' ORDER BY TIPO, ANNO DESC, PERIODO DESC, PERIODICITA", basModulo.Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            If Not r.EOF Then
                If Not IsDBNull(r.Fields("PERIODICITA").Value) Then
                    ' PERIODO holds the last month filed, so the next month is proposed. For
                    ' example, PERIODO 5 gives udMese "06" and udTrimestre "2".
                    If r.Fields("PERIODICITA").Value = "M" Then
                        optPeriodo1.Checked = True
                        optPeriodo2.Checked = False
                        If r.Fields("PERIODO").Value < 12 Then
                            udMese.Text = Format(CInt(r.Fields("PERIODO").Value) + 1, "00")
                            Select Case CInt(r.Fields("PERIODO").Value) + 1
                                Case 1, 2, 3
                                    udTrimestre.Text = "1"
                                Case 4, 5, 6
                                    udTrimestre.Text = "2"
                                Case 7, 8, 9
                                    udTrimestre.Text = "3"
                                Case 10, 11, 12
                                    udTrimestre.Text = "4"
                            End Select
                        Else
                            ' After month 12 nothing is advanced; December and quarter 4 are kept.
                            udMese.Text = "12"
                            udTrimestre.Text = "4"
                        End If
                    Else
                        ' For quarterly filings PERIODO is the last quarter filed, and the next
                        ' quarter is proposed. For example, PERIODO 2 gives udTrimestre "3".
                        optPeriodo2.Checked = True
                        optPeriodo1.Checked = False
                        If CInt(r.Fields("PERIODO").Value) < 4 Then
                            ' CONTENUTOELENCHI "8" switches the form to monthly and proposes the
                            ' middle month of the next quarter. For example, PERIODO 1 gives
                            ' quarter 2 and month "05".
                            If r.Fields("CONTENUTOELENCHI").Value = "8" Then
                                udTrimestre.Text = CStr(CInt(r.Fields("PERIODO").Value) + 1)
                                optPeriodo1.Checked = True
                                optPeriodo2.Checked = False
                                Select Case CInt(r.Fields("PERIODO").Value) + 1
                                    Case 1
                                        udMese.Text = "02"
                                    Case 2
                                        udMese.Text = "05"
                                    Case 3
                                        udMese.Text = "08"
                                    Case 4
                                        udMese.Text = "11"
                                End Select
                            Else

                                ' CONTENUTOELENCHI "9" also switches the form to monthly, but
                                ' proposes the last month of the next quarter. For example,
                                ' PERIODO 1 gives month "06".
                                If r.Fields("CONTENUTOELENCHI").Value = "9" Then
                                    udTrimestre.Text = CStr(CInt(r.Fields("PERIODO").Value) + 1)
                                    optPeriodo1.Checked = True
                                    optPeriodo2.Checked = False
                                    Select Case CInt(r.Fields("PERIODO").Value) + 1
                                        Case 1
                                            udMese.Text = "03"
                                        Case 2
                                            udMese.Text = "06"
                                        Case 3
                                            udMese.Text = "09"
                                        Case 4
                                            udMese.Text = "12"
                                    End Select
                                Else
                                    ' Any other content stays quarterly. udMese is still set to
                                    ' the quarter's last month, so both controls agree.
                                    udTrimestre.Text = CStr(CInt(r.Fields("PERIODO").Value) + 1)
                                    Select Case CInt(r.Fields("PERIODO").Value) + 1
                                        Case 1
                                            udMese.Text = "03"
                                        Case 2
                                            udMese.Text = "06"
                                        Case 3
                                            udMese.Text = "09"
                                        Case 4
                                            udMese.Text = "12"
                                    End Select
                                End If
                            End If
                        Else
                            ' A quarter of 4 or more is not advanced; quarter 4 and month 12 are
                            ' kept.
                            udMese.Text = "12"
                            udTrimestre.Text = "4"
                        End If
                    End If
                End If
            Else
                ' When there is no earlier model, the month before today is proposed. In January
                ' DateAdd wraps this back to December, unless the year check matches, in which
                ' case January itself is used.
                If Month(Now) = 1 Then
                    If Year(Now) = 2019 Then
                        udMese.Text = Format(Month(Now), "00")
                    Else
                        udMese.Text = Format(Month(DateAdd(DateInterval.Month, -1, Now)), "00")
                    End If
                Else
                    udMese.Text = Format(Month(DateAdd(DateInterval.Month, -1, Now)), "00")
                End If

                ' This proposes the quarter before the current one. For example, a month of 5
                ' gives quarter 1, and a month of 2 gives quarter 4 of the previous year.
                Select Case Month(Now)
                    Case 1, 2, 3
                        udTrimestre.Text = "4"
                    Case 4, 5, 6
                        udTrimestre.Text = "1"
                    Case 7, 8, 9
                        udTrimestre.Text = "2"
                    Case 10, 11, 12
                        udTrimestre.Text = "3"
                End Select

                ' "Nuovo Modello" and the cleared reference number are set only when no earlier
                ' frontispiece exists.
                stbPanelLeft.Text = "Nuovo Modello"
                lblNRiferimento.Text = ""
            End If
            r.Close()
        Else

            stbPanelLeft.Text = "Modifica Modello"
        End If
        stbPanelRight.Text = FormatDateTime(Now, DateFormat.LongDate)

        ' The list is cleared first so that a repeated Load does not add the entries twice.
        If cmbTipoCompilazione.Items.Count Then cmbTipoCompilazione.Items.Clear()

        ' The entries are added in a fixed order, so any code that reads the selected index
        ' depends on this order.
        If TipoModello = "C" Then
            cmbTipoCompilazione.Items.AddRange({"Nessun controllo", "Trimestrale", "Mensile per opzione", "Mensile minore 20 milioni di euro", "Mensile maggiore 20 milioni di euro", "Mensile solo dati statistici minore 20 milioni di euro", "Mensile solo dati statistici maggiore 20 milioni di euro"})
        Else
            cmbTipoCompilazione.Items.AddRange({"Nessun controllo", "Trimestrale", "Mensile per opzione", "Mensile minore 20 milioni di euro", "Mensile maggiore 20 milioni di euro", "Mensile solo dati statistici minore 20 milioni di euro", "Mensile solo dati statistici maggiore 20 milioni di euro"})
        End If
        Exit Sub

errTrap:
        ' GestioneERRORE decides how to continue. Any answer other than "N" resumes after the
        ' failing statement, while "N" leaves the form partly loaded and ends the procedure.
        If basGestioneErrore.GestioneERRORE(Err.Number, Err.Description, Me.Text & " frmModello_Load", False) <> "N" Then
            Resume Next
        End If
    End Sub


End Class
