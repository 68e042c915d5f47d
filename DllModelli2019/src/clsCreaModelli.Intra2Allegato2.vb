' Fills a PDF form template with positional strings and hands the result to SalvaFile.
' CreaIntra2Allegato2 returns without opening anything when Dato(17) is missing or empty.
' Otherwise it opens AllegatoVII.pdf from PathModelli and sets one Lucida Console font with text
' rotated 90 degrees. It writes sixteen header fields, then ten rows of fifteen fields at fixed
' coordinates, then one final value from Dato(167). Every string goes to a hard-coded point, so
' the array layout and the template must stay in step.
Partial Public Class clsCreaModelli
    'Creazione dei modelli

    ' stampa modello intrastat 2 allegato 2
    Public Sub CreaIntra2Allegato2(Dato() As String)
        Dim PdfDoc As New PDFCreatorPilotLib.PDFDocument4
        Dim FontCode As Integer
        ' Dato(17) is the first field of the first row, so a call with no first row produces no
        ' file at all, because Open and SalvaFile are never reached.
        If Dato(17) Is Nothing Then
            PdfDoc = Nothing
            Exit Sub
        End If
        ' This catches the empty string; Len would also give 0 for Nothing, but that case has
        ' already left through the test above.
        If Len(Dato(17)) = 0 Then
            PdfDoc = Nothing
            Exit Sub
        End If
        With PdfDoc
            .SetLicenseData("Example Licensee", "YOUR-LICENSE-KEY")
            ' The backslash is added here, so PathModelli is expected without a trailing
            ' separator.
            .Open(PathModelli & "\AllegatoVII.pdf")
            ' The returned font handle is reused for every size change below, switching only
            ' between 8 and 7.
            FontCode = .AddFont("Lucida Console")
            .UseFont(FontCode, 8)
            ' The rotation stays in force for all later text, which is why each row is placed by
            ' its x value and its fields by their y values.
            .TextAngle = 90
            ' Header fields Dato(1) to Dato(16) share x 140, with y falling from 640 to 166; the
            ' larger jumps (623 to 533, 439 to 327) follow the template's layout, not a fixed
            ' step.
            .ShowTextAt(140, 640, Dato(1))
            .ShowTextAt(140, 623, Dato(2))
            .ShowTextAt(140, 533, Dato(3))
            .ShowTextAt(140, 455, Dato(4))
            .ShowTextAt(140, 439, Dato(5))
            .ShowTextAt(140, 327, Dato(6))
            .ShowTextAt(140, 310, Dato(7))
            .ShowTextAt(140, 295, Dato(8))
            .ShowTextAt(140, 279, Dato(9))
            .ShowTextAt(140, 263, Dato(10))
            .ShowTextAt(140, 246, Dato(11))
            .ShowTextAt(140, 230, Dato(12))
            .ShowTextAt(140, 215, Dato(13))
            .ShowTextAt(140, 198, Dato(14))
            .ShowTextAt(140, 182, Dato(15))
            .ShowTextAt(140, 166, Dato(16))

            ' First row, Dato(17) to Dato(31) at x 233. Every row uses the same y positions 817,
            ' 774, 745, 665, 575, 485, 445, then 388 or 413, then 340 down to 44, and row k (0 to
            ' 9) starts at index 17 + 15k, for example k = 3 gives Dato(62) at x 314.
            .ShowTextAt(233, 817, Dato(17))
            .ShowTextAt(233, 774, Dato(18))
            .ShowTextAt(233, 745, Dato(19))
            .ShowTextAt(233, 665, Dato(20))
            .ShowTextAt(233, 575, Dato(21))
            .ShowTextAt(233, 485, Dato(22))
            .ShowTextAt(233, 445, Dato(23))
            ' The seventh field of each row gets its own layout rule. A 15-character value is
            ' printed at size 7 starting at y 388, while a value of exactly 12 characters fails
            ' the strict test and goes at size 8 to y 413. Nothing has Len 0 and also takes the
            ' Else branch.
            If Len(Dato(24)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(233, 388, Dato(24))
            Else
                .ShowTextAt(233, 413, Dato(24))
            End If
            ' Size 8 is restored after both branches; without it, every later field in the row
            ' would print at size 7 whenever the long branch ran.
            .UseFont(FontCode, 8)
            .ShowTextAt(233, 340, Dato(25))
            .ShowTextAt(233, 270, Dato(26))
            .ShowTextAt(233, 181, Dato(27))
            .ShowTextAt(233, 146, Dato(28))
            .ShowTextAt(233, 113, Dato(29))
            .ShowTextAt(233, 79, Dato(30))
            .ShowTextAt(233, 44, Dato(31))


            ' Second row, Dato(32) to Dato(46) at x 260, with the same y positions and the same
            ' long-value rule applied to Dato(39).
            .ShowTextAt(260, 817, Dato(32))
            .ShowTextAt(260, 774, Dato(33))
            .ShowTextAt(260, 745, Dato(34))
            .ShowTextAt(260, 665, Dato(35))
            .ShowTextAt(260, 575, Dato(36))
            .ShowTextAt(260, 485, Dato(37))
            .ShowTextAt(260, 445, Dato(38))
            If Len(Dato(39)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(260, 388, Dato(39))
            Else
                .ShowTextAt(260, 413, Dato(39))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(260, 340, Dato(40))
            .ShowTextAt(260, 270, Dato(41))
            .ShowTextAt(260, 181, Dato(42))
            .ShowTextAt(260, 146, Dato(43))
            .ShowTextAt(260, 113, Dato(44))
            .ShowTextAt(260, 79, Dato(45))
            .ShowTextAt(260, 44, Dato(46))


            ' Third row, Dato(47) to Dato(61) at x 286.
            .ShowTextAt(286, 817, Dato(47))
            .ShowTextAt(286, 774, Dato(48))
            .ShowTextAt(286, 745, Dato(49))
            .ShowTextAt(286, 665, Dato(50))
            .ShowTextAt(286, 575, Dato(51))
            .ShowTextAt(286, 485, Dato(52))
            .ShowTextAt(286, 445, Dato(53))
            If Len(Dato(54)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(286, 388, Dato(54))
            Else
                .ShowTextAt(286, 413, Dato(54))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(286, 340, Dato(55))
            .ShowTextAt(286, 270, Dato(56))
            .ShowTextAt(286, 181, Dato(57))
            .ShowTextAt(286, 146, Dato(58))
            .ShowTextAt(286, 113, Dato(59))
            .ShowTextAt(286, 79, Dato(60))
            .ShowTextAt(286, 44, Dato(61))

            ' Fourth row, Dato(62) to Dato(76) at x 314. The steps between row x values vary from
            ' 23 to 28, so a new row's x must be read from the template rather than computed.
            .ShowTextAt(314, 817, Dato(62))
            .ShowTextAt(314, 774, Dato(63))
            .ShowTextAt(314, 745, Dato(64))
            .ShowTextAt(314, 665, Dato(65))
            .ShowTextAt(314, 575, Dato(66))
            .ShowTextAt(314, 485, Dato(67))
            .ShowTextAt(314, 445, Dato(68))
            If Len(Dato(69)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(314, 388, Dato(69))
            Else
                .ShowTextAt(314, 413, Dato(69))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(314, 340, Dato(70))
            .ShowTextAt(314, 270, Dato(71))
            .ShowTextAt(314, 181, Dato(72))
            .ShowTextAt(314, 146, Dato(73))
            .ShowTextAt(314, 113, Dato(74))
            .ShowTextAt(314, 79, Dato(75))
            .ShowTextAt(314, 44, Dato(76))

            ' Fifth row, Dato(77) to Dato(91) at x 337.
            .ShowTextAt(337, 817, Dato(77))
            .ShowTextAt(337, 774, Dato(78))
            .ShowTextAt(337, 745, Dato(79))
            .ShowTextAt(337, 665, Dato(80))
            .ShowTextAt(337, 575, Dato(81))
            .ShowTextAt(337, 485, Dato(82))
            .ShowTextAt(337, 445, Dato(83))
            If Len(Dato(84)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(337, 388, Dato(84))
            Else
                .ShowTextAt(337, 413, Dato(84))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(337, 340, Dato(85))
            .ShowTextAt(337, 270, Dato(86))
            .ShowTextAt(337, 181, Dato(87))
            .ShowTextAt(337, 146, Dato(88))
            .ShowTextAt(337, 113, Dato(89))
            .ShowTextAt(337, 79, Dato(90))
            .ShowTextAt(337, 44, Dato(91))

            ' Sixth row, Dato(92) to Dato(106) at x 365.
            .ShowTextAt(365, 817, Dato(92))
            .ShowTextAt(365, 774, Dato(93))
            .ShowTextAt(365, 745, Dato(94))
            .ShowTextAt(365, 665, Dato(95))
            .ShowTextAt(365, 575, Dato(96))
            .ShowTextAt(365, 485, Dato(97))
            .ShowTextAt(365, 445, Dato(98))
            If Len(Dato(99)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(365, 388, Dato(99))
            Else
                .ShowTextAt(365, 413, Dato(99))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(365, 340, Dato(100))
            .ShowTextAt(365, 270, Dato(101))
            .ShowTextAt(365, 181, Dato(102))
            .ShowTextAt(365, 146, Dato(103))
            .ShowTextAt(365, 113, Dato(104))
            .ShowTextAt(365, 79, Dato(105))
            .ShowTextAt(365, 44, Dato(106))

            ' Seventh row, Dato(107) to Dato(121) at x 390.
            .ShowTextAt(390, 817, Dato(107))
            .ShowTextAt(390, 774, Dato(108))
            .ShowTextAt(390, 745, Dato(109))
            .ShowTextAt(390, 665, Dato(110))
            .ShowTextAt(390, 575, Dato(111))
            .ShowTextAt(390, 485, Dato(112))
            .ShowTextAt(390, 445, Dato(113))
            If Len(Dato(114)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(390, 388, Dato(114))
            Else
                .ShowTextAt(390, 413, Dato(114))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(390, 340, Dato(115))
            .ShowTextAt(390, 270, Dato(116))
            .ShowTextAt(390, 181, Dato(117))
            .ShowTextAt(390, 146, Dato(118))
            .ShowTextAt(390, 113, Dato(119))
            .ShowTextAt(390, 79, Dato(120))
            .ShowTextAt(390, 44, Dato(121))

            ' Eighth row, Dato(122) to Dato(136) at x 416.
            .ShowTextAt(416, 817, Dato(122))
            .ShowTextAt(416, 774, Dato(123))
            .ShowTextAt(416, 745, Dato(124))
            .ShowTextAt(416, 665, Dato(125))
            .ShowTextAt(416, 575, Dato(126))
            .ShowTextAt(416, 485, Dato(127))
            .ShowTextAt(416, 445, Dato(128))
            If Len(Dato(129)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(416, 388, Dato(129))
            Else
                .ShowTextAt(416, 413, Dato(129))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(416, 340, Dato(130))
            .ShowTextAt(416, 270, Dato(131))
            .ShowTextAt(416, 181, Dato(132))
            .ShowTextAt(416, 146, Dato(133))
            .ShowTextAt(416, 113, Dato(134))
            .ShowTextAt(416, 79, Dato(135))
            .ShowTextAt(416, 44, Dato(136))

            ' Ninth row, Dato(137) to Dato(151) at x 442.
            .ShowTextAt(442, 817, Dato(137))
            .ShowTextAt(442, 774, Dato(138))
            .ShowTextAt(442, 745, Dato(139))
            .ShowTextAt(442, 665, Dato(140))
            .ShowTextAt(442, 575, Dato(141))
            .ShowTextAt(442, 485, Dato(142))
            .ShowTextAt(442, 445, Dato(143))
            If Len(Dato(144)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(442, 388, Dato(144))
            Else
                .ShowTextAt(442, 413, Dato(144))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(442, 340, Dato(145))
            .ShowTextAt(442, 270, Dato(146))
            .ShowTextAt(442, 181, Dato(147))
            .ShowTextAt(442, 146, Dato(148))
            .ShowTextAt(442, 113, Dato(149))
            .ShowTextAt(442, 79, Dato(150))
            .ShowTextAt(442, 44, Dato(151))

            ' Tenth and last row, Dato(152) to Dato(166) at x 468; there is no eleventh row, so
            ' data beyond ten rows needs another call or page.
            .ShowTextAt(468, 817, Dato(152))
            .ShowTextAt(468, 774, Dato(153))
            .ShowTextAt(468, 745, Dato(154))
            .ShowTextAt(468, 665, Dato(155))
            .ShowTextAt(468, 575, Dato(156))
            .ShowTextAt(468, 485, Dato(157))
            .ShowTextAt(468, 445, Dato(158))
            If Len(Dato(159)) > 12 Then
                .UseFont(FontCode, 7)
                .ShowTextAt(468, 388, Dato(159))
            Else
                .ShowTextAt(468, 413, Dato(159))
            End If
            .UseFont(FontCode, 8)
            .ShowTextAt(468, 340, Dato(160))
            .ShowTextAt(468, 270, Dato(161))
            .ShowTextAt(468, 181, Dato(162))
            .ShowTextAt(468, 146, Dato(163))
            .ShowTextAt(468, 113, Dato(164))
            .ShowTextAt(468, 79, Dato(165))
            .ShowTextAt(468, 44, Dato(166))

            ' Dato(167) stands alone at x 494, on the y line that holds each row's fourth field,
            ' and is drawn at size 8 because the last row reset the font.
            .ShowTextAt(494, 665, Dato(167))

' The document is passed by its variable while the With block is still open, after every field has
' been drawn; no Close or cleanup follows here.
SalvaFile(PdfDoc)
        End With
    End Sub
End Class
