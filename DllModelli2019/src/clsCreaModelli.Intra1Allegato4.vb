' Fills a PDF template with values from a string array and passes the filled document to
' SalvaFile. CreaIntra1Allegato4 opens a template under PathModelli and writes each value as text
' rotated 90 degrees at a fixed coordinate pair. It stops before opening anything when Dato(17) is
' Nothing or empty. Dato(1) to Dato(16) go in one column at x 140. Dato(17) to Dato(116) then fill
' ten lines of ten fields each, and Dato(117) is placed alone after them. The fifth field of each
' line is drawn in a smaller font when it is long.
Partial Public Class clsCreaModelli

    ''' <summary>
    ''' The array must reach index 117, because every index from 1 to 117 is read. A shorter array
    ''' raises an index error partway through, after some text has already been placed. Dato(17),
    ''' the first field of the first line, gates the whole form.
    ''' </summary>
    Public Sub CreaIntra1Allegato4(ByVal Dato() As String)
        Dim FontCode As Integer
        Dim Doc As New PDFCreatorPilotLib.PDFDocument4
        ' Both checks run before the template is opened, so a missing first-line field produces no
        ' file at all rather than a blank form.
        If Dato(17) Is Nothing Then
            Doc = Nothing
            Exit Sub
        End If
        If Len(Dato(17)) = 0 Then
            Doc = Nothing
            Exit Sub
        End If
        Doc.SetLicenseData("LICENSE_NAME", "LICENSE_KEY")
        Doc.Open(PathModelli & "\AllegatoIV-23febb.pdf", "")
        ' The single font handle is reused for every size switch below, so the font is added only
        ' once per document.
        FontCode = Doc.AddFont("Lucida Console", False, False, False, False, PDFCreatorPilotLib.fontCharset.DEFAULT_CHARSET)

        ' Size 8 is the default for every field; only the fifth field of a line is ever drawn at
        ' 7.5.
        Doc.UseFont(FontCode, 8)
        ' With the angle at 90 the text runs vertically. In each ShowTextAt call, the first
        ' coordinate picks the line across the page and the second the position along it.
        Doc.TextAngle = 90
        ' Dato(1) to Dato(16) share x 140. Their y values fall from 640 to 166, with a wider gap
        ' between Dato(5) and Dato(6).
        Doc.ShowTextAt(140, 640, Dato(1))
        Doc.ShowTextAt(140, 623, Dato(2))
        Doc.ShowTextAt(140, 533, Dato(3))
        Doc.ShowTextAt(140, 455, Dato(4))
        Doc.ShowTextAt(140, 439, Dato(5))

        Doc.ShowTextAt(140, 327, Dato(6))
        Doc.ShowTextAt(140, 310, Dato(7))
        Doc.ShowTextAt(140, 295, Dato(8))
        Doc.ShowTextAt(140, 279, Dato(9))
        Doc.ShowTextAt(140, 263, Dato(10))
        Doc.ShowTextAt(140, 246, Dato(11))
        Doc.ShowTextAt(140, 230, Dato(12))
        Doc.ShowTextAt(140, 215, Dato(13))
        Doc.ShowTextAt(140, 198, Dato(14))
        Doc.ShowTextAt(140, 182, Dato(15))
        Doc.ShowTextAt(140, 166, Dato(16))

        ' Each line block writes ten fields at y 817, 774, 731, 610, 537, 465, 380, 280, 200 and
        ' 135. Block k starts at index 17 + 10k, so the fourth block, at x 314, holds Dato(47) to
        ' Dato(56).
        Doc.ShowTextAt(233, 817, Dato(17))
        Doc.ShowTextAt(233, 774, Dato(18))
        Doc.ShowTextAt(233, 731, Dato(19))
        Doc.ShowTextAt(233, 610, Dato(20))
        ' Only the fifth field of a line is measured: a 13-character value is drawn at 7.5, while
        ' a 12-character one stays at 8.
        If Len(Dato(21)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(233, 537, Dato(21))
        ' The size is reset to 8 unconditionally, so the smaller font never carries over into the
        ' following fields.
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(233, 465, Dato(22))
        Doc.ShowTextAt(233, 380, Dato(23))
        Doc.ShowTextAt(233, 280, Dato(24))
        Doc.ShowTextAt(233, 200, Dato(25))
        Doc.ShowTextAt(233, 135, Dato(26))

        Doc.ShowTextAt(260, 817, Dato(27))
        Doc.ShowTextAt(260, 774, Dato(28))
        Doc.ShowTextAt(260, 731, Dato(29))
        Doc.ShowTextAt(260, 610, Dato(30))
        If Len(Dato(31)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(260, 537, Dato(31))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(260, 465, Dato(32))
        Doc.ShowTextAt(260, 380, Dato(33))
        Doc.ShowTextAt(260, 280, Dato(34))
        Doc.ShowTextAt(260, 200, Dato(35))
        Doc.ShowTextAt(260, 135, Dato(36))

        Doc.ShowTextAt(286, 817, Dato(37))
        Doc.ShowTextAt(286, 774, Dato(38))
        Doc.ShowTextAt(286, 731, Dato(39))
        Doc.ShowTextAt(286, 610, Dato(40))
        If Len(Dato(41)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(286, 537, Dato(41))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(286, 465, Dato(42))
        Doc.ShowTextAt(286, 380, Dato(43))
        Doc.ShowTextAt(286, 280, Dato(44))
        Doc.ShowTextAt(286, 200, Dato(45))
        Doc.ShowTextAt(286, 135, Dato(46))

        Doc.ShowTextAt(314, 817, Dato(47))
        Doc.ShowTextAt(314, 774, Dato(48))
        Doc.ShowTextAt(314, 731, Dato(49))
        Doc.ShowTextAt(314, 610, Dato(50))
        If Len(Dato(51)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(314, 537, Dato(51))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(314, 465, Dato(52))
        Doc.ShowTextAt(314, 380, Dato(53))
        Doc.ShowTextAt(314, 280, Dato(54))
        Doc.ShowTextAt(314, 200, Dato(55))
        Doc.ShowTextAt(314, 135, Dato(56))

        Doc.ShowTextAt(337, 817, Dato(57))
        Doc.ShowTextAt(337, 774, Dato(58))
        Doc.ShowTextAt(337, 731, Dato(59))
        Doc.ShowTextAt(337, 610, Dato(60))
        If Len(Dato(61)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(337, 537, Dato(61))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(337, 465, Dato(62))
        Doc.ShowTextAt(337, 380, Dato(63))
        Doc.ShowTextAt(337, 280, Dato(64))
        Doc.ShowTextAt(337, 200, Dato(65))
        Doc.ShowTextAt(337, 135, Dato(66))

        Doc.ShowTextAt(365, 817, Dato(67))
        Doc.ShowTextAt(365, 774, Dato(68))
        Doc.ShowTextAt(365, 731, Dato(69))
        Doc.ShowTextAt(365, 610, Dato(70))
        If Len(Dato(71)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(365, 537, Dato(71))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(365, 465, Dato(72))
        Doc.ShowTextAt(365, 380, Dato(73))
        Doc.ShowTextAt(365, 280, Dato(74))
        Doc.ShowTextAt(365, 200, Dato(75))
        Doc.ShowTextAt(365, 135, Dato(76))

        Doc.ShowTextAt(390, 817, Dato(77))
        Doc.ShowTextAt(390, 774, Dato(78))
        Doc.ShowTextAt(390, 731, Dato(79))
        Doc.ShowTextAt(390, 610, Dato(80))
        If Len(Dato(81)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(390, 537, Dato(81))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(390, 465, Dato(82))
        Doc.ShowTextAt(390, 380, Dato(83))
        Doc.ShowTextAt(390, 280, Dato(84))
        Doc.ShowTextAt(390, 200, Dato(85))
        Doc.ShowTextAt(390, 135, Dato(86))

        Doc.ShowTextAt(416, 817, Dato(87))
        Doc.ShowTextAt(416, 774, Dato(88))
        Doc.ShowTextAt(416, 731, Dato(89))
        Doc.ShowTextAt(416, 610, Dato(90))
        If Len(Dato(91)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(416, 537, Dato(91))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(416, 465, Dato(92))
        Doc.ShowTextAt(416, 380, Dato(93))
        Doc.ShowTextAt(416, 280, Dato(94))
        Doc.ShowTextAt(416, 200, Dato(95))
        Doc.ShowTextAt(416, 135, Dato(96))

        Doc.ShowTextAt(442, 817, Dato(97))
        Doc.ShowTextAt(442, 774, Dato(98))
        Doc.ShowTextAt(442, 731, Dato(99))
        Doc.ShowTextAt(442, 610, Dato(100))
        If Len(Dato(101)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(442, 537, Dato(101))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(442, 465, Dato(102))
        Doc.ShowTextAt(442, 380, Dato(103))
        Doc.ShowTextAt(442, 280, Dato(104))
        Doc.ShowTextAt(442, 200, Dato(105))
        Doc.ShowTextAt(442, 135, Dato(106))

        Doc.ShowTextAt(468, 817, Dato(107))
        Doc.ShowTextAt(468, 774, Dato(108))
        Doc.ShowTextAt(468, 731, Dato(109))
        Doc.ShowTextAt(468, 610, Dato(110))
        If Len(Dato(111)) > 12 Then
            Doc.UseFont(FontCode, 7.5)
        End If
        Doc.ShowTextAt(468, 537, Dato(111))
        Doc.UseFont(FontCode, 8)
        Doc.ShowTextAt(468, 465, Dato(112))
        Doc.ShowTextAt(468, 380, Dato(113))
        Doc.ShowTextAt(468, 280, Dato(114))
        Doc.ShowTextAt(468, 200, Dato(115))
        Doc.ShowTextAt(468, 135, Dato(116))

        ' Dato(117) sits on its own after the tenth block, at the same y as the fourth field of
        ' each line.
        Doc.ShowTextAt(494, 610, Dato(117))
        ' Saving comes last, after every field is placed, and the early exits above never reach
        ' it.
        SalvaFile(Doc)
    End Sub

End Class
