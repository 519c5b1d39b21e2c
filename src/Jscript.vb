' Creation_html opens a fixed local HTML file through the shell. Creation_data builds separator
' strings and a JavaScript "var data" header, then splits its text into records on CR plus
' backslash and each record into fields on semicolons.
Imports System.IO

Module Jscript


    Public Sub Creation_html(ch1 As String, ch2 As String, ch3 As String)

        Dim separateur As String = "#$#"
        Dim NomFicDtaBase As String = "database.ovl"
        Dim FicHtml As String = "essai simple_example2.html"

        Process.Start(FicHtml)

    End Sub
    Public Sub Creation_data(file As String)
        Dim Separ As String = """"","
        Dim Sep1 As String = Separ & Separ & Separ & Separ & """longitude"":"
        Dim Sep2 As String = """latitude"":"
        Dim Sep0 As String = Separ & Separ & Separ & Separ & Separ & """""}"
        Dim separateur As String = vbCr + "\"
        Dim tCle() As String
        Dim tSSCle() As String
        Dim i, nb As Integer

        Dim ChEnt As String


        ChEnt = "var data = {""count"":10785236" & CRLF & ","


        tCle = Split(file, separateur)
        nb = UBound(tCle)
        ' Starting at 1 skips whatever text comes before the first separator.
        For i = 1 To nb
            tSSCle = Split(tCle(i), ";")


        Next
    End Sub

End Module
