' Collects map coordinates and point lists, shows them in the form, and turns coordinates into web
' lookups. Coordinates reach Text1(0) (longitude) and Text1(1) (latitude) by decoding map links on
' the clipboard. They are then built into Google geocode or elevation URLs, and the replies are
' cut by plain string search to fill _Text1_2 with an address or to append an altitude. Clipboard
' lines of comma-separated waypoints are decoded into ten fields and added as ListView2 rows, with
' LigneActive counting them; Chercher then filters those rows by the Text4 string. Most actions
' report through flash, and each web call made from a button requires WebOK to be set, calling
' testWebOK otherwise.
Imports System.IO
Imports System.Text
Imports System.Net      'Pour Recup kml

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the address text from DecodeGeoInv; DecodeAltitude appends an altitude to it or
    ''' clears it.
    ''' </summary>
    Private WithEvents _Text1_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' MonthCalendar1_DateChanged relabels this button and gives it the focus after a date is
    ''' picked.
    ''' </summary>
    Public WithEvents Command4 As System.Windows.Forms.Button

    ''' <summary>
    ''' Shows a centred message panel and blocks the caller for about delai seconds. The colour is
    ''' an OLE value passed as a Double and converted with CInt. The panel width grows with the
    ''' message: a 24-character message gives 23*24+30 = 582 pixels.
    ''' </summary>
    Public Sub flash(ByRef couleur As Double, ByRef chn As String, Optional ByRef delai As Double = 1)
        Dim h0 As Integer
        FraFlash.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(couleur))
        LblflashX.BackColor = Color.White
        LblflashX.ForeColor = Color.Black
        FraFlash.Text = ""
        FraFlash.Height = 48
        FraFlash.Width = 23 * chn.Length + 30
        FraFlash.Left = (Me.Width / 2 - 0.5 * FraFlash.Width)
        FraFlash.Top = (Me.Height / 2)
        FraFlash.Visible = True
        LblflashX.Width = FraFlash.Width - 20
        LblflashX.Text = chn
        ' CInt rounds the seconds since midnight to a whole second, so the real wait can differ
        ' from delai by up to about half a second.
        h0 = CInt(System.DateTime.Now.TimeOfDay.TotalSeconds)
        ' DoEvents lets the form repaint and handle input during the wait, so clicks can run other
        ' handlers before flash returns.
        While System.DateTime.Now.TimeOfDay.TotalSeconds < h0 + delai
            FraFlash.Visible = True
            System.Windows.Forms.Application.DoEvents()
        End While
        FraFlash.Visible = False
    End Sub

    Public Sub DecodeGeoportail()
        '---------
        Dim pospoint As Integer
        Dim pn As Integer
        Dim chn As String
        Dim pt0() As String
        Dim x0, y0 As Double
        Dim n As Integer

        On Error GoTo erreur

        For n = 0 To 1
            Text1(n).Text = ""
        Next
        chn = My.Computer.Clipboard.GetText

        ' pn is the 1-based position just after the last "?c=", and pospoint is the 1-based
        ' position of the last "&z=". The coordinates are taken from this stretch, longitude
        ' first. An empty or unrecognised clipboard fails in Mid, Split or the array access and
        ' ends in the beep.
        pn = chn.LastIndexOf("?c=") + 1 + "?c=".Length
        pospoint = chn.LastIndexOf("&z=") + 1
        ' For "a?c=2.35,48.85&z=12", pn is 5 and pospoint is 15, so Mid(chn, 5, 10) gives
        ' "2.35,48.85".
        chn = Mid(chn, pn, pospoint - pn)
        pt0 = chn.Split(","c)
        ' Val always reads a dot as the decimal separator, whatever the culture, and stops at the
        ' first character it cannot use.
        x0 = Val(pt0(0))
        y0 = Val(pt0(1))
        Text1(0).Text = CvDecUS(CStr(x0))
        Text1(1).Text = CvDecUS(CStr(y0))
        ' The geocode request wants latitude first, so Text1(1) comes before Text1(0). A failure
        ' of the web call also lands in erreur, because On Error is still active.
        DecodeGeoInv("http://maps.googleapis.com/maps/api/geocode/xml?latlng=" + Text1(1).Text + "," + Text1(0).Text + "&sensor=false")
        Exit Sub

erreur:
        System.Media.SystemSounds.Beep.Play()

    End Sub

    ''' <summary>
    ''' Decodes a link carrying "&amp;ll=lat,lon&amp;sp…" on the clipboard; unlike DecodeGeoportail,
    ''' latitude comes first here.
    ''' </summary>
    Public Sub DecodeGoogleMap()
        '---------
        Dim pospoint As Integer
        Dim pn As Integer
        Dim chn As String
        Dim pt0() As String
        Dim x0, y0 As Double
        Dim n As Integer


        On Error GoTo erreur

        For n = 0 To 1
            Text1(n).Text = ""
        Next
        chn = My.Computer.Clipboard.GetText
        pn = chn.LastIndexOf("&ll=") + 1
        ' Keeps everything after "&ll=": the keep count is Length - pn - 3 because pn is the
        ' 1-based position of the "&". For "x&ll=48.85,2.35&spn=1", pn is 2 and the 16 kept
        ' characters are "48.85,2.35&spn=1".
        chn = Strings.Right(chn, chn.Length - pn - 3)
        pospoint = chn.LastIndexOf("&sp") + 1
        ' With pospoint 11 in the example, Mid keeps the first 10 characters, "48.85,2.35". If
        ' "&sp" is missing, the length becomes -1 and Mid throws, which ends in the beep.
        chn = Mid(chn, 1, pospoint - 1)
        pt0 = chn.Split(","c)
        y0 = Val(pt0(0))
        x0 = Val(pt0(1))
        Text1(1).Text = CvDecUS(CStr(y0))
        Text1(0).Text = CvDecUS(CStr(x0))
        DecodeGeoInv("http://maps.googleapis.com/maps/api/geocode/xml?latlng=" + Text1(1).Text + "," + Text1(0).Text + "&sensor=false")
        Exit Sub

erreur:
        System.Media.SystemSounds.Beep.Play()

    End Sub

    ''' <summary>
    ''' Option1(0) chooses between the two header strings. The chosen string needs at least nine
    ''' semicolon-separated fields, or the array access throws.
    ''' </summary>
    Private Sub creation_Entetes()
        '-------------------------------------------
        Dim entetesTbl() As String
        Dim wid As Integer

        TEntetes = ChnEnteteMyco
        If Not Option1(0).Checked Then TEntetes = ChnEntetePOI
        wid = ListView2.Width
        entetesTbl = TEntetes.Split(";"c)
        ListView2.Columns.Clear()
        ' The widths are fractions of the grid width. With a width of 600 the columns are 50, 50,
        ' 120, 54, 120, 100, 40, 40 and a fixed 40 pixels.
        ListView2.Columns.Add(entetesTbl(0), wid \ 12)
        ListView2.Columns.Add(entetesTbl(1), wid \ 12)
        ListView2.Columns.Add(entetesTbl(2), wid \ 5)
        ListView2.Columns.Add(entetesTbl(3), wid \ 11)
        ListView2.Columns.Add(entetesTbl(4), wid \ 5)
        ListView2.Columns.Add(entetesTbl(5), wid \ 6)
        ListView2.Columns.Add(entetesTbl(6), wid \ 15)
        ListView2.Columns.Add(entetesTbl(7), wid \ 15)
        ListView2.Columns.Add(entetesTbl(8), 40)

        ' These labels mirror the headers. Edite_texte copies them into the caption of Frame6.
        Label2(4).Text = entetesTbl(4)
        Label2(5).Text = entetesTbl(5)
        Label2(6).Text = entetesTbl(6)
        Label2(7).Text = entetesTbl(7)
        Label2(8).Text = entetesTbl(8)

    End Sub

    ''' <summary>
    ''' Passes the text of Text1(Index) to substitue with "\" and CR, then shows it in Text3 under
    ''' the matching label. Indexes 3 and above 8 change nothing.
    ''' </summary>
    Private Sub Edite_texte(ByRef chn As String, ByRef Index As Integer)

        Dim ch As String

        ch = Text1(Index).Text
        substitue(ch, "\", CR)
        Select Case Index
            Case 0, 1, 2, 4, 5, 6, 7, 8
                Frame6.Text = Label2(Index).Text
                Text3.Text = ch
        End Select
    End Sub

    Public Sub RedimFrame1(ByRef f As System.Windows.Forms.GroupBox, ByRef nom As String, ByRef w As Integer, ByRef h As Integer, ByRef l As Integer, ByRef t As Integer)
        f.Text = nom
        f.Top = t
        f.Width = w
        f.Left = l
        f.Height = h
    End Sub

    Private Sub Text4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.TextChanged
        If isInitializingComponent Then
            Return
        End If
        ' RAZ_Couleur is also the first thing Chercher calls before it highlights, so editing the
        ' search text resets the earlier highlighting.
        RAZ_Couleur()
    End Sub

    Private Sub decode_pressePapier()
        'charge les balises du press papier dans la grille
        '-------------------------------------------------
        Dim result() As String
        Dim CP As String

        Dim Ligneptr As Integer
        ' The ten-field buffer is reused for every line. A line that fails partway can leave old
        ' values in it, but such a line adds no row.
        Dim tbl(9) As String
        Dim lg(0) As String
        Dim chn As String

        chn = My.Computer.Clipboard.GetText
        lg(0) = vbCr
        ' Lines are split on CR alone. A row is added only for a piece that decode_poi_Warner
        ' reads whole (Ligneptr 0), so an empty or malformed piece adds nothing.
        result = chn.Split(lg, StringSplitOptions.None)

        For Each CP In result
            decode_poi_Warner(CP, tbl, Ligneptr)
            If Ligneptr = 0 Then
                ' Rows are appended to the existing grid, never replacing it: tbl(0) becomes the
                ' item text and the nine other fields become subitems.
                With ListView2.Items.Add(tbl(0))
                    .SubItems.Add(tbl(1))
                    .SubItems.Add(tbl(2))
                    .SubItems.Add(tbl(3))
                    .SubItems.Add(tbl(4))
                    .SubItems.Add(tbl(5))
                    .SubItems.Add(tbl(6))
                    .SubItems.Add(tbl(7))
                    .SubItems.Add(tbl(8))
                    .SubItems.Add(tbl(9))
                End With
                LigneActive = LigneActive + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Expects x, y, then a third field framed by one character in front and two at the end. Inside
    ''' that field are a code, "(", and then a date, a time and a third token separated by spaces.
    ''' Any missing part throws, and err is set to 1.
    ''' </summary>
    Private Sub decode_poi_Warner(ByRef ligne As String, ByRef tbl() As String, ByRef err As Integer)
        '---------------------------------------------------------------------------------------------------------
        ' decode une ligne des fichiers 'Waypoints' de Ozi
        '---------------------------------------------------------------------------------------------------------
        ' waypoints Warner associés à metéoblue
        '   tbl(0) x m
        '   tbl(1) y m
        '   tbl(2) code
        '   tbl(3) Date USS
        '   tbl(4) time uss
        '   tbl(5) espace
        '   tbl(6) suffixe
        '   tbl(7) 
        '   tbl(8)
        '   tbl(9)
        '----------------------------------------------------------------------------------------------------------

        Dim ch(), chx As String

        Dim tchn() As String

        On Error GoTo erreurProc1
        ch = ligne.Split(","c)
        tbl(0) = Trim(ch(0))
        tbl(1) = Trim(ch(1))
        ' Mid drops the first character and the last two. So "\"ABC(12.05.21 10:30 K)\"" becomes
        ' "ABC(12.05.21 10:30 K", which splits into the code "ABC" and then "12/05/2021", "10:30"
        ' and "K".
        chx = Mid(ch(2), 2, ch(2).Length - 3)
        tchn = chx.Split("("c)
        tbl(2) = tchn(0)
        chx = tchn(1)
        tchn = chx.Split(" "c)
        tbl(3) = RecodeDate(tchn(0))
        tbl(4) = tchn(1)
        tbl(5) = tchn(2)
        tbl(6) = ""
        tbl(7) = ""
        tbl(8) = ""
        tbl(9) = ""
        err = 0
        Exit Sub
erreurProc1:
        err = 1

    End Sub

    ''' <summary>
    ''' Fills only the two coordinates: tbl(0) from the fifth field and tbl(1) from the fourth. It
    ''' leaves err and the other slots as they were, and a short line just ends the call.
    ''' </summary>
    Private Sub decode_OZI_WPT(ByRef ligne As String, ByRef tbl() As String, ByRef err As Integer)
        '----------------------------------------------------------------------------------------------------------
        ' décode une ligne des fichiers 'Waypoints' de Ozi
        '----------------------------------------------------------------------------------------------------------
        ' waypoints Ozi associés à Garmin 500
        '   tbl(0) x m
        '   tbl(1) y m
        '   tbl(2) code
        '   tbl(3) Date USS
        '   tbl(4) time uss
        '   tbl(5) espace
        '   tbl(6) suffixe
        '   tbl(7) altitude
        '   tbl(8)
        '   tbl(9)
        Dim ch() As String
        On Error GoTo erreur
        ch = ligne.Split(","c)
        tbl(0) = CStr(CvDec(ch(4)))
        tbl(1) = CStr(CvDec(ch(3)))
        Exit Sub
erreur:

    End Sub

    ''' <summary>
    ''' The same as decode_OZI_WPT, except that the success path falls through the label, which only
    ''' ends the call.
    ''' </summary>
    Private Sub decode_OZI_PNT(ByRef ligne As String, ByRef tbl() As String, ByRef err As Integer)
        '----------------------------------------------------------------------------------------------------------
        ' décode une ligne des fichiers 'Waypoints' de Ozi
        '----------------------------------------------------------------------------------------------------------
        ' waypoints Ozi associés à Garmin 500
        '   tbl(0) x m
        '   tbl(1) y m
        '   tbl(2) code
        '   tbl(3) Date USS
        '   tbl(4) time uss
        '   tbl(5) espace
        '   tbl(6) suffixe
        '   tbl(7) altitude
        '   tbl(8)
        '   tbl(9)
        Dim ch() As String
        On Error GoTo erreur
        ch = ligne.Split(","c)
        tbl(0) = CStr(CvDec(ch(4)))   'y
        tbl(1) = CStr(CvDec(ch(3)))   'x
erreur:
    End Sub

    ''' <summary>
    ''' Turns a dot-separated day.month.two-digit-year into slashes with a century. "12.05.21" gives
    ''' "12/05/2021" and "12.05.87" gives "12/05/1987". Fewer than three parts throws.
    ''' </summary>
    Private Function RecodeDate(ByVal date0 As String) As String
        Dim chntbl() As String
        chntbl = date0.Split("."c)
        If Val(chntbl(2)) < 50 Then
            Return chntbl(0) + "/" + chntbl(1) + "/20" + chntbl(2)
        Else
            Return chntbl(0) + "/" + chntbl(1) + "/19" + chntbl(2)
        End If
    End Function

    ''' <summary>
    ''' Builds the reference point from RefLat and RefLon and the target from the Text1 boxes. It
    ''' converts both from degrees with dtR before DistGeodes, which takes the radian fields.
    ''' </summary>
    Public Sub appel_distance()
        Dim distance_km As Double
        Dim PtA, PtCoord As Pt_GEOGRAPHIQUE


        PtA.LatDegDD = RefLat
        PtA.LonDegDD = RefLon

        PtCoord.LatDegDD = Val(Text1(1).Text)
        PtCoord.LonDegDD = Val(Text1(0).Text)

        PtA.Lat = dtR(PtA.LatDegDD)
        PtA.Lon = dtR(PtA.LonDegDD)
        PtCoord.Lat = dtR(PtCoord.LatDegDD)
        PtCoord.Lon = dtR(PtCoord.LonDegDD)
        distance_km = DistGeodes(PtA, PtCoord)
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' CStr writes the date in the current culture's format.
        Text1(3).Text = CStr(MonthCalendar1.SelectionRange.Start)
        Command4.Text = "date correcte"
        Command4.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub EffacerLaGrilleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffacerLaGrilleToolStripMenuItem.Click
        Dim reponse As Integer

        reponse = MsgBox("la grille va être effacée : confirmer ", MsgBoxStyle.OkCancel, Nothing)
        Select Case reponse
            Case MsgBoxResult.Cancel
                Return

            Case MsgBoxResult.Ok
                ListView2.Items.Clear()
                ' Resetting LigneActive makes the rows pasted next count from zero again.
                LigneActive = 0
                Label7.Text = " "
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Downloads the reply synchronously on the calling thread. No error handling is set here, so a
    ''' network failure goes to the caller; DecodeGeoportail and DecodeGoogleMap turn it into a
    ''' beep.
    ''' </summary>
    Public Sub DecodeGeoInv(ByVal Cible As String)
        'recupere l'adresse dans <formatted_address>

        Dim repere As String
        Dim chn As String
        Dim result As String
        Dim fichier As System.IO.Stream
        Dim wc As System.Net.WebClient
        Dim lg As Integer

        wc = New System.Net.WebClient
        fichier = wc.OpenRead(Cible)
        ' Closing the reader at End Using closes the stream, whether the reading ends or fails.
        Using mysr As New System.IO.StreamReader(fichier)
            result = mysr.ReadToEnd()
        End Using
        repere = "<formatted_address>"
        ' Only the first occurrence is used. If the opening tag is absent, InStr gives 0, and the
        ' text is taken from position 20 of the whole reply; the search for the closing tag then
        ' decides the result.
        lg = InStr(result, repere)
        chn = Mid(result, lg + Len(repere))
        repere = "</formatted_address>"
        lg = InStr(chn, repere)
        If lg > 0 Then
            ' For "<formatted_address>Place A, Town</formatted_address>", the text kept is "Place
            ' A, Town".
            chn = Mid(chn, 1, lg - 1)
            _Text1_2.Text = chn
        Else
            _Text1_2.Text = ""
        End If

    End Sub

    Private Sub AProposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AProposToolStripMenuItem.Click
        Dim appVer As String
        ' Shows the assembly version from the application information.
        appVer = My.Application.Info.Version.ToString
        MsgBox("G. Calvoto " + vbCr + "dec 2012" + vbCr + "V. " + appVer)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub


    Private Sub SansToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SansToolStripMenuItem.Click
        ' The two menu items act as an exclusive pair, and FlagSuffix follows the checked one.
        AvecToolStripMenuItem.Checked = False
        SansToolStripMenuItem.Checked = True
        FlagSuffix = False
    End Sub


    Private Sub AvecToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvecToolStripMenuItem.Click
        AvecToolStripMenuItem.Checked = True
        SansToolStripMenuItem.Checked = False
        FlagSuffix = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim xg, yg, Coord As String
        'affiche l'adresse de l'endroit de coordonées données X et Y
        If Text1(1).Text.Trim = "" Or Text1(0).Text.Trim = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Green), "Coordonnées non définies", 1.5)
            Exit Sub
        End If
        yg = Text1(1).Text.Trim
        xg = Text1(0).Text.Trim
        If yg = "" Or xg = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Blue), "Coordonnées non définies", 1.5)
            Exit Sub
        End If
        ' When WebOK is false, no lookup is made on this click; testWebOK runs instead.
        If WebOK Then
            Coord = "http://maps.googleapis.com/maps/api/geocode/xml?latlng=" + yg + "," + xg + "&sensor=false"
            DecodeGeoInv(Coord)
        Else
            testWebOK()
        End If
    End Sub

    ''' <summary>
    ''' Searches the first eight columns of every row for Text4, ignoring case when Check1 is
    ''' checked. Matching rows turn lime, and their nine columns are gathered as semicolon-separated
    ''' lines into ChnCarte. With index 1 the result is also saved to a file.
    ''' </summary>
    Private Sub Chercher(ByVal index As Integer)
        RAZ_Couleur()
        Dim sb As New StringBuilder
        Dim C, S As String
        Dim mg As Boolean
        Dim n1, n2, i As Integer

        C = ""
        S = ""
        ChnCarte = ""
        If Text4.Text.Trim = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Green), "Aucune chaine de recherche demandée'", 2)
            Exit Sub
        End If

        For n1 = 1 To ListView2.Items.Count
            sb = New StringBuilder("")
            C = Text4.Text
            For n2 = 1 To 8
                ' Joining the columns with spaces means a search string containing a space can
                ' match across two columns, for example "A B" against adjacent cells "A" and "B".
                sb.Append(" " + ListView2.Items(n1 - 1).SubItems(n2 - 1).Text)
            Next
            If Check1.CheckState = CheckState.Checked Then
                sb = New StringBuilder(sb.ToString.ToUpper)
                C = C.ToUpper
            End If
            ' IndexOf gives -1 when there is no match, so adding 1 and comparing with 0 is true
            ' exactly when the string occurs.
            mg = sb.ToString.IndexOf(C) + 1 <> 0
            If mg Then
                ListView2.Items(n1 - 1).ForeColor = Color.Lime
                S = S + ListView2.Items(n1 - 1).SubItems(0).Text
                For i = 1 To 8
                    S = S + ";"
                    S = S + ListView2.Items(n1 - 1).SubItems(i).Text
                Next
                S = S + vbCrLf
            End If
        Next
        ChnCarte = S
        If index = 1 Then

            If S <> "" Then
                ' Output mode replaces any existing file, and the relative name resolves against
                ' the current directory. PrintLine adds a line end after S, which already ends in
                ' CRLF.
                FileOpen(2, "Extrait_Poibase.csv", OpenMode.Output)
                PrintLine(2, S)
                FileClose(2)
                Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Yellow), "Sélection sauvée sous 'Extrait_Poibase.csv'", 2)
            Else
                Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Yellow), "Aucun enregistrement trouvé'", 2)
            End If
        End If

    End Sub

    Public Sub itin()
        Dim PtC, PtD As Pt_GEOGRAPHIQUE
        Dim myUrl As String

        PtC = New Pt_GEOGRAPHIQUE
        PtD = New Pt_GEOGRAPHIQUE
        PtC.LatDegDD = RefLat
        PtC.LonDegDD = RefLon
        ' A RefLat of exactly 0 is taken to mean that no origin has been set.
        If RefLat = 0 Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Blue), "Redéfinir l'origine", 2)
            Exit Sub
        End If
        If Trim(Text1(0).Text) = "" Or Trim(Text1(1).Text) = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Green), "Redéfinir les coordonnées", 2)
            Exit Sub
        End If
        PtD.LatDegDD = Val(Text1(1).Text)
        PtD.LonDegDD = Val(Text1(0).Text)

        ' Str always writes a dot decimal and puts a leading space before positive numbers, hence
        ' the Trim around each value.
        myUrl = "https://maps.google.com/maps?output=kml&saddr=@" + Trim(Str(PtC.LatDegDD)) + "," + Trim(Str(PtC.LonDegDD)) + "+&daddr=@" + Trim(Str(PtD.LatDegDD)) + "," + Trim(Str(PtD.LonDegDD)) + "&key=XXX"
        AppelWeb(myUrl)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        itin()
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Chercher(1)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        AppelAlt()
    End Sub

    Private Sub AppelAlt()
        Dim Coord, url As String
        If WebOK Then
            ' Coord_pour_Google returns an empty string after flashing a message when a coordinate
            ' box is blank, and then no request is sent.
            Coord = Coord_pour_Google()
            If Coord <> "" Then
                url = "http://maps.googleapis.com/maps/api/elevation/json?locations=" + Coord + "&sensor=false"
                DecodeAltitude(url)
            End If
        Else
            testWebOK()
        End If
    End Sub
    '°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°°
    Private Function LongLaT() As String
        Dim yg, xg As String
        If Text1(1).Text.Trim = "" Or Text1(0).Text.Trim = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Green), "Coordonnées non définies", 1.5)
            Return ""
        End If
        yg = Text1(1).Text.Trim
        xg = Text1(0).Text.Trim
        yg = CvDecUS(yg)
        xg = CvDecUS(xg)
        If yg = "" Or xg = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Blue), "Coordonnées non définies", 1.5)
            Return ""
        End If
        Return xg + "," + yg
    End Function

    Public Sub DecodeAltitude(ByVal Cible As String)
        Dim repere As String
        Dim chn As String
        Dim result As String
        Dim fichier As System.IO.Stream
        Dim wc As System.Net.WebClient
        Dim lg As Integer

        wc = New System.Net.WebClient
        fichier = wc.OpenRead(Cible)
        ' Closing the reader at End Using closes the stream, whether the reading ends or fails.
        Using mysr As New System.IO.StreamReader(fichier)
            result = mysr.ReadToEnd()
        End Using
        repere = "elevation"
        ' Skips the key and three more characters. For a reply with "\"elevation\" : 152.3456,",
        ' the text kept starts at the space before 152.3456.
        lg = InStr(result, repere) + 3
        chn = Mid(result, lg + Len(repere))
        repere = ","
        ' InStr returns 0 without a comma, giving -1, and that clears the box. For " 152.3456,"
        ' the length is 9, Val reads 152.3456, and Format gives "152.35" with the culture's
        ' decimal separator.
        lg = InStr(chn, repere) - 1
        If lg > 0 Then
            chn = Mid(chn, 1, lg)
            chn = Format(Val(chn), "#0.00")
            _Text1_2.Text = _Text1_2.Text + " " + chn + " m"
        Else
            _Text1_2.Text = ""
        End If
    End Sub

    Private Function Coord_pour_Google() As String
        Dim yg, xg As String
        If Text1(1).Text.Trim = "" Or Text1(0).Text.Trim = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Green), "Coordonnées non définies", 1.5)
            Return ""
        End If
        yg = Text1(1).Text.Trim
        xg = Text1(0).Text.Trim
        If yg = "" Or xg = "" Then
            Me.flash(System.Drawing.ColorTranslator.ToOle(Color.Blue), "Coordonnées non définies", 1.5)
            Return ""
        End If
        xg = CdblStr(xg)
        yg = CdblStr(yg)
        ' Gives "latitude,longitude" for the elevation request, after passing both values through
        ' CdblStr.
        Return yg + "," + xg
    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim myUrl As String
        myUrl = "essai simple_example2.html"
        If WebOK Then
            ' Opens the local HTML file with the shell's default handler, looking for it in the
            ' current directory.
            Process.Start(myUrl)
        Else
            testWebOK()
        End If
    End Sub

    Public Sub _Command2_0Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
