' Handles the main form's events for a list of points kept in ListView2. These events load, append
' and save semicolon-separated files, copy the clicked row into the Text1 boxes for editing, sort
' by column, measure the distance between two points and open map pages for the current
' coordinates. Text1(0) holds the longitude and Text1(1) the latitude throughout. Rows enter and
' leave the grid only through ListeCharge, ListeConcatene and ListeSauve, and all three use file
' number 2. LigneActive is shared state: the loaders set it to 1 after reading, listview2_Click
' moves it to the clicked row, and "Nouveau" resets it to 0.
Option Strict Off
Option Explicit On
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Works in two steps that must run in order. Index 0 stores the current boxes as the origin in
    ''' RefLon/RefLat, and index 1 measures from that origin to the point now in the boxes. The
    ''' index is the sender's position in the Command10 control array.
    ''' </summary>
    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command10_0.Click, _Command10_1.Click
        Dim Index As Integer = Array.IndexOf(Command10, eventSender)
        Dim dist As Double

        'print en label la distance entre 2 points
        Select Case Index
            Case 0
                If Trim(Text1(0).Text) = "" Or Trim(Text1(1).Text) = "" Then
                    flash(ColorTranslator.ToOle(Color.Blue), "cordonnées non définies")
                    Exit Sub
                End If
                ' Val reads only up to the first character it cannot parse and uses a period as
                ' the decimal mark, so "1,26" gives 1 and "1.26" gives 1.26.
                RefLon = Val(Text1(0).Text)
                RefLat = Val(Text1(1).Text)
                'réinit
                Label5(0).Text = Text1(2).Text
            Case 1
                Dim Xpoisuiv As New Pt_GEOGRAPHIQUE
                Dim PointAct As New Pt_GEOGRAPHIQUE
                PointAct.LatDegDD = RefLat
                PointAct.LonDegDD = RefLon
                ' A zero RefLat counts as "no origin yet", so index 1 is refused until index 0 has
                ' stored a latitude other than 0.
                If RefLat = 0 Then
                    flash(ColorTranslator.ToOle(Color.Blue), "Redéfinir l'origine", 2)
                    Exit Sub
                End If
                If Trim(Text1(0).Text) = "" Or Trim(Text1(1).Text) = "" Then
                    flash(ColorTranslator.ToOle(Color.Blue), "extremité non définie")
                    Exit Sub
                End If
                Xpoisuiv.LatDegDD = Val(Text1(1).Text)
                Xpoisuiv.LonDegDD = Val(Text1(0).Text)
                Label5(1).Text = Text1(2).Text
                ' Both points get their Lat and Lon fields from the degree fields through dtR
                ' before DistGeodes is called, because only the degree fields were set above.
                PointAct.Lat = dtR(PointAct.LatDegDD)
                PointAct.Lon = dtR(PointAct.LonDegDD)
                Xpoisuiv.Lat = dtR(Xpoisuiv.LatDegDD)
                Xpoisuiv.Lon = dtR(Xpoisuiv.LonDegDD)

                dist = DistGeodes(PointAct, Xpoisuiv)
                ' The result switches units at 1. For example, 12.3456 shows as "12.35 km" and
                ' 0.4567 shows as "456.7 m".
                If dist >= 1 Then
                    DefInstance.Text5.Text = Format(dist, "#0.00") + " km"
                Else
                    DefInstance.Text5.Text = Format(dist * 1000, "#0.0") + " m"
                End If
        End Select
    End Sub
    ''' <summary>
    ''' WebOK caches a successful check: once it is True, the network is not tested again. Index 0
    ''' opens Google Maps and index 1 opens Geoportail, both for the coordinates in Text1.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command2_0.Click, _Command2_1.Click
        Dim Index As Integer = Array.IndexOf(Command2, eventSender)
        If Not WebOK Then
            ' GetIsNetworkAvailable only reports whether some network interface is up, not whether
            ' a given site can be reached.
            If Not IsConnected() Then
                flash(System.Drawing.ColorTranslator.ToOle(Color.Red), "   Internet non connecté  !    ", 0.5)
                WebOK = False
            Else
                WebOK = True
            End If
        End If
        If WebOK Then
            Select Case Index
                Case 1
                    CarteGeoportail()
                Case 0
                    CarteGoogleMap()
            End Select
        Else
            testWebOK()
        End If
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command3_1.Click, _Command3_0.Click
        Dim Index As Integer = Array.IndexOf(Command3, eventSender)
        Select Case Index
            Case 1
                DecodeGeoportail()
            Case 0
                DecodeGoogleMap()
        End Select
    End Sub
    ''' <summary>
    ''' Item positions are 0-based, so the 1-based counter is shifted by one. Every row is set back
    ''' to black.
    ''' </summary>
    Private Sub RAZ_Couleur()
        Dim i As Integer
        For i = 1 To ListView2.Items.Count
            ListView2.Items(i - 1).ForeColor = Color.Black
        Next i
    End Sub
    ''' <summary>
    ''' Replaces every occurrence of sep1 in chn with sep2, in place through ByRef. For example,
    ''' "a--b--c" with "--" and "/" becomes "a/b--c" on the first pass and "a/b/c" on the second.
    ''' The search then returns 0 and the loop ends.
    ''' </summary>
    Private Sub substitue(ByRef chn As String, ByRef sep1 As String, ByRef sep2 As String)
        Dim chninter As String
        Dim l1 As Integer
        Dim p1 As Integer = 1
        l1 = sep1.Length
        p1 = chn.IndexOf(sep1) + 1 '= 0 si pas trouvé
        Do Until p1 <= 0
            ' The text before the match is kept, and the rest is taken from just past the match.
            ' For "a--b--c" with p1 = 2, that is "a" plus Mid(chn, 4, 4) = "b--c".
            chninter = Mid(chn, 1, p1 - 1)
            chn = chninter & sep2 & Mid(chn, p1 + l1, chn.Length - p1 - l1 + 1)
            p1 = chn.IndexOf(sep1) + 1
        Loop
    End Sub
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command6_0.Click
        Chercher(0)
    End Sub
    ''' <summary>
    ''' Only index 0 copies the two suffix boxes into SuffBot and SuffPOI. Any other button closes
    ''' Frame5 and leaves the suffixes unchanged.
    ''' </summary>
    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command7_1.Click, _Command7_0.Click
        Dim Index As Integer = Array.IndexOf(Command7, eventSender)
        Select Case Index
            Case 0
                SuffBot = Text2(0).Text
                SuffPOI = Text2(1).Text
            Case Else
        End Select
        Frame5.Visible = False
    End Sub
    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        ' The call runs only when ChnCarte is not empty, and the same fixed arguments are passed
        ' every time.
        If ChnCarte <> "" Then Jscript.Creation_html("(45.4419, 1.1419);", " 5", " 12")
    End Sub
    Sub ConvertMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _ConvertMenu_1.Click
        ' Only _ConvertMenu_1 is wired to this handler, and subtracting 1 turns it into case 0.
        Dim Index As Integer = Array.IndexOf(ConvertMenu, eventSender)
        Dim Cliquetxt As String = ""
        Select Case Index - 1
            Case 0
                Cliquetxt = "http://www.poieditor.com/"
                If Not WebOK Then testWebOK()
                If WebOK Then
                    AppelWeb(Cliquetxt)
                Else
                    testWebOK()
                End If
            Case 1
        End Select
    End Sub
    Sub AppelWeb(ByVal QueryAddress As String)
        System.Diagnostics.Process.Start(QueryAddress)
    End Sub
    ''' <summary>
    ''' Init runs before creation_Entetes and Init_2. FicActuel starts as FicDefaut, which
    ''' MnOp_Click stores through IniSauve.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Init()
        LigneActive = 0
        creation_Entetes()
        FicActuel = FicDefaut
        Label4.Text = FicActuel
        Init_2()
    End Sub
    ''' <summary>
    ''' The button's caption serves as its state. While it reads "Changer la date", a click shows
    ''' MonthCalendar1 and hides Frame7 and Frame8. While it reads "date correcte", which a calendar
    ''' click also sets, a click hides the calendar and shows the frames again.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        On Error GoTo Quitter

        Frame7.Visible = Not MonthCalendar1.Visible
        Frame8.Visible = Not MonthCalendar1.Visible
        If Command4.Text = "Changer la date" Then
            MonthCalendar1.Visible = Not MonthCalendar1.Visible
            Frame7.Visible = Not MonthCalendar1.Visible
            Frame8.Visible = Not MonthCalendar1.Visible
            MonthCalendar1.SetDate(Date.Now())
            Command4.BackColor = SystemColors.Control
            If MonthCalendar1.Visible Then
                Command4.BackColor = Color.Lime
                Command1(0).Enabled = True
                Command4.Text = "date correcte"
                Exit Sub
            End If
        End If
        If Command4.Text = "date correcte" Then
            MonthCalendar1.Visible = False
            Command4.Text = "Changer la date"
            Command4.BackColor = SystemColors.Control
        End If
        Frame7.Visible = Not MonthCalendar1.Visible
        Frame8.Visible = Not MonthCalendar1.Visible
Quitter:
    End Sub
    ''' <summary>
    ''' Yes saves to FicActuel and then calls Environment.Exit, which ends the process at once. No
    ''' exits without saving, and Cancel keeps the form open. When mnfic case 13 calls this with its
    ''' own event args, Cancel simply returns.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim reponse As DialogResult

        reponse = MessageBox.Show("Sauvegarder " & FicActuel & " ? ", Application.ProductName, MessageBoxButtons.YesNoCancel)
        If reponse = DialogResult.Yes Then
            ListeSauve(FicActuel)
            Environment.Exit(0)
        End If
        If reponse = DialogResult.No Then Environment.Exit(0)
        If reponse = DialogResult.Cancel Then eventArgs.Cancel = True
    End Sub
    Private Sub Frame6_MouseMove(ByRef Button As Integer, ByRef Shift As Integer, ByRef x As Single, ByRef y As Single)
        ' With the left button held, the frame moves to 1.2 times the pointer offset plus half its
        ' old position. For example, Left 100 and x 20 give 24 + 50 = 74.
        If Button = 1 Then
            Frame6.Left = CInt(x * 1.2 + Frame6.Left / 2)
            Frame6.Top = CInt(y * 1.2 + Frame6.Top / 2)
        End If
    End Sub
    ''' <summary>
    ''' Does nothing to the rows until LigneActive &gt; 0, that is, until a loader has run. The old
    ''' LigneActive row is painted black and the focused row red, then its nine columns are copied
    ''' into Text1(0) to Text1(8). Any error, such as a missing FocusedItem, jumps to Err and the
    ''' rest is skipped.
    ''' </summary>
    Private Sub listview2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView2.Click
        Dim ligne As Integer
        On Error GoTo Err

        ' This shows the row before the click. Label3 is overwritten further down with the new
        ' row, which stays 0 when nothing was selected.
        Label3.Text = "LigneActive " & LigneActive
        Command1(1).Enabled = True
        If LigneActive > 0 Then
            ListView2.Items(LigneActive - 1).ForeColor = Color.Black
            ligne = ListView2.FocusedItem.Index + 1
            LigneActive = ligne
            ListView2.FocusedItem.ForeColor = Color.Red
            ' Only the coordinate columns 0 and 1 pass through CdblStr; the other columns are
            ' copied as text.
            Text1(0).Text = CdblStr(ListView2.Items.Item(ligne - 1).Text)

            Text1(1).Text = CdblStr(ListView2.Items.Item(ligne - 1).SubItems(1).Text)

            Text1(2).Text = ListView2.Items.Item(ligne - 1).SubItems(2).Text
            ' Reading SubItems(3) to (8) needs nine columns, which the loaders give every row.
            Text1(3).Text = ListView2.Items.Item(ligne - 1).SubItems(3).Text
            Text1(4).Text = ListView2.Items.Item(ligne - 1).SubItems(4).Text
            Text1(5).Text = ListView2.Items.Item(ligne - 1).SubItems(5).Text
            Text1(6).Text = ListView2.Items.Item(ligne - 1).SubItems(6).Text
            Text1(7).Text = ListView2.Items.Item(ligne - 1).SubItems(7).Text
            Text1(8).Text = ListView2.Items.Item(ligne - 1).SubItems(8).Text


            ListView2.Focus()
            Label7.Text = " ligne active : " & ligne

        End If
        Label3.Text = " ligne active : " & ligne
Err:
    End Sub

    ''' <summary>
    ''' The header of the sorted column carries "&gt; " for ascending or "&lt; " for descending.
    ''' Clicking "Nom" gives "&gt; Nom", clicking it again gives "&lt; Nom", and clicking it a third
    ''' time gives "&gt; Nom" again. Clicking another column always starts ascending.
    ''' </summary>
    Private Sub listview2_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick
        Dim new_sorting_column As ColumnHeader = ListView2.Columns(e.Column)
        Dim sort_order As SortOrder
        If m_SortingColumn Is Nothing Then
            sort_order = SortOrder.Ascending
        Else
            If new_sorting_column.Equals(m_SortingColumn) Then
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                sort_order = SortOrder.Ascending
            End If
            ' The old header loses its two-character prefix before the new one is added, so no
            ' header ever carries two prefixes.
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2) 'supprime les : "<" ou ">"
        End If
        m_SortingColumn = new_sorting_column
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If
        ListView2.ListViewItemSorter = New ListViewComparer(e.Column, sort_order)
        ListView2.Sort()
    End Sub
    Sub mnfic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnfic_2.Click, _mnfic_3.Click, _mnfic_4.Click, _mnfic_5.Click, _mnfic_6.Click, _mnfic_8.Click, _mnfic_9.Click, _mnfic_12.Click, _mnfic_15.Click
        ' The case number is the index minus 2. Cases 0 to 4 come from mnfic 2 to 6, case 6 from
        ' mnfic(8), case 7 from mnfic(9), case 10 from mnfic(12) and case 13 from mnfic(15). None
        ' of the handled items gives case 5.
        Dim Index As Integer = Array.IndexOf(mnfic, eventSender)
        Dim Cliquetxt As String
        Dim SuffEnCours As String
        Dim Reponse As Object
        On Error GoTo Quitter

        Select Case Index - 2
            Case 0 'mnfic(2) "Ouvrir"
                If LigneActive > 0 Then
                    Reponse = MessageBox.Show("La grille va être effacée. Continuer ?", Application.ProductName, MessageBoxButtons.YesNo)
                    If Reponse = DialogResult.No Then Exit Sub
                End If
                If Option1(0).Checked Then
                    Cliquetxt = SuffBot & ".csv"
                Else
                    Cliquetxt = SuffPOI & ".csv"
                End If

                CMDialog1Open.FilterIndex = 1

                ' With FlagSuffix set, a second filter for names ending in the current suffix is
                ' added and preselected, because FilterIndex counts from 1. For a suffix "X", that
                ' filter is "*X.csv".
                If FlagSuffix Then
                    CMDialog1Open.Filter = "Fichiers CSV |*.csv|fichiers " & Cliquetxt & "|*" & Cliquetxt & "|Tous les fichiers *.* |*.*"
                    CMDialog1Open.FilterIndex = 2
                Else
                    CMDialog1Open.Filter = "Fichiers CSV |*.csv|Tous les fichiers *.* |*.*"
                End If
                CMDialog1Open.InitialDirectory = RepDefaut
                If CMDialog1Open.ShowDialog() <> DialogResult.OK Then Exit Sub
                NomComplet = CMDialog1Open.FileName
                ' The folder is kept in RepDefaut so that the next Open dialog starts there.
                RepDefaut = System.IO.Path.GetDirectoryName(CMDialog1Open.FileName)
                ListeCharge(NomComplet)
                ListView2.Focus()
                ' Calling the click handler fills the Text1 boxes from the focused row, which
                ' works because ListeCharge has just set LigneActive to 1.
                listview2_Click(ListView2, New System.EventArgs())
                Label4.Text = NomComplet
                FicActuel = NomComplet
                mnfic(3).Enabled = True
            Case 1 'savesous mnfic(3) "Enregistrer"
                ListeSauve(FicActuel)
            Case 2 'mnfic(4) "Enregistrer sous"
                Cliquetxt = ""
                If Option1(0).Checked Then
                    SuffEnCours = SuffBot
                Else
                    SuffEnCours = SuffPOI
                End If
                If Option1(0).Checked Then
                    Cliquetxt = SuffBot & ".csv"
                Else
                    Cliquetxt = SuffPOI & ".csv"
                End If
                CMDialog1Save.FilterIndex = 1
                If FlagSuffix Then
                    CMDialog1Save.Filter = "Fichiers CSV |*.csv|fichiers " & Cliquetxt & "|*" & Cliquetxt & "|Tous les fichiers *.* |*.*"
                    CMDialog1Save.FilterIndex = 2
                Else
                    CMDialog1Save.Filter = "Fichiers CSV |*.csv|Tous les fichiers *.* |*.*"
                End If
                If ExisteFile(FicActuel) Then
                    CMDialog1Save.FileName = FicActuel
                Else
                    CMDialog1Save.FileName = ""
                End If
                If CMDialog1Save.ShowDialog() <> DialogResult.OK Then Exit Sub
                ' The chosen name is passed through TxtOte_extension_chemin, and then the current
                ' suffix and ".CSV" are appended. FicActuel follows the new name, so later plain
                ' saves go there.
                NomComplet = TxtOte_extension_chemin(CMDialog1Save.FileName) & SuffEnCours & ".CSV"
                FicActuel = NomComplet
                ListeSauve(NomComplet)
                mnfic(3).Enabled = True
            Case 3 'mnfic(5) "Nouveau"
                Reponse = MsgBox("Nouvelle liste. La iste actuelle sera écrasée. : confirmer ", MsgBoxStyle.OkCancel)
                If Reponse = MsgBoxResult.Cancel Then Exit Sub
                ListView2.Items.Clear()
                LigneActive = 0
                Label7.Text = " "
            ' Appends rows to the grid without confirmation. FicActuel is not changed, so a plain
            ' save writes the combined list to the previous file.
            Case 4 'mnfic(6) "Ajouter"
                Cliquetxt = "Tous les fichiers *.* |*.*"
                CMDialog1Open.Filter = Cliquetxt
                CMDialog1Open.FilterIndex = 1
                If CMDialog1Open.ShowDialog() <> DialogResult.OK Then Exit Sub
                NomComplet = CMDialog1Open.FileName
                ListeConcatene(NomComplet)
            Case 5 'mnfic(8)
                flash(ColorTranslator.ToOle(Color.Red), "non implémenté")
                Exit Sub
            Case 6 'mnfic(9) "décoder pressepapier"
                decode_pressePapier()
            Case 7
            Case 10
            Case 13
                ' Quitting goes through the same save prompt as closing the window.
                Call Form1_FormClosing(Me, New System.Windows.Forms.FormClosingEventArgs(CloseReason.UserClosing, False))
                Exit Sub
        End Select
Quitter:
        ' A failed open or save is told, so that no one believes the list was written.
        If Err.Number <> 0 Then MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Builds the whole file in memory and then writes it in one go. Output mode replaces any
    ''' existing file. Each row becomes nine fields joined by ";" and ends with a CRLF, and
    ''' PrintLine adds one more line end after the last row. Closing number 2 first releases it if
    ''' another routine left it open.
    ''' </summary>
    Sub ListeSauve(ByRef nomfic As String)
        Dim ligneecr As String = ""
        Dim i As Integer = 1
        Dim j As Integer
        FileClose(2)
        For i = 1 To ListView2.Items.Count
            ligneecr = ligneecr & ListView2.Items.Item(i - 1).SubItems(0).Text
            ' Every row has at least nine columns (SubItems 0 to 8), as the loaders pad short
            ' lines. A field containing ";" is split into extra fields on reload.
            For j = 1 To 8
                ligneecr = ligneecr & ";" & ListView2.Items.Item(i - 1).SubItems(j).Text
            Next j
            ligneecr = ligneecr & vbCrLf
        Next

        FileOpen(2, nomfic, OpenMode.Output)
        PrintLine(2, ligneecr)
        FileClose(2)
    End Sub

    ''' <summary>
    ''' Adds a file's rows below the existing grid without clearing it. Lines with fewer than four
    ''' fields are skipped, yet each one still increases LigneActive before it is set back to 1.
    ''' </summary>
    Sub ListeConcatene(ByRef nomfic As String)

        Dim s1() As String
        Dim ligne As String
        Dim Longitemp As Integer
        Dim i As Integer
        On Error GoTo Err

        If ExisteFile(nomfic) Then
            FileClose(2)
            FileOpen(2, nomfic, OpenMode.Input)
            ' This is the same read-before-test loop as ListeCharge. An empty file fails the first
            ' LineInput, and On Error jumps to Err, which closes the file.
            Do
                Longitemp = 0
                ligne = LineInput(2)
                s1 = ligne.Split(";")
                Longitemp = s1.GetUpperBound(0) + 1
                If Longitemp > 3 Then
                    Dim it As ListViewItem = ListView2.Items.Add(s1(0))
                    ' A row gets nine columns at least, the missing fields empty.
                    For i = 1 To Math.Max(Longitemp - 1, 8)
                        it.SubItems.Add(If(i < Longitemp, s1(i), ""))
                    Next
                    it = Nothing
                End If
                LigneActive = LigneActive + 1
            Loop Until EOF(2)
            Command1(1).Enabled = True
            If LigneActive > 0 Then
                LigneActive = 1
            End If
            FileClose(2)
        End If
' The normal path also falls through to this label, so the file is closed on both paths.
Err:
        FileClose(2)
    End Sub
    ''' <summary>
    ''' Clears the grid and refills it from nomfic using the same padding rules as ListeConcatene.
    ''' There is no error trap here, so a read error rises to the caller; mnfic_Click reports it
    ''' through its Quitter block. FicActuel changes only when the file exists, but the window title
    ''' takes nomfic in every case.
    ''' </summary>
    Sub ListeCharge(ByRef nomfic As String)
        Dim s1() As String
        Dim ligne As String
        Dim Longitemp As Integer
        Dim i As Integer
        FileClose(2)
        If ExisteFile(nomfic) Then
            FileOpen(2, nomfic, OpenMode.Input)
            i = 1
            ListView2.Items.Clear()
            LigneActive = 0
            Label7.Text = " "
            Do
                Longitemp = 0
                ligne = LineInput(2)
                s1 = ligne.Split(";")
                Longitemp = s1.GetUpperBound(0) + 1
                If Longitemp > 3 Then
                    Dim it As ListViewItem = ListView2.Items.Add(s1(0))
                    ' A row gets nine columns at least, the missing fields empty.
                    For i = 1 To Math.Max(Longitemp - 1, 8)
                        it.SubItems.Add(If(i < Longitemp, s1(i), ""))
                    Next
                    it = Nothing
                End If
                LigneActive = LigneActive + 1
            Loop While Not EOF(2)
            Command1(1).Enabled = True
            If LigneActive > 0 Then
                LigneActive = 1
            End If
            FileClose(2)
            FicActuel = nomfic
            Label4.Text = "fichier : " & FicActuel
        End If
        FileClose(2)
        Me.Text = nomfic

    End Sub


    Sub MnOp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _MnOp_2.Click, _MnOp_4.Click
        Dim Index As Integer = Array.IndexOf(MnOp, eventSender)

        Select Case Index
            Case 2 '"sauvegarde options"
                ' The current file becomes the default one that Form1_Load opens next time, and
                ' IniSauve stores it.
                FicDefaut = FicActuel
                IniSauve()
            Case 4

        End Select

    End Sub
    Sub MnOpInout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _MnOpInout_1.Click, _MnOpInout_2.Click
    End Sub
    Private Sub MonthCalendar1_DateClick(ByVal DateClicked As Date)
        ' Under Option Strict Off, the date is turned into text in the current culture's short
        ' format. The caption is changed so that the next Command4 click hides the calendar.
        Text1(3).Text = MonthCalendar1.SelectionStart
        Command4.Text = "date correcte"
        Command4.Focus()
    End Sub
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Option1_1.CheckedChanged, _Option1_0.CheckedChanged
        ' The event fires for the button being unchecked as well as the one being checked, so only
        ' the checked one acts. Nothing happens during form setup.
        If eventSender.Checked Then
            If isInitializingComponent Then
                Exit Sub
            End If
            Dim Index As Integer = Array.IndexOf(Option1, eventSender)
            ' FMode takes the button's index. The headers are rebuilt and the date box is reset to
            ' today.
            FMode = Index
            creation_Entetes()
            Text1(3).Text = Date.Today
        End If
    End Sub
    Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Text1_1.Enter, _Text1_0.Enter, _Text1_8.Enter, _Text1_5.Enter, _Text1_4.Enter, _Text1_7.Enter, _Text1_6.Enter, _Text1_2.Enter, _Text1_3.Enter
        Dim Index As Integer = Array.IndexOf(Text1, eventSender)
        Text1(Index).SelectionStart = 0
        Text1(Index).SelectionLength = Len(Text1(Index).Text)
    End Sub
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles _Text1_1.KeyPress, _Text1_0.KeyPress, _Text1_8.KeyPress, _Text1_5.KeyPress, _Text1_4.KeyPress, _Text1_7.KeyPress, _Text1_6.KeyPress, _Text1_2.KeyPress, _Text1_3.KeyPress
        ' The key's code is read and written back unchanged. A code of 0 is marked handled, and
        ' every other key passes through.
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
        eventArgs.KeyChar = Convert.ToChar(KeyAscii)
    End Sub
    Private Sub Text1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _Text1_1.MouseDown, _Text1_0.MouseDown, _Text1_8.MouseDown, _Text1_5.MouseDown, _Text1_4.MouseDown, _Text1_7.MouseDown, _Text1_6.MouseDown, _Text1_2.MouseDown, _Text1_3.MouseDown
        Dim Index As Integer = Array.IndexOf(Text1, eventSender)

        ' A right click moves the highlight from the previous Text_Act box to this one and opens
        ' Frame6 with its text. Text_Act is set before Edite_texte runs, so Command8_Click later
        ' writes back into this box.
        If eventArgs.Button = MouseButtons.Right Then
            Text1(Text_Act).BackColor = Color.White
            Text_Act = Index
            Text1(Index).BackColor = Color.FromArgb(255, 255, 192)
            Frame6.Visible = True
            RedimFrame1(Frame6, "", 478, 158 + 142, 163, 301)
            Text3.Focus()
            Edite_texte(Text1(Index).Text, Index)
        End If

    End Sub
    Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command8_1.Click, _Command8_0.Click
        'edition texte
        Dim Index As Integer = Array.IndexOf(Command8, eventSender)
        ' Index 0 writes the editor's text back into Text1(Text_Act). Index 1 discards the edit.
        ' Both then restore the box's colour and hide Frame6.
        Dim chainetemp As String = ""
        Select Case Index
            Case 0 'restitue
                chainetemp = Text3.Text
                substitue(chainetemp, CR, "\") ' convertit chn avec remplacement FIN DE LIGNE par "\"
                Text1(Text_Act).Text = chainetemp
            Case 1

        End Select
        Text1(Text_Act).Focus()
        Text1(Text_Act).BackColor = Color.White
        Frame6.Visible = False
    End Sub

    ''' <summary>
    ''' With no usable longitude, where Val gives 0, a fixed default view is opened. Otherwise the
    ''' address carries the longitude first and then the latitude, each passed through CvDecUS. If
    ''' the latitude box is empty, the address ends right after the longitude, without the zoom and
    ''' layer part.
    ''' </summary>
    Private Sub CarteGeoportail()
        On Error GoTo Quitter
        Dim Cliquetxt As String
        Dim lat As String
        Dim lon As String
        Dim coeff As String = "0.00000735680779678839"
        Cliquetxt = "http://www.geoportail.gouv.fr/donnee/51/cartes-ign?c="
        If Val(Text1(0).Text) = 0 Then
            Cliquetxt = "http://www.geoportail.gouv.fr/donnee/51/cartes-ign?c=1.2632771507873533,45.83549696862253&z=0.000010728836056182225&l=GEOGRAPHICALGRIDSYSTEMS.MAPS.3D$GEOPORTAIL:OGC:WMTS@aggregate(1)&permalink=yes"
        Else
            lon = CvDecUS(Text1(0).Text)
            Cliquetxt = Cliquetxt & lon
            If Text1(1).Text <> "" Then
                lat = CvDecUS(Text1(1).Text)
                Cliquetxt = Cliquetxt & "," & lat & "&z=" & coeff & "&l=GEOGRAPHICALGRIDSYSTEMS.MAPS.3D$GEOPORTAIL:OGC:WMTS@aggregate%281%29&permalink=yes"
            End If
        End If
        If WebOK Then
            AppelWeb(Cliquetxt)
        Else
            testWebOK()
        End If

Quitter:

    End Sub

    Private Sub CarteGoogleMap()
        On Error GoTo Quitter
        ' The Google query puts the latitude first and the longitude second, which is the reverse
        ' of the Geoportail order, giving q=<lat>%2C<lon>, where %2C is an encoded comma. The
        ' check below is on empty text, not on Val as in CarteGeoportail.
        Dim lat, lon As String
        Dim Cliquetxt As String

        Cliquetxt = "http://maps.google.com/maps?q="
        If Text1(0).Text = "" Then
            Cliquetxt = "https://maps.google.com/maps?q=limoges&hl=fr&ll=45.835497,1.262054&spn=0.327703,0.480652&sll=37.0625,-95.677068&sspn=47.349227,61.523437&hnear=Limoges,+Haute-Vienne,+Limousin,+France&t=m&z=11"
        Else
            If Text1(1).Text <> "" Then
                lat = CvDecUS(Text1(1).Text)
                Cliquetxt = Cliquetxt & lat & "%2C"
            End If
            If Text1(0).Text <> "" Then
                lon = CvDecUS(Text1(0).Text)
                Cliquetxt = Cliquetxt & lon
            End If
        End If

        If WebOK Then
            AppelWeb(Cliquetxt)
        Else
            testWebOK()
        End If

Quitter:
    End Sub
    Private Function IsConnected() As Boolean
        ' Returns True when any network interface is up, even if the internet itself cannot be
        ' reached.
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

    ''' <summary>
    ''' Reports the result of IsConnected in a message box and changes no state.
    ''' </summary>
    Public Sub Tst_Web()
        If IsConnected() Then
            MessageBox.Show("connecté", Application.ProductName)
        Else
            MessageBox.Show("non connecté", Application.ProductName)
        End If
    End Sub
    Public Sub StartProcess(ByVal sFile As String, Optional ByVal sParameters As String = "")

    End Sub
End Class
