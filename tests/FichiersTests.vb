''' <summary>Start and the Fichiers and Options menus (J1 to J10).</summary>
Public Class FichiersTests
    ''' <summary>
    ''' A scratch list in the test folder, overwritten by several tests before use.
    ''' </summary>
    Private ReadOnly Fichier As String = Path.Combine(Ui.Dossier, "liste.csv")

    ''' <summary>
    ''' Builds and shows a second Form1 inside Repondre, so every message box raised during startup
    ''' is answered OK and its text collected. Returns the window together with those texts.
    ''' </summary>
    Private Function Lancer() As (Fenetre As Form1, Textes As List(Of String))
        Dim fenetre As Form1 = Nothing
        Dim textes = Ui.Repondre(Sub()
                                     fenetre = New Form1()
                                     fenetre.Show()
                                 End Sub, DialogResult.OK)
        Return (fenetre, textes)
    End Function

    <Fact>
    Public Sub J1_Demarrage_lit_les_parametres_ou_les_ecrit_au_premier_lancement()
        ' The settings file written by Demarrer is saved in lu and put back at the end. With it
        ' present, startup selects Option1(1), checks Avec, dates today and loads the default list
        ' minus its first line, all without a message. After deletion, exactly one " création de "
        ' box appears and a new file names mesStations.csv as default.
        Ui.Demarrer()
        Dim lu = File.ReadAllText(Ini)
        Dim lance = Lancer()
        Ui.Agir(Sub()
                    Assert.True(lance.Fenetre.Option1(1).Checked)
                    Assert.True(lance.Fenetre.AvecToolStripMenuItem.Checked)
                    Assert.Equal(CStr(Today), lance.Fenetre.Text1(3).Text)
                    Assert.Equal({"1.25", "2.35"}, lance.Fenetre.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                    lance.Fenetre.Dispose()
                End Sub)
        Assert.Empty(lance.Textes)
        File.Delete(Ini)
        lance = Lancer()
        Ui.Agir(Sub() lance.Fenetre.Dispose())
        Assert.StartsWith(" création de ", lance.Textes.Single())
        Assert.Contains("FICDEFAUT =mesStations.csv", File.ReadAllText(Ini))
        File.WriteAllText(Ini, lu)
    End Sub

    <Fact>
    Public Sub J2_Charger_prend_les_lignes_de_quatre_champs_et_remplit_les_boites()
        ' Of the three lines, the one with three fields is skipped, so two rows load. The grid
        ' keeps "2,5" as written. The boxes take the first row, and the save item becomes enabled.
        File.WriteAllText(Fichier, "1.5;46.5;Guéret;01/06/2022;a;b;c;d;23" & vbCrLf & "court;2;3" & vbCrLf & "2,5;47;Tours;02/06/2022" & vbCrLf)
        Ui.Repondre(Sub() Ui.Window.mnfic(2).PerformClick(), DialogResult.Yes, Fichier)
        Ui.Agir(Sub()
                    Assert.Equal(2, Ui.Window.ListView2.Items.Count)
                    Assert.Equal("2,5", Ui.Window.ListView2.Items(1).Text)
                    Assert.Equal("1.5;46.5;Guéret;01/06/2022;a;b;c;d;23", Ui.Boites())
                    Assert.True(Ui.Window.mnfic(3).Enabled)
                End Sub)
        Ui.Agir(Sub() Ui.Window.ListView2.Items(1).Text = "3,5")
        ' The message box is answered Yes and the open dialog is cancelled. The edited "3,5" must
        ' survive, and FicActuel must still name the file loaded before.
        Ui.Repondre(Sub() Ui.Window.mnfic(2).PerformClick(), DialogResult.Yes, DialogResult.Cancel)
        Ui.Agir(Sub() Assert.Equal("3,5", Ui.Window.ListView2.Items(1).Text))
        Assert.Equal(Fichier, FicActuel)
    End Sub

    <Fact>
    Public Sub J3_Sauver_ecrit_neuf_champs_par_ligne_dans_le_fichier_courant()
        ' Rows with four fields are padded to nine empty-filled fields on saving. The final ""
        ' shows the file ends with an empty line.
        Ui.Agir(Sub()
                    Ui.Grille("1;2;3;4;5;6;7;8;9", "a;b;c;d;e;f;g;h;i", "w;x;y;z")
                    Ui.Window.ListView2.Items(1).SubItems(2).Text = "C"
                    Ui.Window.mnfic(3).Enabled = True
                    Ui.Window.mnfic(3).PerformClick()
                End Sub)
        Assert.Equal({"1;2;3;4;5;6;7;8;9", "a;b;C;d;e;f;g;h;i", "w;x;y;z;;;;;", ""}, File.ReadAllLines(FicActuel))
        Dim courant = FicActuel
        ' FicActuel points to a missing folder, so saving fails. Exactly one message must be
        ' shown, and the previous name is restored afterwards.
        FicActuel = Path.Combine(Ui.Dossier, "absent", "liste.csv")
        Dim textes = Ui.Repondre(Sub() Ui.Window.mnfic(3).PerformClick(), DialogResult.OK)
        FicActuel = courant
        Assert.Single(textes)
    End Sub

    <Fact>
    Public Sub J4_Sauver_sous_remplace_l_extension_par_le_suffixe_du_mode()
        ' In Option1(0) mode, Save As given sortie.txt writes "sortie" plus SuffBot plus ".CSV"
        ' and makes that the current file.
        Ui.Demarrer()
        Dim sortie = Path.Combine(Ui.Dossier, "sortie" & SuffBot & ".CSV")
        File.Delete(sortie)
        Ui.Agir(Sub()
                    Ui.Grille("1;2;3;4;5;6;7;8;9")
                    Ui.Window.Option1(0).Checked = True
                End Sub)
        Ui.Repondre(Sub() Ui.Window.mnfic(4).PerformClick(), Path.Combine(Ui.Dossier, "sortie.txt"))
        Assert.Equal("1;2;3;4;5;6;7;8;9", File.ReadAllLines(sortie)(0))
        Assert.Equal(sortie, FicActuel)
    End Sub

    <Fact>
    Public Sub J5_Nouvelle_liste_vide_la_grille_apres_OK_seulement()
        Ui.Agir(Sub() Ui.Grille("1;2;3;4;5;6;7;8;9"))
        Ui.Repondre(Sub() Ui.Window.mnfic(5).PerformClick(), DialogResult.Cancel)
        Ui.Agir(Sub() Assert.Equal(1, Ui.Window.ListView2.Items.Count))
        Ui.Repondre(Sub() Ui.Window.mnfic(5).PerformClick(), DialogResult.OK)
        Ui.Agir(Sub() Assert.Equal(0, Ui.Window.ListView2.Items.Count))
    End Sub

    <Fact>
    Public Sub J6_Concatener_ajoute_les_lignes_d_un_autre_fichier()
        ' The four-field line is accepted here too, and the new rows follow the existing one in
        ' file order: 1, 5, x.
        File.WriteAllText(Fichier, "5;6;7;8;9;10;11;12;13" & vbCrLf & "x;y;z;t" & vbCrLf)
        Ui.Agir(Sub() Ui.Grille("1;2;3;4;5;6;7;8;9"))
        Ui.Repondre(Sub() Ui.Window.mnfic(6).PerformClick(), Fichier)
        Ui.Agir(Sub() Assert.Equal({"1", "5", "x"}, Ui.Window.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
    End Sub

    <Fact>
    Public Sub J7_Import_presse_papier_decode_les_POI_et_le_siecle_de_la_date()
        Ui.Agir(Sub()
                    Ui.Grille("1;2;3;4;5;6;7;8;9")
                    ' Clipboard lines end with vbCr. The line without a comma is skipped, and
                    ' spaces around numbers are trimmed. Two-digit years take their century from
                    ' the value: 13 gives 2013, 99 gives 1999. Imported rows carry ten fields.
                    My.Computer.Clipboard.SetText("1.2,45.8,""P1(05.03.13 14:20 A)""" & vbCr & "sans virgule" & vbCr & " 2.3 ,46.1,""P2(31.12.99 08:05 B)""" & vbCr)
                    Ui.Window.mnfic(8).PerformClick()
                    Dim lignes = Ui.Window.ListView2.Items.Cast(Of ListViewItem).Select(AddressOf Ui.Rangee).ToList()
                    Assert.Equal({"1;2;3;4;5;6;7;8;9", "1.2;45.8;P1;05/03/2013;14:20;A;;;;", "2.3;46.1;P2;31/12/1999;08:05;B;;;;"}, lignes)
                End Sub)
    End Sub

    <Fact>
    Public Sub J8_Quitter_demande_de_sauver_et_Annuler_garde_la_fenetre()
        ' Both the Quitter item and closing the window ask "Sauvegarder ...". Cancel on each keeps
        ' the window visible.
        Dim textes = Ui.Repondre(Sub() Ui.Window.mnfic(15).PerformClick(), DialogResult.Cancel)
        textes.AddRange(Ui.Repondre(Sub() Ui.Window.Close(), DialogResult.Cancel))
        Assert.Equal(2, textes.Count)
        Assert.All(textes, Sub(t) Assert.StartsWith("Sauvegarder ", t))
        Ui.Agir(Sub() Assert.True(Ui.Window.Visible))
    End Sub

    <Fact>
    Public Sub J9_Sauver_parametres_fait_du_fichier_courant_le_fichier_par_defaut()
        Ui.Demarrer()
        Dim lu = File.ReadAllText(Ini)
        Ui.Agir(Sub()
                    Ui.Grille("1;2;3;4;5;6;7;8;9")
                    ' Ui.Grille loaded grille.csv, so it becomes FICDEFAUT. The settings file is
                    ' restored before asserting, so a failure cannot leave it changed.
                    Ui.Window.MnOp(2).PerformClick()
                End Sub)
        Dim ecrit = File.ReadAllLines(Ini)
        File.WriteAllText(Ini, lu)
        Assert.Contains("FICDEFAUT =" & Path.Combine(Ui.Dossier, "grille.csv"), ecrit)
    End Sub

    <Fact>
    Public Sub J10_Suffixe_Avec_ajoute_le_filtre_du_mode_aux_dialogues()
        File.WriteAllText(Fichier, "1;2;3;4;5;6;7;8;9" & vbCrLf)
        Ui.Agir(Sub()
                    ' Sans and Avec exclude each other. With Avec and Option1(0), the open
                    ' dialog's filter gains "*" plus SuffBot plus ".csv", and FilterIndex 2
                    ' selects that entry.
                    Ui.Window.SansToolStripMenuItem.PerformClick()
                    Assert.False(Ui.Window.AvecToolStripMenuItem.Checked)
                    Ui.Window.AvecToolStripMenuItem.PerformClick()
                    Assert.True(Ui.Window.AvecToolStripMenuItem.Checked)
                    Assert.False(Ui.Window.SansToolStripMenuItem.Checked)
                    Ui.Window.Option1(0).Checked = True
                End Sub)
        Ui.Repondre(Sub() Ui.Window.mnfic(2).PerformClick(), DialogResult.Yes, Fichier)
        Ui.Agir(Sub()
                    Assert.Contains("|*" & SuffBot & ".csv|", Ui.Window.CMDialog1Open.Filter)
                    Assert.Equal(2, Ui.Window.CMDialog1Open.FilterIndex)
                End Sub)
    End Sub
End Class
