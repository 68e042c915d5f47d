Imports PDFCreatorPilotLib

Partial Public Class clsCreaModelli

    ''' <summary>
    ''' Dato is read by fixed index from 1 to 128, and index 0 is never read, so the array needs
    ''' at least 129 entries. Indexes 1 to 16 are header fields drawn in the column at x 140.
    ''' Indexes 17 to 126 form ten blocks of eleven values, one block per period column. Block k
    ''' starts at 17 + 11 * k, so the quarter (k = 3) uses 50 to 60.
    ''' </summary>
    Public Sub CreaIntra1Allegato3(ByVal Dato() As String)
        Dim doc As New PDFDocument4
        ' The period of the first month gates the whole form. If it is missing or empty, the
        ' method returns before the template is opened and SalvaFile is never reached. The
        ' other values may be empty and are drawn as they are.
        If Dato(17) Is Nothing Then Exit Sub
        If Len(Dato(17)) = 0 Then Exit Sub

        ' License data is set on the document before the template is opened and before any
        ' drawing call.
        doc.SetLicenseData("Studio Esempio", "XXXXX-XXXXX-XXXXX-XXXXX")
        ' The template file name is appended to PathModelli with a leading backslash, so the
        ' folder must be given without a trailing one. If the file is not at that path, the
        ' open fails before any text is placed.
        doc.Open(PathModelli & "\AllegatoIII.pdf", "")

        Dim FontCode As Integer
        ' Lucida Console is monospaced, so it gives each value a width proportional to its
        ' character count, which matters in the narrow boxes of the form.
        FontCode = doc.AddFont("Lucida Console", False, False, False, False, PDFCreatorPilotLib.fontCharset.fcDefault)
        ' This size stays in effect for every value below, because the font is never changed
        ' afterwards.
        doc.UseFont(FontCode, 8)
        ' Rotation applies to every later ShowTextAt call, so each value reads vertically. For
        ' this reason x picks the period column and y picks the field row. Columns sit about
        ' 26 points apart, for example 233, 260 and 286 for the three months.
        doc.TextAngle = 90

        'Nome
        doc.ShowTextAt(140, 640, Dato(1))

        'Cognome
        doc.ShowTextAt(140, 623, Dato(2))

        'Codice Fiscale
        doc.ShowTextAt(140, 533, Dato(3))

        'Fase
        doc.ShowTextAt(140, 455, Dato(4))

        'Trimestre
        doc.ShowTextAt(140, 439, Dato(5))

        'Serie del foglio
        doc.ShowTextAt(140, 327, Dato(6))

        'Mese di competenza
        doc.ShowTextAt(140, 310, Dato(7))

        'Anno di competenza
        doc.ShowTextAt(140, 295, Dato(8))

        'Partita IVA del mittente
        doc.ShowTextAt(140, 279, Dato(9))

        'Partita IVA del commitente del mittente
        doc.ShowTextAt(140, 263, Dato(10))

        'Identificazione del soggetto terzo
        doc.ShowTextAt(140, 246, Dato(11))

        'Importo
        doc.ShowTextAt(140, 230, Dato(12))

        'Mese di variazione
        doc.ShowTextAt(140, 215, Dato(13))

        'Anno di variazione
        doc.ShowTextAt(140, 198, Dato(14))

        'Partita IVA del mittente
        doc.ShowTextAt(140, 182, Dato(15))

        'Partita IVA del commitente del mittente di variazione
        doc.ShowTextAt(140, 166, Dato(16))

        '*************************************
        'PARTE LATERALE

        'Operazioni relative alle cessioni di beni
        '****************************************
        'Periodo: Mese 1°
        doc.ShowTextAt(233, 820, Dato(17))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(233, 774, Dato(18))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(233, 720, Dato(19))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(233, 670, Dato(20))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(233, 606, Dato(21))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(233, 555, Dato(22))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(233, 450, Dato(23))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(233, 390, Dato(24))
        ' The last three values of each block go at y 285, 215 and 115. Every period column
        ' repeats these rows, so a row shift must be applied to all ten blocks.
        doc.ShowTextAt(233, 285, Dato(25))
        doc.ShowTextAt(233, 215, Dato(26))
        ' The y values 820 to 115 are the same eleven rows in every block, so one period
        ' differs from another only in its x.
        doc.ShowTextAt(233, 115, Dato(27))

        '****************************************
        'Periodo: Mese 2°
        doc.ShowTextAt(260, 820, Dato(28))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(260, 774, Dato(29))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(260, 720, Dato(30))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(260, 670, Dato(31))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(260, 606, Dato(32))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(260, 555, Dato(33))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(260, 450, Dato(34))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(260, 390, Dato(35))
        doc.ShowTextAt(260, 285, Dato(36))
        doc.ShowTextAt(260, 215, Dato(37))
        doc.ShowTextAt(260, 115, Dato(38))

        '****************************************
        'Periodo: Mese 3°
        doc.ShowTextAt(286, 820, Dato(39))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(286, 774, Dato(40))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(286, 720, Dato(41))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(286, 670, Dato(42))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(286, 606, Dato(43))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(286, 555, Dato(44))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(286, 450, Dato(45))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(286, 390, Dato(46))
        doc.ShowTextAt(286, 285, Dato(47))
        doc.ShowTextAt(286, 215, Dato(48))
        doc.ShowTextAt(286, 115, Dato(49))

        '****************************************
        'Periodo: Trimestre
        doc.ShowTextAt(314, 820, Dato(50))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(314, 774, Dato(51))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(314, 720, Dato(52))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(314, 670, Dato(53))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(314, 606, Dato(54))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(314, 555, Dato(55))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(314, 450, Dato(56))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(314, 390, Dato(57))
        doc.ShowTextAt(314, 285, Dato(58))
        doc.ShowTextAt(314, 215, Dato(59))
        doc.ShowTextAt(314, 115, Dato(60))

        '****************************************
        'Periodo: Mese 1° variato
        doc.ShowTextAt(337, 820, Dato(61))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(337, 774, Dato(62))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(337, 720, Dato(63))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(337, 670, Dato(64))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(337, 606, Dato(65))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(337, 555, Dato(66))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(337, 450, Dato(67))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(337, 390, Dato(68))
        doc.ShowTextAt(337, 285, Dato(69))
        doc.ShowTextAt(337, 215, Dato(70))
        doc.ShowTextAt(337, 115, Dato(71))

        '****************************************
        'Periodo: Mese 2° variato
        doc.ShowTextAt(365, 820, Dato(72))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(365, 774, Dato(73))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(365, 720, Dato(74))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(365, 670, Dato(75))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(365, 606, Dato(76))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(365, 555, Dato(77))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(365, 450, Dato(78))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(365, 390, Dato(79))
        doc.ShowTextAt(365, 285, Dato(80))
        doc.ShowTextAt(365, 215, Dato(81))
        doc.ShowTextAt(365, 115, Dato(82))

        '****************************************
        'Periodo: Mese 3° variato
        doc.ShowTextAt(390, 820, Dato(83))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(390, 774, Dato(84))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(390, 720, Dato(85))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(390, 670, Dato(86))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(390, 606, Dato(87))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(390, 555, Dato(88))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(390, 450, Dato(89))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(390, 390, Dato(90))
        doc.ShowTextAt(390, 285, Dato(91))
        doc.ShowTextAt(390, 215, Dato(92))
        doc.ShowTextAt(390, 115, Dato(93))

        '****************************************
        'Periodo: Trimestre variato
        doc.ShowTextAt(416, 820, Dato(94))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(416, 774, Dato(95))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(416, 720, Dato(96))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(416, 670, Dato(97))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(416, 606, Dato(98))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(416, 555, Dato(99))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(416, 450, Dato(100))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(416, 390, Dato(101))
        doc.ShowTextAt(416, 285, Dato(102))
        doc.ShowTextAt(416, 215, Dato(103))
        doc.ShowTextAt(416, 115, Dato(104))

        '****************************************
        'Periodo: Mese 1° completamente variato
        doc.ShowTextAt(442, 820, Dato(105))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(442, 774, Dato(106))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(442, 720, Dato(107))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(442, 670, Dato(108))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(442, 606, Dato(109))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(442, 555, Dato(110))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(442, 450, Dato(111))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(442, 390, Dato(112))
        doc.ShowTextAt(442, 285, Dato(113))
        doc.ShowTextAt(442, 215, Dato(114))
        doc.ShowTextAt(442, 115, Dato(115))

        '****************************************
        'Periodo: Mese 2° completamente variato
        doc.ShowTextAt(468, 820, Dato(116))
        'Cessioni di beni al dettaglio - Ammontare imponibile
        doc.ShowTextAt(468, 774, Dato(117))
        'Cessioni di beni al dettaglio - Ammontare imposta
        doc.ShowTextAt(468, 720, Dato(118))
        'Altre cessioni di beni - Ammontare imponibile
        doc.ShowTextAt(468, 670, Dato(119))
        'Altre cessioni di beni - Ammontare imposta
        doc.ShowTextAt(468, 606, Dato(120))

        'Status giuridico prevalente: Vedi campo nello status giuridico
        doc.ShowTextAt(468, 555, Dato(121))

        'Acquisto di beni intracomunitari imponibili - Ammontare imponibile
        doc.ShowTextAt(468, 450, Dato(122))

        'Acquisto di beni intracomunitari imponibili - Ammontare imposta
        doc.ShowTextAt(468, 390, Dato(123))
        doc.ShowTextAt(468, 285, Dato(124))
        doc.ShowTextAt(468, 215, Dato(125))
        doc.ShowTextAt(468, 115, Dato(126))

        '****************************************
        'Periodo: Trimestre completamente variato
        doc.ShowTextAt(494, 450, Dato(127))
        ' The last block has only the two acquisition rows, at y 450 and 390, so Dato(128) is
        ' the highest index read. An array ending at 127 throws here, after every other value
        ' has already been drawn.
        doc.ShowTextAt(494, 390, Dato(128))

        ' Saving comes only after all values are drawn. An exception above, such as an index
        ' past the end of Dato, skips it.
        SalvaFile(doc)

    End Sub

End Class
