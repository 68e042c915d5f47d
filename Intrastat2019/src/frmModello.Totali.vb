' Keeps each detail section's row counter, running amount total and tab caption in step with its
' grid, and switches toolbar commands by the selected tab. CalcolaTotali picks the section from
' the grid's Name and updates that section's count label, amount label and tab page. The
' tab-change handler first applies the general row-command setting through AbilitaControlli, then
' overrides two commands for particular tabs.
Partial Public Class frmModello
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The total is adjusted by the difference between amounts rather than re-summed from the grid.
    ''' Passing 0 as ImportoVecchio adds a row's amount, and passing 0 as ImportoNuovo removes it. A
    ''' grid whose Name matches no case changes nothing.
    ''' </summary>
    Public Sub CalcolaTotali(ByVal Griglia As Janus.Windows.GridEX.GridEX, ByVal ImportoVecchio As Long, ByVal ImportoNuovo As Long, Optional ByVal DaCancellazioneQuadro As Boolean = False)
        Dim Somma As Double = 0

        ' Each grid name is tied to a fixed tab index: Bis is 1, Ter is 2, Quater is 3 and
        ' Quinquies is 4. Reordering the tabs or renaming a grid would update the wrong caption or
        ' skip the update entirely.
        Select Case Griglia.Name
            Case "rptcListaBis"
                ' The count always comes live from the grid's RowCount, even when the total is
                ' reset.
                lblBisNR.Text = Griglia.RowCount
                If DaCancellazioneQuadro = True Then
                    ' When a whole section is cleared, the total is forced to zero whatever
                    ' amounts are passed in.
                    lblBisAmmontare.Text = "0"
                Else
                    ' CLng requires the label to hold text that converts to a number. Example: a
                    ' label showing 1000 and a row edited from 200 to 350 gives 1000 + 350 − 200 =
                    ' 1150, which is then passed to ArrotondaImporto.
                    lblBisAmmontare.Text = ArrotondaImporto(CLng(lblBisAmmontare.Text) + ImportoNuovo - ImportoVecchio)
                End If
                ' A TipoModello of "C" selects the INTRA-1 captions, and any other value selects
                ' INTRA-2.
                If TipoModello = "C" Then
                    If Griglia.RowCount <> 0 Then
                        ' The caption carries the row count in brackets only when the grid is not
                        ' empty, for example "Mod. INTRA-1 Bis (3)".
                        tabModello.TabPages(1).Text = "Mod. INTRA-1 Bis" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(1).Text = "Mod. INTRA-1 Bis"
                    End If
                Else
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(1).Text = "Mod. INTRA-2 Bis" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(1).Text = "Mod. INTRA-2 Bis"
                    End If
                End If
            ' This section follows the same steps as Bis, using the Ter labels and tab page 2.
            Case "rptcListaTer"
                lblTerNR.Text = Griglia.RowCount
                If DaCancellazioneQuadro = True Then
                    lblTerAmmontare.Text = "0"
                Else
                    lblTerAmmontare.Text = ArrotondaImporto(CLng(lblTerAmmontare.Text) + ImportoNuovo - ImportoVecchio)
                End If
                If TipoModello = "C" Then
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(2).Text = "Mod. INTRA-1 Ter" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(2).Text = "Mod. INTRA-1 Ter"
                    End If
                Else
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(2).Text = "Mod. INTRA-2 Ter" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(2).Text = "Mod. INTRA-2 Ter"
                    End If
                End If

            ' This section follows the same steps as Bis, using the Quater labels and tab page 3.
            Case "rptcListaQuater"
                lblQuaterNR.Text = Griglia.RowCount
                If DaCancellazioneQuadro = True Then
                    lblQuaterAmmontare.Text = "0"
                Else
                    lblQuaterAmmontare.Text = ArrotondaImporto(CLng(lblQuaterAmmontare.Text) + ImportoNuovo - ImportoVecchio)
                End If

                If TipoModello = "C" Then
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(3).Text = "Mod. INTRA-1 Quater" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(3).Text = "Mod. INTRA-1 Quater"
                    End If
                Else
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(3).Text = "Mod. INTRA-2 Quater" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(3).Text = "Mod. INTRA-2 Quater"
                    End If
                End If
            ' This section follows the same steps as Bis, using the Quinquies labels and tab page
            ' 4.
            Case "rptcListaQuinquies"
                lblQuinquiesNR.Text = Griglia.RowCount
                If DaCancellazioneQuadro = True Then
                    lblQuinquiesAmmontare.Text = "0"
                Else
                    lblQuinquiesAmmontare.Text = ArrotondaImporto(CLng(lblQuinquiesAmmontare.Text) + ImportoNuovo - ImportoVecchio)
                End If

                If TipoModello = "C" Then
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(4).Text = "Mod. INTRA-1 Quinquies" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(4).Text = "Mod. INTRA-1 Quinquies"
                    End If
                Else
                    If Griglia.RowCount <> 0 Then
                        tabModello.TabPages(4).Text = "Mod. INTRA-2 Quinquies" & " (" & Griglia.RowCount & ")"
                    Else
                        tabModello.TabPages(4).Text = "Mod. INTRA-2 Quinquies"
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Only the Righe value is applied here, and it is applied alike to all six commands.
    ''' </summary>
    Private Sub AbilitaControlli(ByVal Frontespizio As Janus.Windows.UI.InheritableBoolean, ByVal Righe As Janus.Windows.UI.InheritableBoolean)
        uiCommandManagerStandard.Commands("cmdInserisci").Enabled = Righe
        uiCommandManagerStandard.Commands("cmdModifica").Enabled = Righe
        uiCommandManagerStandard.Commands("cmdInserisciCliFor").Enabled = Righe
        uiCommandManagerStandard.Commands("cmdElimina").Enabled = Righe
        uiCommandManagerStandard.Commands("Controllo Codici IVA").Enabled = Righe
        uiCommandManagerStandard.Commands("cmdEliminaQuadro").Enabled = Righe

    End Sub

    Private Sub tabModello_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles tabModello.SelectedTabChanged
        ' Tab 0 disables the row commands and every other tab enables them.
        If tabModello.SelectedIndex = 0 Then
            ' AbilitaControlli must run before the Select below. It also sets cmdInserisciCliFor,
            ' and the Select's per-tab value has to be the one that remains.
            AbilitaControlli(Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
        Else
            AbilitaControlli(Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)
        End If

        'e anche quello dei Quadri FT e Operatori
        Select Case tabModello.SelectedIndex
            ' Tabs 3 and 4, Quater and Quinquies, enable cmdInserisciFT and cmdInserisciCliFor.
            ' Every other tab, including 1 and 2 where the general call had enabled
            ' cmdInserisciCliFor, ends with both commands disabled.
            Case 3, 4
                uiCommandManagerStandard.Commands("cmdInserisciFT").Enabled = Janus.Windows.UI.InheritableBoolean.True
                uiCommandManagerStandard.Commands("cmdInserisciCliFor").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Case Else
                uiCommandManagerStandard.Commands("cmdInserisciFT").Enabled = Janus.Windows.UI.InheritableBoolean.False
                uiCommandManagerStandard.Commands("cmdInserisciCliFor").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End Select
    End Sub
End Class
