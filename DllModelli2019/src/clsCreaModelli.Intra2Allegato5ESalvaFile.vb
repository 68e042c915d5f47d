' Fills a PDF form template with values from a string array and saves the result under a
' time-based file name. CreaIntra2Allegato5 opens the template from the PathModelli folder and
' writes each array element at a fixed page position, with all text rotated. It then passes the
' open document to SalvaFile. SalvaFile saves the document into the StrTmp folder and adds a row
' for it to the list view on FrmL. ChiediData and SvuotaCampi are small helpers: one shows a modal
' date form, and the other blanks a range of array slots.
Imports System.IO.File
Imports System.IO
Imports System.Windows.Forms
Imports ADODB
Imports PDFCreatorPilotLib


Partial Public Class clsCreaModelli

    ''' <summary>
    ''' Dato must have at least 168 elements, because indexes up to 167 are read; index 0 is never
    ''' used. Fields 1–16 form the left column. Rows 1 to 10 each take 15 consecutive fields, so row
    ''' n starts at index 17 + 15*(n-1); for example, row 10 starts at 17 + 135 = 152. Index 167 is
    ''' written on its own.
    ''' </summary>
    Public Sub CreaIntra2Allegato5(Dato() As String)
        Dim TipoC As Int32
        Dim FileP As New PDFDocument4

        ' If Dato(17), the first field of row 1, is missing, the method returns before the
        ' template is opened. In that case no file is saved and no list entry is added.
        If Dato(17) Is Nothing Then
            FileP = Nothing
            Exit Sub
        End If
        ' This catches an empty string. Together with the check above, both Nothing and "" in
        ' Dato(17) stop the run.
        If Len(Dato(17)) = 0 Then
            FileP = Nothing
            Exit Sub
        End If

        FileP.SetLicenseData("LICENSE-NAME", "YOUR-LICENSE-KEY")
        ' The template path is built by plain concatenation, so PathModelli must not end with a
        ' backslash.
        FileP.Open(PathModelli & "\AllegatoX.pdf", "")
        ' Size 8 is the normal size for every field. TipoC is passed unchanged in every UseFont
        ' call in this method.
        FileP.UseFont(TipoC, 8)

        'ELENCO PROGRESSIVI  Ditte Modulo A e B
        FileP.TextAngle = 90
        ' TextAngle 90 was set just before this line and stays in effect for every later
        ' ShowTextAt call. On the rotated page, x selects the row and y moves along it. All 16
        ' left-column fields share x 140, and y steps down from 640 to 166.
        FileP.ShowTextAt(140, 640, Dato(1))
        FileP.ShowTextAt(140, 623, Dato(2))
        FileP.ShowTextAt(140, 533, Dato(3))
        FileP.ShowTextAt(140, 455, Dato(4))
        FileP.ShowTextAt(140, 439, Dato(5))
        FileP.ShowTextAt(140, 327, Dato(6))
        FileP.ShowTextAt(140, 310, Dato(7))
        FileP.ShowTextAt(140, 295, Dato(8))
        FileP.ShowTextAt(140, 279, Dato(9))
        FileP.ShowTextAt(140, 263, Dato(10))
        FileP.ShowTextAt(140, 246, Dato(11))
        FileP.ShowTextAt(140, 230, Dato(12))
        FileP.ShowTextAt(140, 215, Dato(13))
        FileP.ShowTextAt(140, 198, Dato(14))
        FileP.ShowTextAt(140, 182, Dato(15))
        FileP.ShowTextAt(140, 166, Dato(16))

        '1
        FileP.ShowTextAt(233, 820, Dato(17))
        ' Each numbered row repeats the same 15 y positions and changes only x. The x values for
        ' rows 1–10 are 233, 260, 286, 314, 337, 365, 390, 416, 442 and 468. The gaps between them
        ' are uneven, so each row's x has to be edited separately.
        FileP.ShowTextAt(233, 787, Dato(18))
        FileP.ShowTextAt(233, 735, Dato(19))
        FileP.ShowTextAt(233, 685, Dato(20))
        FileP.ShowTextAt(233, 635, Dato(21))
        FileP.ShowTextAt(233, 590, Dato(22))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(233, 564, Dato(23))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(233, 498, Dato(24))
        FileP.ShowTextAt(233, 406, Dato(25))
        ' The eleventh field of each row switches to size 5 when it is longer than 12 characters,
        ' and it is then drawn at y 331 instead of 329. For example, a 13-character value is drawn
        ' small at 331, while a 12-character value stays at size 8 at 329.
        If Len(Dato(26)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(233, 331, Dato(26))
        Else
            FileP.ShowTextAt(233, 329, Dato(26))
        End If
        ' Size 8 is restored after the possible switch to 5, so the remaining fields of the row
        ' are not drawn small.
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(233, 280, Dato(27))
        FileP.ShowTextAt(233, 235, Dato(28))
        FileP.ShowTextAt(233, 170, Dato(29))
        FileP.ShowTextAt(233, 119, Dato(30))
        FileP.ShowTextAt(233, 70, Dato(31))

        '2
        FileP.ShowTextAt(260, 820, Dato(32))
        FileP.ShowTextAt(260, 787, Dato(33))
        FileP.ShowTextAt(260, 735, Dato(34))
        FileP.ShowTextAt(260, 685, Dato(35))
        FileP.ShowTextAt(260, 635, Dato(36))
        FileP.ShowTextAt(260, 590, Dato(37))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(260, 564, Dato(38))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(260, 498, Dato(39))
        FileP.ShowTextAt(260, 406, Dato(40))

        ' The length rule from row 1 applies here to Dato(41).
        If Len(Dato(41)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(260, 331, Dato(41))
        Else
            FileP.ShowTextAt(260, 329, Dato(41))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(260, 280, Dato(42))
        FileP.ShowTextAt(260, 235, Dato(43))
        FileP.ShowTextAt(260, 170, Dato(44))
        FileP.ShowTextAt(260, 119, Dato(45))
        FileP.ShowTextAt(260, 70, Dato(46))

        '3
        FileP.ShowTextAt(286, 820, Dato(47))
        FileP.ShowTextAt(286, 787, Dato(48))
        FileP.ShowTextAt(286, 735, Dato(49))
        FileP.ShowTextAt(286, 685, Dato(50))
        FileP.ShowTextAt(286, 635, Dato(51))
        FileP.ShowTextAt(286, 590, Dato(52))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(286, 564, Dato(53))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(286, 498, Dato(54))
        FileP.ShowTextAt(286, 406, Dato(55))
        If Len(Dato(56)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(286, 331, Dato(56))
        Else
            FileP.ShowTextAt(286, 329, Dato(56))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(286, 280, Dato(57))
        FileP.ShowTextAt(286, 235, Dato(58))
        FileP.ShowTextAt(286, 170, Dato(59))
        FileP.ShowTextAt(286, 119, Dato(60))
        FileP.ShowTextAt(286, 70, Dato(61))

        '4
        FileP.ShowTextAt(314, 820, Dato(62))
        FileP.ShowTextAt(314, 787, Dato(63))
        FileP.ShowTextAt(314, 735, Dato(64))
        FileP.ShowTextAt(314, 685, Dato(65))
        FileP.ShowTextAt(314, 635, Dato(66))
        FileP.ShowTextAt(314, 590, Dato(67))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(314, 564, Dato(68))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(314, 498, Dato(69))
        FileP.ShowTextAt(314, 406, Dato(70))
        If Len(Dato(71)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(314, 331, Dato(71))
        Else
            FileP.ShowTextAt(314, 329, Dato(71))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(314, 280, Dato(72))
        FileP.ShowTextAt(314, 235, Dato(73))
        FileP.ShowTextAt(314, 170, Dato(74))
        FileP.ShowTextAt(314, 119, Dato(75))
        FileP.ShowTextAt(314, 70, Dato(76))

        '5
        FileP.ShowTextAt(337, 820, Dato(77))
        FileP.ShowTextAt(337, 787, Dato(78))
        FileP.ShowTextAt(337, 735, Dato(79))
        FileP.ShowTextAt(337, 685, Dato(80))
        FileP.ShowTextAt(337, 635, Dato(81))
        FileP.ShowTextAt(337, 590, Dato(82))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(337, 564, Dato(83))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(337, 498, Dato(84))
        FileP.ShowTextAt(337, 406, Dato(85))
        If Len(Dato(86)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(337, 331, Dato(86))
        Else
            FileP.ShowTextAt(337, 329, Dato(86))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(337, 280, Dato(87))
        FileP.ShowTextAt(337, 235, Dato(88))
        FileP.ShowTextAt(337, 170, Dato(89))
        FileP.ShowTextAt(337, 119, Dato(90))
        FileP.ShowTextAt(337, 70, Dato(91))

        '6
        FileP.ShowTextAt(365, 820, Dato(92))
        FileP.ShowTextAt(365, 787, Dato(93))
        FileP.ShowTextAt(365, 735, Dato(94))
        FileP.ShowTextAt(365, 685, Dato(95))
        FileP.ShowTextAt(365, 635, Dato(96))
        FileP.ShowTextAt(365, 590, Dato(97))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(365, 564, Dato(98))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(365, 498, Dato(99))
        FileP.ShowTextAt(365, 406, Dato(100))
        If Len(Dato(101)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(365, 331, Dato(101))
        Else
            FileP.ShowTextAt(365, 329, Dato(101))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(365, 280, Dato(102))
        FileP.ShowTextAt(365, 235, Dato(103))
        FileP.ShowTextAt(365, 170, Dato(104))
        FileP.ShowTextAt(365, 119, Dato(105))
        FileP.ShowTextAt(365, 70, Dato(106))

        '7
        FileP.ShowTextAt(390, 820, Dato(107))
        FileP.ShowTextAt(390, 787, Dato(108))
        FileP.ShowTextAt(390, 735, Dato(109))
        FileP.ShowTextAt(390, 685, Dato(110))
        FileP.ShowTextAt(390, 635, Dato(111))
        FileP.ShowTextAt(390, 590, Dato(112))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(390, 564, Dato(113))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(390, 498, Dato(114))
        FileP.ShowTextAt(390, 406, Dato(115))
        If Len(Dato(116)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(390, 331, Dato(116))
        Else
            FileP.ShowTextAt(390, 329, Dato(116))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(390, 280, Dato(117))
        FileP.ShowTextAt(390, 235, Dato(118))
        FileP.ShowTextAt(390, 170, Dato(119))
        FileP.ShowTextAt(390, 119, Dato(120))
        FileP.ShowTextAt(390, 70, Dato(121))

        '8
        FileP.ShowTextAt(416, 820, Dato(122))
        FileP.ShowTextAt(416, 787, Dato(123))
        FileP.ShowTextAt(416, 735, Dato(124))
        FileP.ShowTextAt(416, 685, Dato(125))
        FileP.ShowTextAt(416, 635, Dato(126))
        FileP.ShowTextAt(416, 590, Dato(127))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(416, 564, Dato(128))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(416, 498, Dato(129))
        FileP.ShowTextAt(416, 406, Dato(130))
        If Len(Dato(131)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(416, 331, Dato(131))
        Else
            FileP.ShowTextAt(416, 329, Dato(131))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(416, 280, Dato(132))
        FileP.ShowTextAt(416, 235, Dato(133))
        FileP.ShowTextAt(416, 170, Dato(134))
        FileP.ShowTextAt(416, 119, Dato(135))
        FileP.ShowTextAt(416, 70, Dato(136))

        '9
        FileP.ShowTextAt(442, 820, Dato(137))
        FileP.ShowTextAt(442, 787, Dato(138))
        FileP.ShowTextAt(442, 735, Dato(139))
        FileP.ShowTextAt(442, 685, Dato(140))
        FileP.ShowTextAt(442, 635, Dato(141))
        FileP.ShowTextAt(442, 590, Dato(142))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(442, 564, Dato(143))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(442, 498, Dato(144))
        FileP.ShowTextAt(442, 406, Dato(145))
        If Len(Dato(146)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(442, 331, Dato(146))
        Else
            FileP.ShowTextAt(442, 329, Dato(146))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(442, 280, Dato(147))
        FileP.ShowTextAt(442, 235, Dato(148))
        FileP.ShowTextAt(442, 170, Dato(149))
        FileP.ShowTextAt(442, 119, Dato(150))
        FileP.ShowTextAt(442, 70, Dato(151))

        '10
        FileP.ShowTextAt(468, 820, Dato(152))
        FileP.ShowTextAt(468, 787, Dato(153))
        FileP.ShowTextAt(468, 735, Dato(154))
        FileP.ShowTextAt(468, 685, Dato(155))
        FileP.ShowTextAt(468, 635, Dato(156))
        FileP.ShowTextAt(468, 590, Dato(157))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(468, 564, Dato(158))
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(468, 498, Dato(159))
        FileP.ShowTextAt(468, 406, Dato(160))
        If Len(Dato(161)) > 12 Then
            FileP.UseFont(TipoC, 5)
            FileP.ShowTextAt(468, 331, Dato(161))
        Else
            FileP.ShowTextAt(468, 329, Dato(161))
        End If
        FileP.UseFont(TipoC, 8)
        FileP.ShowTextAt(468, 280, Dato(162))
        FileP.ShowTextAt(468, 235, Dato(163))
        FileP.ShowTextAt(468, 170, Dato(164))
        FileP.ShowTextAt(468, 119, Dato(165))
        FileP.ShowTextAt(468, 70, Dato(166))

        '11
        FileP.ShowTextAt(494, 498, Dato(167))

        ' The document is saved and listed only after every field, including Dato(167), has been
        ' written.
        SalvaFile(FileP)
    End Sub

    ''' <summary>
    ''' The file name comes from the current time, so names are unique only to the second. The list
    ''' number reflects how many files have been listed before this one. Any error is reported in a
    ''' message box and never reaches the caller.
    ''' </summary>
    Private Sub SalvaFile(ByVal FileP As PDFDocument4)
        Dim Progre As String = ""
        Dim Fp As String = ""

        Dim Item As New ListViewItem
        Dim Numero As New ListViewItem.ListViewSubItem

        Try
            ' The text form of Now follows the current culture. Removing slashes, backslashes,
            ' colons, dots and spaces leaves only the date and time characters, and "PDF00.pdf" is
            ' appended to them.
            Progre = CStr(Now)
            Progre = Strings.Replace(Progre, "/", "")
            Progre = Strings.Replace(Progre, "\", "")
            Progre = Strings.Replace(Progre, ":", "")
            Progre = Strings.Replace(Progre, ".", "")
            Progre = Strings.Replace(Progre, " ", "")
            Progre = Trim(Progre)
            Progre = Progre & "PDF00.pdf"
            Fp = StrTmp & "\" & Progre

            ' A file left at the same path is deleted first. If the delete fails, the message is
            ' shown and SaveToFile is still attempted.
            If System.IO.File.Exists(Fp) = True Then
                Try
                    Kill(Fp)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "SalvaFile")
                End Try
            End If

            ' SaveToFile writes into the StrTmp folder; its second argument is passed as False.
            FileP.SaveToFile(Fp, False)

            Item.Text = Fp
            ' The number is the list's item count taken before the new item is added, formatted to
            ' at least three digits. The first entry gets "000" and the twelfth gets "011"; counts
            ' above 999 give more digits.
            Numero.Text = (Format(FrmL.lstvLista.Items.Count, "000"))

            ' The path becomes the item's main text and the number becomes its subitem, so each
            ' row pairs a saved file with its position in the list.
            Item.SubItems.Add(Numero)
            FrmL.lstvLista.Items.Add(Item)

            ' This loop spins until the saved file is visible on disk, and only then does the
            ' method continue.
            Do While System.IO.File.Exists(Fp) = False
            Loop

            ' Waiting one second moves the clock forward, so the next save produces a different
            ' timestamp and does not reuse or delete this file.
            Threading.Thread.Sleep(1000)

        Catch ex As Exception
            ' This handler catches failures from naming, saving or updating the list. After
            ' showing the message, the method returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "SalvaFile")
        End Try

    End Sub

    ''' <summary>
    ''' Opens frmData modally, so the calling code is blocked until the form is closed. No value
    ''' from the form is read here.
    ''' </summary>
    Private Sub ChiediData()
        Dim FrmD As New frmData

        FrmD.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets DatoS(Da) through DatoS(L - 1) to "". For example, Da = 17 and L = 32 clears exactly
    ''' the fields of row 1. The array reference is passed ByVal, but the elements are shared, so
    ''' the caller sees the cleared slots. If L is not greater than Da, nothing changes. If the
    ''' range runs past the array, the error is swallowed, and the slots already cleared stay
    ''' cleared.
    ''' </summary>
    Private Sub SvuotaCampi(ByVal DatoS() As String, ByVal Da As Int16, ByVal L As Int16)
        Dim I As Int16

        Try
            For I = Da To L - 1
                DatoS(I) = ""
            Next I

        Catch ex As Exception

        End Try
    End Sub

End Class
