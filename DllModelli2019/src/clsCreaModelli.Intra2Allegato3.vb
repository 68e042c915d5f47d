' Fills a PDF form template with text values supplied by the caller. CreaIntra2Allegato3 opens
' AllegatoVIII.pdf from the PathModelli folder and selects an 8-point Lucida Console font. It then
' turns text drawing by 90 degrees and writes each element of Dato at a fixed coordinate pair.
' Values 1 to 16 form a single column block, values 17 to 136 form a grid of ten rows of twelve
' fields, and values 137 and 138 form a short final row. The finished document is then passed to
' SalvaFile.
Imports PDFCreatorPilotLib

Partial Public Class clsCreaModelli

    ''' <summary>
    ''' Dato is read from index 1 to 138, so its upper bound must be at least 138, or an
    ''' IndexOutOfRangeException is thrown partway through drawing. Index 0 is never read, and no
    ''' element other than 17 is checked before it is drawn.
    ''' </summary>
    Public Sub CreaIntra2Allegato3(Dato() As String)

        Dim doc As New PDFDocument4
        Dim FontCode As Integer


        ' Dato(17) is the first field of the grid block. When it is Nothing or empty, the method
        ' returns before the template is opened, so no document is produced or saved for this
        ' input.
        If Dato(17) Is Nothing Then
            doc = Nothing
            Exit Sub
        End If

        If Len(Dato(17)) = 0 Then
            doc = Nothing
            Exit Sub
        End If


        doc.SetLicenseData("Example Licensee", "LICENSE-KEY-PLACEHOLDER")
        doc.Open(PathModelli & "\AllegatoVIII.pdf")

        ' AddFont returns a handle that UseFont needs. The font is chosen once here and applies to
        ' every ShowTextAt call below. Lucida Console is monospaced, so each character takes the
        ' same width at size 8.
        FontCode = doc.AddFont("Lucida Console")
        doc.UseFont(FontCode, 8)


        ' With text rotated 90 degrees, the first ShowTextAt coordinate picks a line across the
        ' page and the second sets the position along it. This is why each block below keeps x
        ' fixed and steps y.
        doc.TextAngle = 90

        'para1
        doc.ShowTextAt(140, 640, Dato(1))
        doc.ShowTextAt(140, 623, Dato(2))
        doc.ShowTextAt(140, 533, Dato(3))
        doc.ShowTextAt(140, 455, Dato(4))
        doc.ShowTextAt(140, 439, Dato(5))
        doc.ShowTextAt(140, 327, Dato(6))
        doc.ShowTextAt(140, 310, Dato(7))
        doc.ShowTextAt(140, 295, Dato(8))
        doc.ShowTextAt(140, 279, Dato(9))
        doc.ShowTextAt(140, 263, Dato(10))
        doc.ShowTextAt(140, 246, Dato(11))
        doc.ShowTextAt(140, 230, Dato(12))
        doc.ShowTextAt(140, 215, Dato(13))
        doc.ShowTextAt(140, 198, Dato(14))
        doc.ShowTextAt(140, 182, Dato(15))
        doc.ShowTextAt(140, 166, Dato(16))

        'para 2
        doc.ShowTextAt(233, 820, Dato(17))
        doc.ShowTextAt(233, 774, Dato(18))
        doc.ShowTextAt(233, 720, Dato(19))
        doc.ShowTextAt(233, 670, Dato(20))
        doc.ShowTextAt(233, 606, Dato(21))
        doc.ShowTextAt(233, 555, Dato(22))
        doc.ShowTextAt(233, 450, Dato(23))
        doc.ShowTextAt(233, 405, Dato(24))
        doc.ShowTextAt(233, 315, Dato(25))
        doc.ShowTextAt(233, 210, Dato(26))
        doc.ShowTextAt(233, 160, Dato(27))
        doc.ShowTextAt(233, 99, Dato(28))

        doc.ShowTextAt(260, 820, Dato(29))
        doc.ShowTextAt(260, 774, Dato(30))
        doc.ShowTextAt(260, 720, Dato(31))
        doc.ShowTextAt(260, 670, Dato(32))
        doc.ShowTextAt(260, 606, Dato(33))
        doc.ShowTextAt(260, 555, Dato(34))
        doc.ShowTextAt(260, 450, Dato(35))
        doc.ShowTextAt(260, 405, Dato(36))
        doc.ShowTextAt(260, 315, Dato(37))
        doc.ShowTextAt(260, 210, Dato(38))
        doc.ShowTextAt(260, 160, Dato(39))
        doc.ShowTextAt(260, 99, Dato(40))

        doc.ShowTextAt(286, 820, Dato(41))
        doc.ShowTextAt(286, 774, Dato(42))
        doc.ShowTextAt(286, 720, Dato(43))
        doc.ShowTextAt(286, 670, Dato(44))
        doc.ShowTextAt(286, 606, Dato(45))
        doc.ShowTextAt(286, 555, Dato(46))
        doc.ShowTextAt(286, 450, Dato(47))
        doc.ShowTextAt(286, 405, Dato(48))
        doc.ShowTextAt(286, 315, Dato(49))
        doc.ShowTextAt(286, 210, Dato(50))
        doc.ShowTextAt(286, 160, Dato(51))
        doc.ShowTextAt(286, 99, Dato(52))

        doc.ShowTextAt(314, 820, Dato(53))
        doc.ShowTextAt(314, 774, Dato(54))
        doc.ShowTextAt(314, 720, Dato(55))
        doc.ShowTextAt(314, 670, Dato(56))
        doc.ShowTextAt(314, 606, Dato(57))
        doc.ShowTextAt(314, 555, Dato(58))
        doc.ShowTextAt(314, 450, Dato(59))
        doc.ShowTextAt(314, 405, Dato(60))
        doc.ShowTextAt(314, 315, Dato(61))
        doc.ShowTextAt(314, 210, Dato(62))
        doc.ShowTextAt(314, 160, Dato(63))
        doc.ShowTextAt(314, 99, Dato(64))


        doc.ShowTextAt(337, 820, Dato(65))
        doc.ShowTextAt(337, 774, Dato(66))
        doc.ShowTextAt(337, 720, Dato(67))
        doc.ShowTextAt(337, 670, Dato(68))
        doc.ShowTextAt(337, 606, Dato(69))
        doc.ShowTextAt(337, 555, Dato(70))
        doc.ShowTextAt(337, 450, Dato(71))
        doc.ShowTextAt(337, 405, Dato(72))
        doc.ShowTextAt(337, 315, Dato(73))
        doc.ShowTextAt(337, 210, Dato(74))
        doc.ShowTextAt(337, 160, Dato(75))
        doc.ShowTextAt(337, 99, Dato(76))


        doc.ShowTextAt(365, 820, Dato(77))
        doc.ShowTextAt(365, 774, Dato(78))
        doc.ShowTextAt(365, 720, Dato(79))
        doc.ShowTextAt(365, 670, Dato(80))
        doc.ShowTextAt(365, 606, Dato(81))
        doc.ShowTextAt(365, 555, Dato(82))
        doc.ShowTextAt(365, 450, Dato(83))
        doc.ShowTextAt(365, 405, Dato(84))
        doc.ShowTextAt(365, 315, Dato(85))
        doc.ShowTextAt(365, 210, Dato(86))
        doc.ShowTextAt(365, 160, Dato(87))
        doc.ShowTextAt(365, 99, Dato(88))

        doc.ShowTextAt(390, 820, Dato(89))
        doc.ShowTextAt(390, 774, Dato(90))
        doc.ShowTextAt(390, 720, Dato(91))
        doc.ShowTextAt(390, 670, Dato(92))
        doc.ShowTextAt(390, 606, Dato(93))
        doc.ShowTextAt(390, 555, Dato(94))
        doc.ShowTextAt(390, 450, Dato(95))
        doc.ShowTextAt(390, 405, Dato(96))
        doc.ShowTextAt(390, 315, Dato(97))
        doc.ShowTextAt(390, 210, Dato(98))
        doc.ShowTextAt(390, 160, Dato(99))
        doc.ShowTextAt(390, 99, Dato(100))


        doc.ShowTextAt(416, 820, Dato(101))
        doc.ShowTextAt(416, 774, Dato(102))
        doc.ShowTextAt(416, 720, Dato(103))
        doc.ShowTextAt(416, 670, Dato(104))
        doc.ShowTextAt(416, 606, Dato(105))
        doc.ShowTextAt(416, 555, Dato(106))
        doc.ShowTextAt(416, 450, Dato(107))
        doc.ShowTextAt(416, 405, Dato(108))
        doc.ShowTextAt(416, 315, Dato(109))
        doc.ShowTextAt(416, 210, Dato(110))
        doc.ShowTextAt(416, 160, Dato(111))
        doc.ShowTextAt(416, 99, Dato(112))


        doc.ShowTextAt(442, 820, Dato(113))
        doc.ShowTextAt(442, 774, Dato(114))
        doc.ShowTextAt(442, 720, Dato(115))
        doc.ShowTextAt(442, 670, Dato(116))
        doc.ShowTextAt(442, 606, Dato(117))
        doc.ShowTextAt(442, 555, Dato(118))
        doc.ShowTextAt(442, 450, Dato(119))
        doc.ShowTextAt(442, 405, Dato(120))
        doc.ShowTextAt(442, 315, Dato(121))
        doc.ShowTextAt(442, 210, Dato(122))
        doc.ShowTextAt(442, 160, Dato(123))
        doc.ShowTextAt(442, 99, Dato(124))

        doc.ShowTextAt(468, 820, Dato(125))
        doc.ShowTextAt(468, 774, Dato(126))
        doc.ShowTextAt(468, 720, Dato(127))
        doc.ShowTextAt(468, 670, Dato(128))
        doc.ShowTextAt(468, 606, Dato(129))
        doc.ShowTextAt(468, 555, Dato(130))
        doc.ShowTextAt(468, 450, Dato(131))
        doc.ShowTextAt(468, 405, Dato(132))
        doc.ShowTextAt(468, 315, Dato(133))
        doc.ShowTextAt(468, 210, Dato(134))
        doc.ShowTextAt(468, 160, Dato(135))
        doc.ShowTextAt(468, 99, Dato(136))

        ' Only two fields follow the grid, reusing its seventh and eighth column positions (y =
        ' 450 and 405) on a further line at x = 494.
        doc.ShowTextAt(494, 450, Dato(137))
        doc.ShowTextAt(494, 405, Dato(138))

        ' SalvaFile receives the filled document. Nothing is returned to the caller, so any output
        ' or error handling takes place in SalvaFile.
        SalvaFile(doc)

    End Sub


End Class
