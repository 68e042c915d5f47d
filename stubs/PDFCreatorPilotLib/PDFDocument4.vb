' Sostituto della libreria COM PDFCreatorPilot (PDFCreatorPilotLib): PDFDocument4 scrive il testo sul
' modello PDF aperto e unisce documenti attraverso il pacchetto NuGet PDFsharp 6.2.4. Ogni carattere
' (la libreria chiede "Lucida Console") e' reso con DejaVu Sans Mono (fonts-dejavu-core).
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace PDFCreatorPilotLib

    Public Enum fontCharset
        DEFAULT_CHARSET = 1
        fcDefault = 1
    End Enum

    Public Class PDFDocument4
        Public LicenseName As String = ""
        Public LicenseKey As String = ""
        ''' <summary>Gradi in senso antiorario applicati al testo scritto dopo.</summary>
        Public Property TextAngle As Double
        Private Documento As PdfDocument
        Private Grafica As XGraphics
        Private ReadOnly Caratteri As New List(Of String)
        Private Carattere As New XFont("Lucida Console", 10)

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New RisolutoreCaratteri
        End Sub

        Public Sub SetLicenseData(Nome As String, Chiave As String)
            LicenseName = Nome
            LicenseKey = Chiave
        End Sub

        Public Sub Open(NomeFile As String, Optional Password As String = "")
            Documento = PdfReader.Open(NomeFile, PdfDocumentOpenMode.Modify)
        End Sub

        Public Sub Append(NomeFile As String, Optional Password As String = "")
            For Each Pagina As PdfPage In PdfReader.Open(NomeFile, PdfDocumentOpenMode.Import).Pages
                Documento.AddPage(Pagina)
            Next
        End Sub

        Public Function AddFont(Nome As String, Optional Grassetto As Boolean = False, Optional Corsivo As Boolean = False,
                                Optional Sottolineato As Boolean = False, Optional Barrato As Boolean = False,
                                Optional Charset As fontCharset = fontCharset.fcDefault) As Integer
            Caratteri.Add(Nome)
            Return Caratteri.Count - 1
        End Function

        ''' <summary>Un indice mai dato da AddFont sceglie "Lucida Console".</summary>
        Public Sub UseFont(Indice As Integer, Dimensione As Double)
            Carattere = New XFont(If(Indice < Caratteri.Count, Caratteri(Indice), "Lucida Console"), Dimensione)
        End Sub

        ''' <summary>Scrive Testo sulla pagina del modello a (X, Y) punti dall'angolo in alto a sinistra.</summary>
        Public Sub ShowTextAt(X As Double, Y As Double, Testo As String)
            If String.IsNullOrEmpty(Testo) Then Exit Sub
            If Grafica Is Nothing Then Grafica = XGraphics.FromPdfPage(Documento.Pages(0))
            Dim Stato = Grafica.Save()
            Grafica.RotateAtTransform(-TextAngle, New XPoint(X, Y))
            Grafica.DrawString(Testo, Carattere, XBrushes.Black, X, Y)
            Grafica.Restore(Stato)
        End Sub

        Public Sub SaveToFile(NomeFile As String, Optional Apri As Boolean = False)
            If Grafica IsNot Nothing Then Grafica.Dispose()
            Grafica = Nothing
            Documento.Save(NomeFile)
        End Sub
    End Class

    Public Class PDFDocument4Class
        Inherits PDFDocument4
    End Class

    Friend Class RisolutoreCaratteri
        Implements IFontResolver

        Public Function ResolveTypeface(Famiglia As String, Grassetto As Boolean, Corsivo As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("DejaVuSansMono")
        End Function

        Public Function GetFont(Nome As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/DejaVuSansMono.ttf")
        End Function
    End Class

End Namespace
