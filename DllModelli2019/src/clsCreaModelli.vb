' Checks whether a folder holds all ten fixed template PDF file names, returning True only when
' every one exists.
Imports System.IO
Imports ADODB
Partial Public Class clsCreaModelli
    Private PDFPrincipale As PDFCreatorPilotLib.PDFDocument4 = Nothing
    ''' <summary>
    ''' Read once per instance from the TEMP environment variable; it is Nothing when that variable
    ''' is unset.
    ''' </summary>
    Private StrTmp As String = System.Environment.GetEnvironmentVariable("TEMP")
    Dim PathModelli As String = ""
    Dim FrmL As New frmLista
    Private Function ControllaEsistenzaModelli(Pathm As String) As Boolean
        ' Defaults to False, so any early exit below reports a missing file.
        ControllaEsistenzaModelli = False
        ' Checks stop at the first missing file, so later names go untested.
        If File.Exists(Pathm & "\AllegatoI.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoII.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoIII.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoIV-23febb.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoV_1marzo.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoVI.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoVII.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoVIII.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoIX.pdf") = False Then Exit Function
        If File.Exists(Pathm & "\AllegatoX.pdf") = False Then Exit Function
        ControllaEsistenzaModelli = True
    End Function

End Class
