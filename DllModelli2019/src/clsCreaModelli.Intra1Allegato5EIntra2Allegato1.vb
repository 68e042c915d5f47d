' Fills two PDF templates with values from a string array and passes each filled document to
' SalvaFile. Both routines open a template located under PathModelli, register Lucida Console at 8
' points, and write array elements at fixed page coordinates. The first writes rotated text in ten
' columns of fourteen cells plus a total, and does nothing unless Dato(17) holds text. The second
' writes 28 unrotated values and does nothing when both Dato(3) and Dato(6) are missing or empty.
' Neither routine reads Dato(0).
Imports PDFCreatorPilotLib
Imports ADODB
Partial Public Class clsCreaModelli

    ''' <summary>
    ''' Dato must have at least 158 elements, since indices up to 157 are read; a shorter array
    ''' raises an index error partway through the drawing. Elements 1 to 16 form a header block, 17
    ''' to 156 form ten columns of fourteen, and 157 is the total.
    ''' </summary>
    Public Sub CreaIntra1Allegato5(Dato() As String)
        Dim FontCode As Integer

        ' The document object is created before the guard runs. On the skip paths its reference is
        ' dropped without any template having been opened.
        Dim clsPdf As New PDFDocument4

        ' The whole page depends on Dato(17), the first cell of column 1. If it is Nothing or
        ' empty, nothing is drawn or saved, even if other elements hold data.
        If Dato(17) Is Nothing Then
            clsPdf = Nothing
        Else
            If Len(Dato(17)) = 0 Then
                clsPdf = Nothing
            Else
                clsPdf.SetLicenseData("Example Licensee", "YOUR-LICENSE-KEY")
                ' The template file name is joined to PathModelli with a backslash, so PathModelli
                ' is expected to be a folder path.
                clsPdf.Open(PathModelli & "\AllegatoV_1marzo.pdf", "")
                'Font del documento
                With clsPdf
                    'FON8

                    FontCode = clsPdf.AddFont("Lucida Console", False, False, False, False, PDFCreatorPilotLib.fontCharset.DEFAULT_CHARSET)
                    ' FontCode keeps the font handle so later lines can switch the same face between 8
                    ' and 6.5 points.
                    clsPdf.UseFont(FontCode, 8)

                    ' The angle stays set for every ShowTextAt call that follows in this routine.
                    ' The x coordinate therefore selects a column and the y coordinate selects the
                    ' position along it.
                    .TextAngle = 90
                    ' The header values Dato(1) to Dato(16) share x 140, with y decreasing from
                    ' 640 to 166.
                    clsPdf.ShowTextAt(140, 640, Dato(1))
                    clsPdf.ShowTextAt(140, 623, Dato(2))
                    clsPdf.ShowTextAt(140, 533, Dato(3))
                    clsPdf.ShowTextAt(140, 455, Dato(4))
                    clsPdf.ShowTextAt(140, 439, Dato(5))
                    clsPdf.ShowTextAt(140, 327, Dato(6))

                    clsPdf.ShowTextAt(140, 310, Dato(7))
                    clsPdf.ShowTextAt(140, 295, Dato(8))
                    clsPdf.ShowTextAt(140, 279, Dato(9))
                    clsPdf.ShowTextAt(140, 263, Dato(10))
                    clsPdf.ShowTextAt(140, 246, Dato(11))
                    clsPdf.ShowTextAt(140, 230, Dato(12))
                    clsPdf.ShowTextAt(140, 215, Dato(13))
                    clsPdf.ShowTextAt(140, 198, Dato(14))
                    clsPdf.ShowTextAt(140, 182, Dato(15))
                    clsPdf.ShowTextAt(140, 166, Dato(16))

                    'COLONNA 1
                    clsPdf.ShowTextAt(233, 820, Dato(17))
                    ' Each column block uses fourteen consecutive elements starting at Dato(17 +
                    ' 14 × (column − 1)); for example, column 3 starts at 17 + 28 = 45. Every
                    ' column reuses the same fourteen y positions, from 820 down to 60.
                    clsPdf.ShowTextAt(233, 787, Dato(18))
                    clsPdf.ShowTextAt(233, 735, Dato(19))
                    clsPdf.ShowTextAt(233, 685, Dato(20))
                    clsPdf.ShowTextAt(233, 623, Dato(21))
                    clsPdf.ShowTextAt(233, 565, Dato(22))
                    clsPdf.ShowTextAt(233, 537, Dato(23))
                    clsPdf.ShowTextAt(233, 453, Dato(24))
                    ' The ninth cell of each column, at y 380, drops to 6.5 points when its text
                    ' exceeds 12 characters. A 13-character value is shrunk, while a 12-character
                    ' one stays at 8. Len of Nothing is 0, so a missing value keeps 8 points.
                    If Len(Dato(25)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(233, 380, Dato(25))
                    ' The font is reset to 8 points unconditionally, so a shrink applied to the
                    ' ninth cell never carries over into the remaining cells.
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(233, 318, Dato(26))
                    clsPdf.ShowTextAt(233, 250, Dato(27))
                    clsPdf.ShowTextAt(233, 180, Dato(28))
                    clsPdf.ShowTextAt(233, 115, Dato(29))
                    clsPdf.ShowTextAt(233, 60, Dato(30))

                    'COLONNA 2
                    clsPdf.ShowTextAt(260, 820, Dato(31))
                    clsPdf.ShowTextAt(260, 787, Dato(32))
                    clsPdf.ShowTextAt(260, 735, Dato(33))
                    clsPdf.ShowTextAt(260, 685, Dato(34))
                    clsPdf.ShowTextAt(260, 623, Dato(35))
                    clsPdf.ShowTextAt(260, 565, Dato(36))
                    clsPdf.ShowTextAt(260, 537, Dato(37))
                    clsPdf.ShowTextAt(260, 453, Dato(38))
                    ' Column 2 applies the same rule to its ninth element, 39, which is 25 + 14.
                    If Len(Dato(39)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(260, 380, Dato(39))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(260, 318, Dato(40))
                    clsPdf.ShowTextAt(260, 250, Dato(41))
                    clsPdf.ShowTextAt(260, 180, Dato(42))
                    clsPdf.ShowTextAt(260, 115, Dato(43))
                    clsPdf.ShowTextAt(260, 60, Dato(44))

                    'COLONNA 3
                    clsPdf.ShowTextAt(286, 820, Dato(45))
                    clsPdf.ShowTextAt(286, 787, Dato(46))
                    clsPdf.ShowTextAt(286, 735, Dato(47))
                    clsPdf.ShowTextAt(286, 685, Dato(48))
                    clsPdf.ShowTextAt(286, 623, Dato(49))
                    clsPdf.ShowTextAt(286, 565, Dato(50))
                    clsPdf.ShowTextAt(286, 537, Dato(51))
                    clsPdf.ShowTextAt(286, 453, Dato(52))
                    If Len(Dato(53)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(286, 380, Dato(53))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(286, 318, Dato(54))
                    clsPdf.ShowTextAt(286, 250, Dato(55))
                    clsPdf.ShowTextAt(286, 180, Dato(56))
                    clsPdf.ShowTextAt(286, 115, Dato(57))
                    clsPdf.ShowTextAt(286, 60, Dato(58))

                    'COLONNA 4
                    clsPdf.ShowTextAt(314, 820, Dato(59))
                    clsPdf.ShowTextAt(314, 787, Dato(60))
                    clsPdf.ShowTextAt(314, 735, Dato(61))
                    clsPdf.ShowTextAt(314, 685, Dato(62))
                    clsPdf.ShowTextAt(314, 623, Dato(63))
                    clsPdf.ShowTextAt(314, 565, Dato(64))
                    clsPdf.ShowTextAt(314, 537, Dato(65))
                    clsPdf.ShowTextAt(314, 453, Dato(66))

                    ' In column 4 the shrink-checked element is 67, which is 25 + 3 × 14.
                    If Len(Dato(67)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(314, 380, Dato(67))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(314, 318, Dato(68))
                    clsPdf.ShowTextAt(314, 250, Dato(69))
                    clsPdf.ShowTextAt(314, 180, Dato(70))
                    clsPdf.ShowTextAt(314, 115, Dato(71))
                    clsPdf.ShowTextAt(314, 60, Dato(72))

                    'COLONNA 5
                    clsPdf.ShowTextAt(337, 820, Dato(73))
                    clsPdf.ShowTextAt(337, 787, Dato(74))
                    clsPdf.ShowTextAt(337, 735, Dato(75))
                    clsPdf.ShowTextAt(337, 685, Dato(76))
                    clsPdf.ShowTextAt(337, 623, Dato(77))
                    clsPdf.ShowTextAt(337, 565, Dato(78))
                    clsPdf.ShowTextAt(337, 537, Dato(79))
                    clsPdf.ShowTextAt(337, 453, Dato(80))
                    If Len(Dato(81)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(337, 380, Dato(81))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(337, 318, Dato(82))
                    clsPdf.ShowTextAt(337, 250, Dato(83))
                    clsPdf.ShowTextAt(337, 180, Dato(84))
                    clsPdf.ShowTextAt(337, 115, Dato(85))
                    clsPdf.ShowTextAt(337, 60, Dato(86))

                    'COLONNA 6
                    clsPdf.ShowTextAt(365, 820, Dato(87))
                    clsPdf.ShowTextAt(365, 787, Dato(88))
                    clsPdf.ShowTextAt(365, 735, Dato(89))
                    clsPdf.ShowTextAt(365, 685, Dato(90))
                    clsPdf.ShowTextAt(365, 623, Dato(91))
                    clsPdf.ShowTextAt(365, 565, Dato(92))
                    clsPdf.ShowTextAt(365, 537, Dato(93))
                    clsPdf.ShowTextAt(365, 453, Dato(94))
                    ' Column 6 checks element 95, which is 25 + 5 × 14; its x of 365 continues the
                    ' irregular column spacing of roughly 23 to 28 units.
                    If Len(Dato(95)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(365, 380, Dato(95))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(365, 318, Dato(96))
                    clsPdf.ShowTextAt(365, 250, Dato(97))
                    clsPdf.ShowTextAt(365, 180, Dato(98))
                    clsPdf.ShowTextAt(365, 115, Dato(99))
                    clsPdf.ShowTextAt(365, 60, Dato(100))

                    'COLONNA 7
                    clsPdf.ShowTextAt(390, 820, Dato(101))
                    clsPdf.ShowTextAt(390, 787, Dato(102))
                    clsPdf.ShowTextAt(390, 735, Dato(103))
                    clsPdf.ShowTextAt(390, 685, Dato(104))
                    clsPdf.ShowTextAt(390, 623, Dato(105))
                    clsPdf.ShowTextAt(390, 565, Dato(106))
                    clsPdf.ShowTextAt(390, 537, Dato(107))
                    clsPdf.ShowTextAt(390, 453, Dato(108))
                    If Len(Dato(109)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(390, 380, Dato(109))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(390, 318, Dato(110))
                    clsPdf.ShowTextAt(390, 250, Dato(111))
                    clsPdf.ShowTextAt(390, 180, Dato(112))
                    clsPdf.ShowTextAt(390, 115, Dato(113))
                    clsPdf.ShowTextAt(390, 60, Dato(114))

                    'COLONNA 8
                    clsPdf.ShowTextAt(416, 820, Dato(115))
                    clsPdf.ShowTextAt(416, 787, Dato(116))
                    clsPdf.ShowTextAt(416, 735, Dato(117))
                    clsPdf.ShowTextAt(416, 685, Dato(118))
                    clsPdf.ShowTextAt(416, 623, Dato(119))
                    clsPdf.ShowTextAt(416, 565, Dato(120))
                    clsPdf.ShowTextAt(416, 537, Dato(121))
                    clsPdf.ShowTextAt(416, 453, Dato(122))
                    If Len(Dato(123)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If

                    clsPdf.ShowTextAt(416, 380, Dato(123))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(416, 318, Dato(124))
                    clsPdf.ShowTextAt(416, 250, Dato(125))
                    clsPdf.ShowTextAt(416, 180, Dato(126))
                    clsPdf.ShowTextAt(416, 115, Dato(127))
                    clsPdf.ShowTextAt(416, 60, Dato(128))

                    'COLONNA 9
                    clsPdf.ShowTextAt(442, 820, Dato(129))
                    clsPdf.ShowTextAt(442, 787, Dato(130))
                    clsPdf.ShowTextAt(442, 735, Dato(131))
                    clsPdf.ShowTextAt(442, 685, Dato(132))
                    clsPdf.ShowTextAt(442, 623, Dato(133))
                    clsPdf.ShowTextAt(442, 565, Dato(134))
                    clsPdf.ShowTextAt(442, 537, Dato(135))
                    clsPdf.ShowTextAt(442, 453, Dato(136))
                    If Len(Dato(137)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(442, 380, Dato(137))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(442, 318, Dato(138))
                    clsPdf.ShowTextAt(442, 250, Dato(139))
                    clsPdf.ShowTextAt(442, 180, Dato(140))
                    clsPdf.ShowTextAt(442, 115, Dato(141))
                    clsPdf.ShowTextAt(442, 60, Dato(142))

                    'COLONNA 10
                    clsPdf.ShowTextAt(468, 820, Dato(143))
                    clsPdf.ShowTextAt(468, 787, Dato(144))
                    clsPdf.ShowTextAt(468, 735, Dato(145))
                    clsPdf.ShowTextAt(468, 685, Dato(146))
                    clsPdf.ShowTextAt(468, 623, Dato(147))
                    clsPdf.ShowTextAt(468, 565, Dato(148))
                    clsPdf.ShowTextAt(468, 537, Dato(149))
                    clsPdf.ShowTextAt(468, 453, Dato(150))

                    ' Column 10 is the last block; its ninth element is 151, which is 25 + 9 × 14,
                    ' and its final element is 156.
                    If Len(Dato(151)) > 12 Then
                        clsPdf.UseFont(FontCode, 6.5)
                    End If
                    clsPdf.ShowTextAt(468, 380, Dato(151))
                    clsPdf.UseFont(FontCode, 8)
                    clsPdf.ShowTextAt(468, 318, Dato(152))
                    clsPdf.ShowTextAt(468, 250, Dato(153))
                    clsPdf.ShowTextAt(468, 180, Dato(154))
                    clsPdf.ShowTextAt(468, 115, Dato(155))
                    clsPdf.ShowTextAt(468, 60, Dato(156))

                    'TOTALE
                    clsPdf.ShowTextAt(494, 453, Dato(157))

                End With
                ' The total, Dato(157), was written at x 494 and y 453, which is the y of each
                ' column's eighth cell. It is printed at 8 points because the size was reset after
                ' column 10. SalvaFile is reached only when the Dato(17) guard has passed.
                Call SalvaFile(clsPdf)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dato must have at least 29 elements, since indices up to 28 are read. Unlike the first
    ''' routine, the page is produced when either Dato(3) or Dato(6) has text.
    ''' </summary>
    Public Sub CreaIntra2Allegato1(Dato() As String)
        Dim FontCode As Integer

        Dim clsPdf As New PDFDocument4

        ' This first check exits only when both values are Nothing. If either one holds a string,
        ' execution continues to the length test.
        If Dato(3) Is Nothing Then
            If Dato(6) Is Nothing Then
                clsPdf = Nothing
                Exit Sub
            End If
        End If

        ' Len returns 0 for Nothing, so this test also covers mixed cases: for example, Dato(3) as
        ' Nothing with Dato(6) as "" exits here.
        If Len(Dato(3)) = 0 Then
            If Len(Dato(6)) = 0 Then
                clsPdf = Nothing
                Exit Sub
            End If
        End If

        clsPdf.SetLicenseData("Example Licensee", "YOUR-LICENSE-KEY")
        ' The template is opened only after the guard, so skipped calls do no file access.
        clsPdf.Open(PathModelli & "\AllegatoVI.pdf", "")

        'Font del documento
        With clsPdf
            'FON8 FONSTE

            FontCode = clsPdf.AddFont("Lucida Console", False, False, False, False, PDFCreatorPilotLib.fontCharset.DEFAULT_CHARSET)
            ' No TextAngle is set on this new document, so unlike the first routine it keeps the
            ' document's default angle.
            clsPdf.UseFont(FontCode, 8)

            ' The first rows are grouped by y: Dato(1) to Dato(4) at y 135, Dato(5) to Dato(7) at
            ' 167, and Dato(8) to Dato(10) at 198. Dato(3) and Dato(6), which the guard checks,
            ' both sit at x 256.
            .ShowTextAt(162, 135, Dato(1))
            .ShowTextAt(178, 135, Dato(2))
            .ShowTextAt(256, 135, Dato(3))
            .ShowTextAt(273, 135, Dato(4))

            .ShowTextAt(176, 167, Dato(5))
            .ShowTextAt(256, 167, Dato(6))
            .ShowTextAt(273, 167, Dato(7))

            .ShowTextAt(126, 198, Dato(8))
            .ShowTextAt(250, 198, Dato(9))
            .ShowTextAt(373, 198, Dato(10))

            ' Dato(11) to Dato(18) run mostly along x 57, with y increasing from 273 to 505.
            ' Dato(13) and Dato(16) sit at x 312 and 311, beside the fields on the same y.
            .ShowTextAt(57, 273, Dato(11))
            .ShowTextAt(57, 313, Dato(12))
            .ShowTextAt(312, 313, Dato(13))
            .ShowTextAt(57, 355, Dato(14))
            .ShowTextAt(70, 393, Dato(15))
            .ShowTextAt(311, 393, Dato(16))
            .ShowTextAt(57, 475, Dato(17))
            .ShowTextAt(57, 505, Dato(18))

            ' Dato(19) to Dato(26) form a grid of two rows, at y 580 and 645, and four columns, at
            ' x 128, 201, 385 and 458. Elements fill the first row before the second.
            .ShowTextAt(128, 580, Dato(19))
            .ShowTextAt(201, 580, Dato(20))
            .ShowTextAt(385, 580, Dato(21))
            .ShowTextAt(458, 580, Dato(22))
            .ShowTextAt(128, 645, Dato(23))
            .ShowTextAt(201, 645, Dato(24))
            .ShowTextAt(385, 645, Dato(25))
            .ShowTextAt(458, 645, Dato(26))


            ' Dato(28) is drawn at x 496 and y 173, near the y 167 row rather than next to its
            ' neighbours in the array.
            .ShowTextAt(80, 690, Dato(27))
            .ShowTextAt(496, 173, Dato(28))

        End With

        ' The filled document is passed to SalvaFile in every case where the guard let execution
        ' reach this point.
        Call SalvaFile(clsPdf)

    End Sub


End Class
