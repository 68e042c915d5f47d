' Fills a PDF form template with the strings of one array, placing each string at a fixed page
' position, and hands the filled document to SalvaFile. The PathModelli folder and SalvaFile come
' from the rest of the partial class. Nothing is written and nothing is saved when element 17 of
' the array is Nothing or empty. The array's layout is fixed by position: each index always lands
' at the same coordinates.
Imports PDFCreatorPilotLib

Partial Public Class clsCreaModelli

    ''' <summary>
    ''' Dato is read by position only. Index 0 is never used, 1–16 fill a first column, 17–126 fill
    ''' a grid of ten blocks of eleven, and 127 fills one last cell. The array therefore needs an
    ''' upper bound of at least 127, or the first missing index raises IndexOutOfRangeException
    ''' partway through the drawing.
    ''' </summary>
    Public Sub CreaIntra2Allegato4(ByVal Dato() As String)
        Dim id_Font As Integer
        Dim Pdf As New PDFCreatorPilotLib.PDFDocument4

        ' Dato(17) is both the gate for the whole form and the first cell of the grid. If it is
        ' Nothing or zero-length, Pdf is dropped and SalvaFile is never called, so the caller gets
        ' no output file at all.
        If Dato(17) Is Nothing Then
            Pdf = Nothing
        Else
            If Len(Dato(17)) = 0 Then
                Pdf = Nothing
            Else

                Pdf.SetLicenseData("Example Licensee", "YOUR-LICENSE-KEY")

                ' The template's existing page content is kept, and every ShowTextAt below draws
                ' on top of it. PathModelli supplies the folder holding the template.
                Pdf.Open(PathModelli & "\AllegatoIX.pdf")
                ' One font and size is set here and is used by all the text calls that follow.
                id_Font = Pdf.AddFont("Lucida Console")
                Pdf.UseFont(id_Font, 8)

                ' From here on each string is drawn rotated by 90 degrees. The x values below step
                ' from one line of text to the next, and the y values place each entry along its
                ' line.
                Pdf.TextAngle = 90

                ' First column at x=140: Dato(1) through Dato(16), with y falling from 640 to 166
                ' at uneven gaps.
                Pdf.ShowTextAt(140, 640, Dato(1))
                Pdf.ShowTextAt(140, 623, Dato(2))
                Pdf.ShowTextAt(140, 533, Dato(3))
                Pdf.ShowTextAt(140, 455, Dato(4))
                Pdf.ShowTextAt(140, 439, Dato(5))
                Pdf.ShowTextAt(140, 327, Dato(6))
                Pdf.ShowTextAt(140, 310, Dato(7))
                Pdf.ShowTextAt(140, 295, Dato(8))
                Pdf.ShowTextAt(140, 279, Dato(9))
                Pdf.ShowTextAt(140, 263, Dato(10))
                Pdf.ShowTextAt(140, 246, Dato(11))
                Pdf.ShowTextAt(140, 230, Dato(12))
                Pdf.ShowTextAt(140, 215, Dato(13))
                Pdf.ShowTextAt(140, 198, Dato(14))
                Pdf.ShowTextAt(140, 182, Dato(15))
                Pdf.ShowTextAt(140, 166, Dato(16))

                ' Grid of ten blocks, at x = 233, 260, 286, 314, 337, 365, 390, 416, 442 and 468.
                ' Each block uses the same eleven y values, 817, 775, 735, 635, 535, 460, 365,
                ' 280, 193, 123 and 67. Entry Dato(17 + 11·k + r) goes to block k, row r. For
                ' example, Dato(53) gives 53 − 17 = 36 = 3·11 + 3, so it lands at block 3 (x=314)
                ' and row 3 (y=635).
                Pdf.ShowTextAt(233, 817, Dato(17))
                Pdf.ShowTextAt(233, 775, Dato(18))
                Pdf.ShowTextAt(233, 735, Dato(19))
                Pdf.ShowTextAt(233, 635, Dato(20))
                Pdf.ShowTextAt(233, 535, Dato(21))
                Pdf.ShowTextAt(233, 460, Dato(22))
                Pdf.ShowTextAt(233, 365, Dato(23))
                Pdf.ShowTextAt(233, 280, Dato(24))
                Pdf.ShowTextAt(233, 193, Dato(25))
                Pdf.ShowTextAt(233, 123, Dato(26))
                Pdf.ShowTextAt(233, 67, Dato(27))

                Pdf.ShowTextAt(260, 817, Dato(28))
                Pdf.ShowTextAt(260, 775, Dato(29))
                Pdf.ShowTextAt(260, 735, Dato(30))
                Pdf.ShowTextAt(260, 635, Dato(31))
                Pdf.ShowTextAt(260, 535, Dato(32))
                Pdf.ShowTextAt(260, 460, Dato(33))
                Pdf.ShowTextAt(260, 365, Dato(34))
                Pdf.ShowTextAt(260, 280, Dato(35))
                Pdf.ShowTextAt(260, 193, Dato(36))
                Pdf.ShowTextAt(260, 123, Dato(37))
                Pdf.ShowTextAt(260, 67, Dato(38))

                Pdf.ShowTextAt(286, 817, Dato(39))
                Pdf.ShowTextAt(286, 775, Dato(40))
                Pdf.ShowTextAt(286, 735, Dato(41))
                Pdf.ShowTextAt(286, 635, Dato(42))
                Pdf.ShowTextAt(286, 535, Dato(43))
                Pdf.ShowTextAt(286, 460, Dato(44))
                Pdf.ShowTextAt(286, 365, Dato(45))
                Pdf.ShowTextAt(286, 280, Dato(46))
                Pdf.ShowTextAt(286, 193, Dato(47))
                Pdf.ShowTextAt(286, 123, Dato(48))
                Pdf.ShowTextAt(286, 67, Dato(49))

                Pdf.ShowTextAt(314, 817, Dato(50))
                Pdf.ShowTextAt(314, 775, Dato(51))
                Pdf.ShowTextAt(314, 735, Dato(52))
                Pdf.ShowTextAt(314, 635, Dato(53))
                Pdf.ShowTextAt(314, 535, Dato(54))
                Pdf.ShowTextAt(314, 460, Dato(55))
                Pdf.ShowTextAt(314, 365, Dato(56))
                Pdf.ShowTextAt(314, 280, Dato(57))
                Pdf.ShowTextAt(314, 193, Dato(58))
                Pdf.ShowTextAt(314, 123, Dato(59))
                Pdf.ShowTextAt(314, 67, Dato(60))

                Pdf.ShowTextAt(337, 817, Dato(61))
                Pdf.ShowTextAt(337, 775, Dato(62))
                Pdf.ShowTextAt(337, 735, Dato(63))
                Pdf.ShowTextAt(337, 635, Dato(64))
                Pdf.ShowTextAt(337, 535, Dato(65))
                Pdf.ShowTextAt(337, 460, Dato(66))
                Pdf.ShowTextAt(337, 365, Dato(67))
                Pdf.ShowTextAt(337, 280, Dato(68))
                Pdf.ShowTextAt(337, 193, Dato(69))
                Pdf.ShowTextAt(337, 123, Dato(70))
                Pdf.ShowTextAt(337, 67, Dato(71))

                Pdf.ShowTextAt(365, 817, Dato(72))
                Pdf.ShowTextAt(365, 775, Dato(73))
                Pdf.ShowTextAt(365, 735, Dato(74))
                Pdf.ShowTextAt(365, 635, Dato(75))
                Pdf.ShowTextAt(365, 535, Dato(76))
                Pdf.ShowTextAt(365, 460, Dato(77))
                Pdf.ShowTextAt(365, 365, Dato(78))
                Pdf.ShowTextAt(365, 280, Dato(79))
                Pdf.ShowTextAt(365, 193, Dato(80))
                Pdf.ShowTextAt(365, 123, Dato(81))
                Pdf.ShowTextAt(365, 67, Dato(82))

                Pdf.ShowTextAt(390, 817, Dato(83))
                Pdf.ShowTextAt(390, 775, Dato(84))
                Pdf.ShowTextAt(390, 735, Dato(85))
                Pdf.ShowTextAt(390, 635, Dato(86))
                Pdf.ShowTextAt(390, 535, Dato(87))
                Pdf.ShowTextAt(390, 460, Dato(88))
                Pdf.ShowTextAt(390, 365, Dato(89))
                Pdf.ShowTextAt(390, 280, Dato(90))
                Pdf.ShowTextAt(390, 193, Dato(91))
                Pdf.ShowTextAt(390, 123, Dato(92))
                Pdf.ShowTextAt(390, 67, Dato(93))

                Pdf.ShowTextAt(416, 817, Dato(94))
                Pdf.ShowTextAt(416, 775, Dato(95))
                Pdf.ShowTextAt(416, 735, Dato(96))
                Pdf.ShowTextAt(416, 635, Dato(97))
                Pdf.ShowTextAt(416, 535, Dato(98))
                Pdf.ShowTextAt(416, 460, Dato(99))
                Pdf.ShowTextAt(416, 365, Dato(100))
                Pdf.ShowTextAt(416, 280, Dato(101))
                Pdf.ShowTextAt(416, 193, Dato(102))
                Pdf.ShowTextAt(416, 123, Dato(103))
                Pdf.ShowTextAt(416, 67, Dato(104))

                Pdf.ShowTextAt(442, 817, Dato(105))
                Pdf.ShowTextAt(442, 775, Dato(106))
                Pdf.ShowTextAt(442, 735, Dato(107))
                Pdf.ShowTextAt(442, 635, Dato(108))
                Pdf.ShowTextAt(442, 535, Dato(109))
                Pdf.ShowTextAt(442, 460, Dato(110))
                Pdf.ShowTextAt(442, 365, Dato(111))
                Pdf.ShowTextAt(442, 280, Dato(112))
                Pdf.ShowTextAt(442, 193, Dato(113))
                Pdf.ShowTextAt(442, 123, Dato(114))
                Pdf.ShowTextAt(442, 67, Dato(115))

                Pdf.ShowTextAt(468, 817, Dato(116))
                Pdf.ShowTextAt(468, 775, Dato(117))
                Pdf.ShowTextAt(468, 735, Dato(118))
                Pdf.ShowTextAt(468, 635, Dato(119))
                Pdf.ShowTextAt(468, 535, Dato(120))
                Pdf.ShowTextAt(468, 460, Dato(121))
                Pdf.ShowTextAt(468, 365, Dato(122))
                Pdf.ShowTextAt(468, 280, Dato(123))
                Pdf.ShowTextAt(468, 193, Dato(124))
                Pdf.ShowTextAt(468, 123, Dato(125))
                Pdf.ShowTextAt(468, 67, Dato(126))

                ' The only entry past the grid, at x=494, shares its y of 635 with row 3 of every
                ' block.
                Pdf.ShowTextAt(494, 635, Dato(127))

                ' This is reached only in the non-empty branch, so a document is passed on only
                ' after all 127 strings have been drawn.
                SalvaFile(Pdf)

            End If

        End If
    End Sub
End Class
