''' <summary>The main window and the Outils and A propos menus (J12, J14 to J21, J27, J28, J30 to J33).</summary>
Public Class FenetreTests
    ''' <summary>
    ''' Returns the third field of each grid row in display order, so an order can be checked by one
    ''' distinct value per row.
    ''' </summary>
    Private Shared Function Lignes() As String()
        Return Ui.Window.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray()
    End Function

    ''' <summary>
    ''' The first Repondre answers the confirmation box with Cancel, so the single row must survive;
    ''' the second answers OK and empties the grid. Only the second call's box texts are kept, and
    ''' there must be exactly one, including its trailing space.
    ''' </summary>
    <Fact>
    Public Sub J12_Effacer_la_grille_apres_OK_seulement()
        Ui.Agir(Sub() Ui.Grille("1;2;3;4;5;6;7;8;9"))
        Ui.Repondre(Sub() Ui.Window.EffacerLaGrilleToolStripMenuItem.PerformClick(), DialogResult.Cancel)
        Ui.Agir(Sub() Assert.Equal(1, Ui.Window.ListView2.Items.Count))
        Dim textes = Ui.Repondre(Sub() Ui.Window.EffacerLaGrilleToolStripMenuItem.PerformClick(), DialogResult.OK)
        Ui.Agir(Sub() Assert.Equal(0, Ui.Window.ListView2.Items.Count))
        Assert.Equal("la grille va être effacée : confirmer ", textes.Single())
    End Sub

    ''' <summary>
    ''' The expected text is three parts joined with vbCr. Its version part is read from Form1's own
    ''' assembly, so the check follows whatever version the build stamps.
    ''' </summary>
    <Fact>
    Public Sub J14_A_propos_donne_auteur_date_et_version()
        Dim textes = Ui.Repondre(Sub() Ui.Window.AProposToolStripMenuItem.PerformClick(), DialogResult.OK)
        Assert.Equal("G. Calvoto " & vbCr & "dec 2012" & vbCr & "V. " & GetType(Form1).Assembly.GetName().Version.ToString(), textes.Single())
    End Sub

    <Fact>
    Public Sub J15_Bota_POI_change_les_entetes_et_remet_la_date_du_jour()
        ' Option1(0) is clicked first so that the click on Option1(1) really changes the mode. The
        ' date set to another value must come back as today's date. The column headers and the
        ' Label2 captions must follow ChnEntetePOI. Clicking Option1(0) again must restore the
        ' ChnEnteteMyco captions.
        Ui.Agir(Sub()
                    Ui.Window.Option1(0).PerformClick()
                    Ui.Window.Text1(3).Text = "01/01/2000"
                    Ui.Window.Option1(1).PerformClick()
                    Assert.Equal(ChnEntetePOI.Split(";"c), Ui.Window.ListView2.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                    Assert.Equal(ChnEntetePOI.Split(";"c)(5), Ui.Window.Label2(5).Text)
                    Assert.Equal(CStr(Today), Ui.Window.Text1(3).Text)
                    Ui.Window.Option1(0).PerformClick()
                    Assert.Equal(ChnEnteteMyco.Split(";"c)(4), Ui.Window.Label2(4).Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub J16_Cliquer_une_ligne_la_rend_active_et_remplit_les_boites()
        ' ListView has no PerformClick, so the row is made the focused item and OnClick is raised
        ' through Declencher. The boxes show "2,5" as "2.5" and "47" as "47.0", the same rules
        ' CdblStr follows in ReglesTests. Only the active row turns red.
        Ui.Agir(Sub()
                    Ui.Grille("1;2;3;4;5;6;7;8;9", "2,5;47;Tours;d;e;f;g;h;i")
                    Ui.Window.ListView2.FocusedItem = Ui.Window.ListView2.Items(1)
                    Ui.Declencher(Ui.Window.ListView2, "OnClick", EventArgs.Empty)
                    Assert.Equal("2.5;47.0;Tours;d;e;f;g;h;i", Ui.Boites())
                    Assert.Equal(Color.Red, Ui.Window.ListView2.Items(1).ForeColor)
                    Assert.Equal(Color.Black, Ui.Window.ListView2.Items(0).ForeColor)
                End Sub)
    End Sub

    <Fact>
    Public Sub J17_Cliquer_un_entete_trie_en_montant_puis_en_descendant()
        ' The first column holds 10, 9 and -1.5, so a numeric ascending sort gives a, c, b,
        ' whereas text order would put "10" before "9". The header gains "> " when ascending and
        ' "< " when descending. Clicking column 2 strips that prefix from column 0 and sorts by
        ' the names.
        Ui.Agir(Sub()
                    Ui.Grille("10;0;b;0", "9;0;c;0", "-1.5;0;a;0")
                    Dim entete = Ui.Window.ListView2.Columns(0).Text
                    Ui.Declencher(Ui.Window.ListView2, "OnColumnClick", New ColumnClickEventArgs(0))
                    Assert.Equal({"a", "c", "b"}, Lignes())
                    Assert.Equal("> " & entete, Ui.Window.ListView2.Columns(0).Text)
                    Ui.Declencher(Ui.Window.ListView2, "OnColumnClick", New ColumnClickEventArgs(0))
                    Assert.Equal({"b", "c", "a"}, Lignes())
                    Assert.Equal("< " & entete, Ui.Window.ListView2.Columns(0).Text)
                    Ui.Declencher(Ui.Window.ListView2, "OnColumnClick", New ColumnClickEventArgs(2))
                    Assert.Equal(entete, Ui.Window.ListView2.Columns(0).Text)
                    Assert.Equal({"a", "b", "c"}, Lignes())
                End Sub)
    End Sub

    <Fact>
    Public Sub J18_a_J21_effacer_valider_modifier_et_supprimer_une_ligne()
        ' Command1(0) clears the nine boxes. Command1(2) appends the boxes as a third row, and
        ' that row is the one Command1(1) then rewrites with N2. Command1(3) deletes the row made
        ' active by the click, here "b", leaving a and N2.
        Ui.Agir(Sub()
                    Ui.Grille("1;2;a;4;5;6;7;8;9", "1;2;b;4;5;6;7;8;9")
                    Ui.Window.Command1(0).PerformClick()
                    Assert.Equal(";;;;;;;;", Ui.Boites())
                    For i = 0 To 8
                        Ui.Window.Text1(i).Text = "n" & i
                    Next
                    Ui.Window.Command1(2).PerformClick()
                    Assert.Equal({"a", "b", "n2"}, Lignes())
                    Ui.Window.Text1(2).Text = "N2"
                    Ui.Window.Command1(1).PerformClick()
                    Assert.Equal("n0;n1;N2;n3;n4;n5;n6;n7;n8", Ui.Rangee(Ui.Window.ListView2.Items(2)))
                    Ui.Window.ListView2.FocusedItem = Ui.Window.ListView2.Items(1)
                    Ui.Declencher(Ui.Window.ListView2, "OnClick", EventArgs.Empty)
                    Ui.Window.Command1(3).PerformClick()
                    Assert.Equal({"a", "N2"}, Lignes())
                End Sub)
    End Sub

    <Fact>
    Public Sub J27_Changer_la_date_montre_le_calendrier_qui_remplit_la_date()
        Ui.Agir(Sub()
                    Ui.Window.Command4.PerformClick()
                    Assert.True(Ui.Window.MonthCalendar1.Visible)
                    Ui.Window.MonthCalendar1.SetDate(New Date(2024, 5, 17))
                    Assert.Equal(CStr(New Date(2024, 5, 17)), Ui.Window.Text1(3).Text)
                    Assert.Equal("date correcte", Ui.Window.Command4.Text)
                    Ui.Window.Command4.PerformClick()
                    Assert.False(Ui.Window.MonthCalendar1.Visible)
                    Assert.Equal("Changer la date", Ui.Window.Command4.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub J28_Distance_a_la_reference_en_km_ou_en_m_et_ses_messages()
        ' cliquer types longitude then latitude into the first two boxes and presses Command10(0)
        ' to set the origin or Command10(1) to measure from it. RefLat = 0 counts as no origin, so
        ' the first measure asks for one. An empty longitude gives a different message at each
        ' end.
        Ui.Agir(Sub()
                    Dim cliquer = Sub(bouton As Integer, lon As String, lat As String)
                                      Ui.Remplir(lon, lat)
                                      Ui.Window.Command10(bouton).PerformClick()
                                  End Sub
                    RefLat = 0
                    cliquer(1, "2.35", "48.85")
                    Assert.Equal("Redéfinir l'origine", Ui.Window.LblflashX.Text)
                    cliquer(0, "", "48.85")
                    Assert.Equal("cordonnées non définies", Ui.Window.LblflashX.Text)
                    cliquer(0, "2.35", "48.85")
                    cliquer(1, "", "47.21")
                    Assert.Equal("extremité non définie", Ui.Window.LblflashX.Text)
                    cliquer(1, "-1.55", "47.21")
                    ' Format is used for the expectations so the decimal separator follows the
                    ' current culture, as the program's output does. Above a kilometre the result
                    ' has two decimals and " km". Below it, for example 0.004° of latitude ≈ 444.8
                    ' m, the result has one decimal and " m".
                    Assert.Equal(Format(343.24, "#0.00") & " km", Ui.Window.Text5.Text)
                    cliquer(1, "2.35", "48.854")
                    Assert.Equal(Format(444.8, "#0.0") & " m", Ui.Window.Text5.Text)
                    cliquer(0, "0", "45")
                    cliquer(1, "5", "-45")
                    Assert.Equal(Format(9982.1, "#0.00") & " km", Ui.Window.Text5.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub J30_J31_Chercher_colore_les_lignes_et_Extraire_les_ecrit()
        ' The extract file is deleted first so the final read can only see what Button4 wrote
        ' during this run.
        Dim extrait = Path.Combine(Ui.Dossier, "Extrait_Poibase.csv")
        File.Delete(extrait)
        Ui.Agir(Sub()
                    Ui.Grille("1;2;Chêne vert;4;5;6;7;8;9", "1;2;hêtre;4;5;6;7;8;9")
                    ' The search button is looked up by its control name and searched among nested
                    ' controls.
                    Dim chercher = CType(Ui.Window.Controls.Find("_Command6_0", True).Single(), Button)
                    Ui.Window.Text4.Text = "chê"
                    Ui.Window.Check1.Checked = False
                    ' With Check1 unchecked, "chê" leaves "Chêne vert", whose C is upper case,
                    ' black. Only with Check1 checked does that row turn Lime. "hêtre" never
                    ' matches.
                    chercher.PerformClick()
                    Assert.Equal(Color.Black, Ui.Window.ListView2.Items(0).ForeColor)
                    Ui.Window.Check1.Checked = True
                    chercher.PerformClick()
                    Assert.Equal(Color.Lime, Ui.Window.ListView2.Items(0).ForeColor)
                    Assert.Equal(Color.Black, Ui.Window.ListView2.Items(1).ForeColor)
                    Ui.Window.Button4.PerformClick()
                    Assert.Equal("Sélection sauvée sous 'Extrait_Poibase.csv'", Ui.Window.LblflashX.Text)
                    Ui.Window.Text4.Text = "ch"
                    ' Changing the search text resets the colouring to black. The extract is read
                    ' after Agir returns, so it reflects only the Lime row saved by Button4.
                    Assert.Equal(Color.Black, Ui.Window.ListView2.Items(0).ForeColor)
                End Sub)
        Assert.Equal("1;2;Chêne vert;4;5;6;7;8;9", File.ReadAllLines(extrait)(0))
    End Sub

    <Fact>
    Public Sub J33_Clic_droit_edite_une_boite_sur_plusieurs_lignes()
        ' A right click on a box opens Frame6 with the text split at each backslash into lines of
        ' Text3. Command8(0) joins the lines back with backslashes and hides the frame.
        ' Command8(1) hides it and leaves the box as it was.
        Ui.Agir(Sub()
                    Ui.Window.Text1(2).Text = "ligne1\ligne2"
                    Ui.Declencher(Ui.Window.Text1(2), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                    Assert.True(Ui.Window.Frame6.Visible)
                    Assert.Equal({"ligne1", "ligne2"}, Ui.Window.Text3.Lines)
                    Ui.Window.Text3.AppendText(Environment.NewLine & "ligne3")
                    Ui.Window.Command8(0).PerformClick()
                    Assert.False(Ui.Window.Frame6.Visible)
                    Assert.Equal("ligne1\ligne2\ligne3", Ui.Window.Text1(2).Text)
                    Ui.Declencher(Ui.Window.Text1(2), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                    Ui.Window.Text3.Text = "autre"
                    Ui.Window.Command8(1).PerformClick()
                    Assert.False(Ui.Window.Frame6.Visible)
                    Assert.Equal("ligne1\ligne2\ligne3", Ui.Window.Text1(2).Text)
                End Sub)
    End Sub
End Class
