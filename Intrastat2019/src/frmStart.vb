' Shows a splash form that fixes Italian number and date formatting, fades itself out, and then
' starts the program. The start happens on a click or on the first Timer1 tick. EseguiProgramma
' takes the database path from the registry, falls back to a default path or a file dialog, and
' sets the connection string on the shared Base connection. It then runs the license check, opens
' Base and runs Conversioni. When Conversioni succeeds, it opens frmInputAzienda and closes the
' splash.
Imports ADODB
Imports ADODB.CursorLocationEnum
Imports System.IO
Imports System
Imports System.Globalization
Imports RegistrazioneIntrastat2019

Public NotInheritable Class frmStart

    ''' <summary>
    ''' Opacity for the fade, set to 1 on load and lowered by 0.05 on each Timer2 tick, so it is 0.5
    ''' after ten ticks.
    ''' </summary>
    Private ValoreOP As Double
    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
        'this sets the CurrentCulture property to Italian as (Italy)

        'This code controls the decimal separator
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = ","
        ' With these separators, 1234.5 formatted as N1 shows as "1.234,5".
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyGroupSeparator = "."
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = ","
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = "."

        Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator = "/"

        ' Imposta il titolo dell'applicazione, qualora si tratti di un programma non inserito in un costruttore di sottotitoli.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Inizializza il testo della finestra di dialogo sulle informazioni del programma in base alle informazioni
        ' relative all'assembly corrente.
        Version.Text = Version.Text & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        Copyright.Text = My.Application.Info.Copyright

        ' Timer1 starts the program if the user never clicks, and Timer2 drives the fade.
        Timer1.Enabled = True
        Timer2.Enabled = True
        ValoreOP = 1
    End Sub

    ''' <summary>
    ''' A click on the form, either label, the version text or the logo starts the program at once.
    ''' </summary>
    Private Sub Form_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick, Copyright.MouseClick, Version.MouseClick, ApplicationTitle.MouseClick, PictureBoxLogo.MouseClick
        EseguiProgramma()
    End Sub

    Private Sub EseguiProgramma()
        LanciaLogDiAccesso()
        ' Both timers stop and the form is disabled before the slow work, so a later tick or click
        ' cannot run this method again.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Me.Enabled = False
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' ************  Connessione a database DatiGenerali  *************************
        PercorsoDtb = GetSetting("Intrastat2019", "Costanti", "Connessione")
        ' An empty or blank setting means first use, so the default path under the common
        ' application data folder is saved for later starts.
        If Trim(PercorsoDtb) = "" Then
            PercorsoDtb = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
            PercorsoDtb = PercorsoDtb + "\ZallaFen\Intrastat2019\Dati2019.mdb"
            SaveSetting("Intrastat2019", "Costanti", "Connessione", PercorsoDtb)
        End If

        ' se non viene trovato il file viene effettuata la ricerca dello stesso
        If File.Exists(PercorsoDtb) Then
            ' The same string is kept in connessioneVista and set on Base, opening the .mdb
            ' read-write with sharing allowed.
            connessioneVista = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PercorsoDtb & ";Mode=ReadWrite|Share Deny None;Persist Security Info=False;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
            Base.ConnectionString = connessioneVista
        Else
            Me.Enabled = True
            openfiledialogDatabase.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
            openfiledialogDatabase.ShowDialog()
            ' Disabled again, so a click on the splash cannot start the program twice.
            Me.Enabled = False
            ' If the dialog returns the bare name Dati2019.mdb the program ends; any other path is
            ' saved to the registry and used.
            If openfiledialogDatabase.FileName <> "Dati2019.mdb" Then
                ' imposto la connessione al file Dati
                SaveSetting("Intrastat2019", "Costanti", "Connessione", openfiledialogDatabase.FileName)
                PercorsoDtb = openfiledialogDatabase.FileName

                connessioneVista = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PercorsoDtb & ";Mode=ReadWrite|Share Deny None;Persist Security Info=False;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
                Base.ConnectionString = connessioneVista
            Else
                End
            End If
        End If
        ' The license check runs after the connection string is set and before Base is opened, and
        ' it can end the program.
        PrimoControlloLicenza()
        ' imposto la connessione al Database
        Base.CursorLocation = CursorLocationEnum.adUseServer
        Base.Open()

        lblConversioni.Visible = True
        ' DoEvents lets the label paint before Conversioni holds the thread.
        Application.DoEvents()
        ' If Conversioni returns False, the splash stays open and disabled.
        If Conversioni() Then
            lblConversioni.Visible = False
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Enabled = True
            frmInputAzienda.Show()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub PrimoControlloLicenza()

        Dim obClsRegistroInra As New clsRegistrazioneInra2019
        obClsRegistroInra.ControlloAttivazione()
        Cursor.Current = System.Windows.Forms.Cursors.Default

        ' The message loop keeps running while the activation check has not finished, so this loop
        ' does not freeze the window.
        While obClsRegistroInra.FinitoAttivazione() = False
            Application.DoEvents()
        End While

        If obClsRegistroInra.PresenzaLicenza() = False Then
            End
        End If

        obClsRegistroInra = Nothing
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        EseguiProgramma()
    End Sub

    Private Sub MainLayoutPanel_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Starting from 1, the opacity reaches 0 after twenty ticks.
        ValoreOP = ValoreOP - 0.05
        Opacity = ValoreOP
    End Sub

End Class
