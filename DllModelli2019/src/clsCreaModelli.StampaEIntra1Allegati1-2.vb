' Fills two PDF form templates with text and merges generated PDFs into one output file.
' CreaIntra1Allegato1 and CreaIntra1Allegato2 each take a string array read from index 1, return
' early when their key fields are empty, and write each value at a fixed coordinate in
' AllegatoI.pdf or AllegatoII.pdf under PathModelli. Each then passes the filled document to
' SalvaFile. StampaDefinitivamente sorts FrmL.lstvLista and treats each item's text as a PDF path.
' It opens the first path in the shared PDFPrincipale, appends the rest in list order, saves the
' result under a name not already in use, and opens it with the shell.
Option Explicit On
Imports System.IO

Partial Public Class clsCreaModelli
    ''' <summary>
    ''' Merges the listed PDFs into NomeFile, or into intra.pdf on the desktop when no name is
    ''' given, without overwriting any existing file.
    ''' </summary>
    Public Sub StampaDefinitivamente(Optional NomeFile As String = "")
        Dim myProcess As New Process
        Dim DeskPAth As String
        Dim I As Integer
        Dim PrimaParte As String
        Dim Secondaparte As String
        Dim NomeTemp As String
        DeskPAth = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        I = 1
        PrimaParte = ""
        Secondaparte = ""
        ' Len returns 0 both for the empty default and for Nothing, so either one selects the
        ' desktop default.
        If Len(NomeFile) = 0 Then
            NomeFile = DeskPAth & "\intra.pdf"
        End If
        ' NomeTemp keeps the requested name so that each candidate name is built from the same
        ' base, and copy suffixes never pile up.
        NomeTemp = NomeFile
        ' Example: if Desktop\intra.pdf exists, the loop tries "intra- Copia(1).pdf", then "intra-
        ' Copia(2).pdf", and so on, and stops at the first name that is free. Replace removes
        ' every ".pdf" in the file name, not only the extension.
        Do While File.Exists(NomeFile)
            PrimaParte = Path.GetFileName(NomeTemp)
            PrimaParte = Replace(PrimaParte, ".pdf", "")
            Secondaparte = Path.GetDirectoryName(NomeTemp) & "\"
            NomeFile = Secondaparte & PrimaParte & "- Copia(" & I & ").pdf"
            I += 1
        Loop
        '*** Mette i dati in ordine all'interno della listview
        FrmL.OrdinaLista()
        ' With nothing to merge, the user is told, the process object is released here because the
        ' Finally block below is never reached, and no file is written.
        If FrmL.lstvLista.Items.Count = 0 Then
            MsgBox("Nessuna stampa creata", vbInformation, "Controllo:")
            myProcess.Dispose()
            Exit Sub
        End If
        Try
            ' PDFPrincipale is a class-level field, so the merged document stays reachable after
            ' this method returns.
            PDFPrincipale = New PDFCreatorPilotLib.PDFDocument4Class
            PDFPrincipale.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
            ' The first list item opens the document and the later items are appended in list
            ' order, so the sorting done by OrdinaLista decides the page order of the output.
            PDFPrincipale.Open(FrmL.lstvLista.Items(0).Text, "")
            For I = 1 To FrmL.lstvLista.Items.Count - 1
                PDFPrincipale.Append(FrmL.lstvLista.Items(I).Text, "")
                '*** Sospende momentaneamente la CPU, poichè richiede tempo per salvare correttamente il file PDF
                System.Threading.Thread.Sleep(1000)
            Next
            PDFPrincipale.SaveToFile(NomeFile, False)
            ' The list form is closed and disposed only after a successful save. If opening,
            ' appending or saving fails, the form stays open.
            FrmL.Close()
            FrmL.Dispose()

            ' With UseShellExecute the saved PDF opens in whatever program is associated with it.
            ' If that fails, the file already exists on disk, so the user is only shown where it
            ' was saved.
            Try
                myProcess.StartInfo.FileName = NomeFile
                myProcess.StartInfo.Arguments = ""
                myProcess.StartInfo.UseShellExecute = True
                myProcess.Start()
            Catch ex As Exception
                MsgBox("Il file pdf è stato salvato nella cartella " & NomeFile)
            End Try
        Catch ex As Exception
            ' Any failure while opening, appending or saving is shown as a message, and execution
            ' continues to the Finally block.
            MsgBox(ex.Message, vbInformation, "StampaDefinitivamente")
        Finally
            myProcess.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the first attachment template from Dato(1) through Dato(28). Dato(0) is never read, so
    ''' the array's upper bound must be at least 28.
    ''' </summary>
    Public Sub CreaIntra1Allegato1(Dato() As String)
        'INTESTAZIONE
        Dim Documento As PDFCreatorPilotLib.PDFDocument4
        Dim FontCode As Integer
        ' The document object is created before the input checks, so when a check exits early the
        ' object is simply dropped and nothing is saved.
        Documento = New PDFCreatorPilotLib.PDFDocument4Class
        If Dato(3) Is Nothing Then
            If Dato(6) Is Nothing Then
                Documento = Nothing
                Exit Sub
            End If
        End If
        ' This check also covers Nothing, because Len(Nothing) is 0. The page is skipped only when
        ' both Dato(3) and Dato(6) are empty; if either one has text, the page is filled.
        If Len(Dato(3)) = 0 Then
            If Len(Dato(6)) = 0 Then
                Documento = Nothing
                Exit Sub
            End If
        End If
        Documento.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        Documento.Open(PathModelli & "\AllegatoI.pdf", "")

        'Get the font code using its name
        FontCode = Documento.AddFont("Lucida Console", False, False, False, False, PDFCreatorPilotLib.fontCharset.fcDefault)
        ' Every value is drawn in 8-point Lucida Console, a monospaced font, so the width of each
        ' field grows in equal steps per character.
        Documento.UseFont(FontCode, 8)   ' Use a font
        ' The coordinates are fixed positions on the AllegatoI.pdf page. Moving a field means
        ' changing its pair of numbers here, since no layout table exists.
        Documento.ShowTextAt(162, 135, Dato(1))
        Documento.ShowTextAt(178, 135, Dato(2))
        Documento.ShowTextAt(256, 135, Dato(3))
        Documento.ShowTextAt(273, 135, Dato(4))
        Documento.ShowTextAt(176, 167, Dato(5))
        Documento.ShowTextAt(256, 167, Dato(6))
        Documento.ShowTextAt(273, 167, Dato(7))
        Documento.ShowTextAt(126, 198, Dato(8))
        Documento.ShowTextAt(250, 198, Dato(9))
        Documento.ShowTextAt(373, 198, Dato(10))
        Documento.ShowTextAt(57, 273, Dato(11))
        Documento.ShowTextAt(57, 313, Dato(12))
        Documento.ShowTextAt(312, 313, Dato(13))
        Documento.ShowTextAt(57, 355, Dato(14))
        Documento.ShowTextAt(70, 393, Dato(15))
        Documento.ShowTextAt(311, 393, Dato(16))
        Documento.ShowTextAt(57, 475, Dato(17))
        Documento.ShowTextAt(57, 505, Dato(18))
        Documento.ShowTextAt(128, 580, Dato(19))
        Documento.ShowTextAt(201, 580, Dato(20))
        Documento.ShowTextAt(385, 580, Dato(21))
        Documento.ShowTextAt(458, 580, Dato(22))
        Documento.ShowTextAt(128, 645, Dato(23))
        Documento.ShowTextAt(201, 645, Dato(24))
        Documento.ShowTextAt(385, 645, Dato(25))
        Documento.ShowTextAt(458, 645, Dato(26))
        Documento.ShowTextAt(80, 690, Dato(27))
        ' Dato(28) is drawn apart from the sequence above, at a position near the header fields
        ' rather than below Dato(27).
        Documento.ShowTextAt(496, 173, Dato(28))

        ' SalvaFile receives the filled document. Nothing is written here directly.
        SalvaFile(Documento)
    End Sub
    ''' <summary>
    ''' Fills the second attachment template from Dato(1) through Dato(147), so the array's upper
    ''' bound must be at least 147. The page is skipped when Dato(17) is Nothing or empty.
    ''' </summary>
    Public Sub CreaIntra1Allegato2(Dato() As String)
        Dim Documento As PDFCreatorPilotLib.PDFDocument4
        Dim FontCode As Integer
        Documento = New PDFCreatorPilotLib.PDFDocument4Class
        If Dato(17) Is Nothing Then
            Documento = Nothing
            Exit Sub
        End If
        ' Only Dato(17) decides whether this page is produced. Other fields that hold data do not
        ' cause output while Dato(17) is empty.
        If Len(Dato(17)) = 0 Then
            Documento = Nothing
            Exit Sub
        End If

        Documento.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        Documento.Open(PathModelli & "\AllegatoII.pdf", "")

        'Get the font code using its name
        FontCode = Documento.AddFont("Lucida Console", False, False, False, False, PDFCreatorPilotLib.fontCharset.fcDefault)
        Documento.UseFont(FontCode, 8)   ' Use a font
        ' The angle is set before any text is drawn, so every ShowTextAt call below prints rotated
        ' by 90 degrees.
        Documento.TextAngle = 90
        ' Dato(1) to Dato(16) form a single column at x 140, with y falling from 640 to 166.
        Documento.ShowTextAt(140, 640, Dato(1))
        Documento.ShowTextAt(140, 623, Dato(2))
        Documento.ShowTextAt(140, 533, Dato(3))
        Documento.ShowTextAt(140, 455, Dato(4))
        Documento.ShowTextAt(140, 439, Dato(5))
        Documento.ShowTextAt(140, 327, Dato(6))
        Documento.ShowTextAt(140, 310, Dato(7))
        Documento.ShowTextAt(140, 295, Dato(8))
        Documento.ShowTextAt(140, 279, Dato(9))
        Documento.ShowTextAt(140, 263, Dato(10))
        Documento.ShowTextAt(140, 246, Dato(11))
        Documento.ShowTextAt(140, 230, Dato(12))
        Documento.ShowTextAt(140, 215, Dato(13))
        Documento.ShowTextAt(140, 198, Dato(14))
        Documento.ShowTextAt(140, 182, Dato(15))
        Documento.ShowTextAt(140, 166, Dato(16))

        ' Dato(17) to Dato(146) form a grid of 10 columns (x 233, 260, 286, 314, 337, 365, 390,
        ' 416, 442, 468) by 13 rows (y 817, 774, 731, 610, 520, 470, 390, 305, 225, 150, 120, 85,
        ' 50). The index equals 17 + 13 × column + row. For example, Dato(43) is column 2, row 0,
        ' which is (286, 817).
        Documento.ShowTextAt(233, 817, Dato(17))
        Documento.ShowTextAt(233, 774, Dato(18))
        Documento.ShowTextAt(233, 731, Dato(19))
        Documento.ShowTextAt(233, 610, Dato(20))
        Documento.ShowTextAt(233, 520, Dato(21))
        Documento.ShowTextAt(233, 470, Dato(22))
        Documento.ShowTextAt(233, 390, Dato(23))
        Documento.ShowTextAt(233, 305, Dato(24))
        Documento.ShowTextAt(233, 225, Dato(25))
        Documento.ShowTextAt(233, 150, Dato(26))
        Documento.ShowTextAt(233, 120, Dato(27))
        Documento.ShowTextAt(233, 85, Dato(28))
        Documento.ShowTextAt(233, 50, Dato(29))
        Documento.ShowTextAt(260, 817, Dato(30))
        Documento.ShowTextAt(260, 774, Dato(31))
        Documento.ShowTextAt(260, 731, Dato(32))
        Documento.ShowTextAt(260, 610, Dato(33))
        Documento.ShowTextAt(260, 520, Dato(34))
        Documento.ShowTextAt(260, 470, Dato(35))
        Documento.ShowTextAt(260, 390, Dato(36))
        Documento.ShowTextAt(260, 305, Dato(37))
        Documento.ShowTextAt(260, 225, Dato(38))
        Documento.ShowTextAt(260, 150, Dato(39))
        Documento.ShowTextAt(260, 120, Dato(40))
        Documento.ShowTextAt(260, 85, Dato(41))
        Documento.ShowTextAt(260, 50, Dato(42))
        Documento.ShowTextAt(286, 817, Dato(43))
        Documento.ShowTextAt(286, 774, Dato(44))
        Documento.ShowTextAt(286, 731, Dato(45))
        Documento.ShowTextAt(286, 610, Dato(46))
        Documento.ShowTextAt(286, 520, Dato(47))
        Documento.ShowTextAt(286, 470, Dato(48))
        Documento.ShowTextAt(286, 390, Dato(49))
        Documento.ShowTextAt(286, 305, Dato(50))
        Documento.ShowTextAt(286, 225, Dato(51))
        Documento.ShowTextAt(286, 150, Dato(52))
        Documento.ShowTextAt(286, 120, Dato(53))
        Documento.ShowTextAt(286, 85, Dato(54))
        Documento.ShowTextAt(286, 50, Dato(55))
        Documento.ShowTextAt(314, 817, Dato(56))
        Documento.ShowTextAt(314, 774, Dato(57))
        Documento.ShowTextAt(314, 731, Dato(58))
        Documento.ShowTextAt(314, 610, Dato(59))
        Documento.ShowTextAt(314, 520, Dato(60))
        Documento.ShowTextAt(314, 470, Dato(61))
        Documento.ShowTextAt(314, 390, Dato(62))
        Documento.ShowTextAt(314, 305, Dato(63))
        Documento.ShowTextAt(314, 225, Dato(64))
        Documento.ShowTextAt(314, 150, Dato(65))
        Documento.ShowTextAt(314, 120, Dato(66))
        Documento.ShowTextAt(314, 85, Dato(67))
        Documento.ShowTextAt(314, 50, Dato(68))
        Documento.ShowTextAt(337, 817, Dato(69))
        Documento.ShowTextAt(337, 774, Dato(70))
        Documento.ShowTextAt(337, 731, Dato(71))
        Documento.ShowTextAt(337, 610, Dato(72))
        Documento.ShowTextAt(337, 520, Dato(73))
        Documento.ShowTextAt(337, 470, Dato(74))
        Documento.ShowTextAt(337, 390, Dato(75))
        Documento.ShowTextAt(337, 305, Dato(76))
        Documento.ShowTextAt(337, 225, Dato(77))
        Documento.ShowTextAt(337, 150, Dato(78))
        Documento.ShowTextAt(337, 120, Dato(79))
        Documento.ShowTextAt(337, 85, Dato(80))
        Documento.ShowTextAt(337, 50, Dato(81))
        Documento.ShowTextAt(365, 817, Dato(82))
        Documento.ShowTextAt(365, 774, Dato(83))
        Documento.ShowTextAt(365, 731, Dato(84))
        Documento.ShowTextAt(365, 610, Dato(85))
        Documento.ShowTextAt(365, 520, Dato(86))
        Documento.ShowTextAt(365, 470, Dato(87))
        Documento.ShowTextAt(365, 390, Dato(88))
        Documento.ShowTextAt(365, 305, Dato(89))
        Documento.ShowTextAt(365, 225, Dato(90))
        Documento.ShowTextAt(365, 150, Dato(91))
        Documento.ShowTextAt(365, 120, Dato(92))
        Documento.ShowTextAt(365, 85, Dato(93))
        Documento.ShowTextAt(365, 50, Dato(94))
        Documento.ShowTextAt(390, 817, Dato(95))
        Documento.ShowTextAt(390, 774, Dato(96))
        Documento.ShowTextAt(390, 731, Dato(97))
        Documento.ShowTextAt(390, 610, Dato(98))
        Documento.ShowTextAt(390, 520, Dato(99))
        Documento.ShowTextAt(390, 470, Dato(100))
        Documento.ShowTextAt(390, 390, Dato(101))
        Documento.ShowTextAt(390, 305, Dato(102))
        Documento.ShowTextAt(390, 225, Dato(103))
        Documento.ShowTextAt(390, 150, Dato(104))
        Documento.ShowTextAt(390, 120, Dato(105))
        Documento.ShowTextAt(390, 85, Dato(106))
        Documento.ShowTextAt(390, 50, Dato(107))
        Documento.ShowTextAt(416, 817, Dato(108))
        Documento.ShowTextAt(416, 774, Dato(109))
        Documento.ShowTextAt(416, 731, Dato(110))
        Documento.ShowTextAt(416, 610, Dato(111))
        Documento.ShowTextAt(416, 520, Dato(112))
        Documento.ShowTextAt(416, 470, Dato(113))
        Documento.ShowTextAt(416, 390, Dato(114))
        Documento.ShowTextAt(416, 305, Dato(115))
        Documento.ShowTextAt(416, 225, Dato(116))
        Documento.ShowTextAt(416, 150, Dato(117))
        Documento.ShowTextAt(416, 120, Dato(118))
        Documento.ShowTextAt(416, 85, Dato(119))
        Documento.ShowTextAt(416, 50, Dato(120))
        Documento.ShowTextAt(442, 817, Dato(121))
        Documento.ShowTextAt(442, 774, Dato(122))
        Documento.ShowTextAt(442, 731, Dato(123))
        Documento.ShowTextAt(442, 610, Dato(124))
        Documento.ShowTextAt(442, 520, Dato(125))
        Documento.ShowTextAt(442, 470, Dato(126))
        Documento.ShowTextAt(442, 390, Dato(127))
        Documento.ShowTextAt(442, 305, Dato(128))
        Documento.ShowTextAt(442, 225, Dato(129))
        Documento.ShowTextAt(442, 150, Dato(130))
        Documento.ShowTextAt(442, 120, Dato(131))
        Documento.ShowTextAt(442, 85, Dato(132))
        Documento.ShowTextAt(442, 50, Dato(133))
        Documento.ShowTextAt(468, 817, Dato(134))
        Documento.ShowTextAt(468, 774, Dato(135))
        Documento.ShowTextAt(468, 731, Dato(136))
        Documento.ShowTextAt(468, 610, Dato(137))
        Documento.ShowTextAt(468, 520, Dato(138))
        Documento.ShowTextAt(468, 470, Dato(139))
        Documento.ShowTextAt(468, 390, Dato(140))
        Documento.ShowTextAt(468, 305, Dato(141))
        Documento.ShowTextAt(468, 225, Dato(142))
        Documento.ShowTextAt(468, 150, Dato(143))
        Documento.ShowTextAt(468, 120, Dato(144))
        Documento.ShowTextAt(468, 85, Dato(145))
        Documento.ShowTextAt(468, 50, Dato(146))

        ' Dato(147) lies outside the grid, alone at x 494 and on the same y as the grid's fourth
        ' row.
        Documento.ShowTextAt(494, 610, Dato(147))


        ' As in the first attachment, saving is left to SalvaFile.
        SalvaFile(Documento)
    End Sub
End Class
