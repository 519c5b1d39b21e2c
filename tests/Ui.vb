''' <summary>
''' Runs the program's window, Form1.DefInstance, on one thread with its own message loop, as the
''' program does, and answers the modal boxes it opens.
''' </summary>
Friend Module Ui
    Friend ReadOnly Dossier As String = AppDomain.CurrentDomain.BaseDirectory
    Friend ReadOnly Stations As String = Path.Combine(Dossier, "stations.csv")
    Friend ReadOnly Ini As String = Path.Combine(Dossier, "PoiBase10janv1.ini")
    Friend Window As Form1
    Private Boucle As Threading.Thread

    ''' <summary>Writes the settings file and the default list, then shows the window once.</summary>
    Friend Sub Demarrer()
        If Boucle IsNot Nothing Then Return
        Environment.CurrentDirectory = Dossier
        ' Mono's file dialogs fall back to the Desktop when their remembered folder is gone.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        File.WriteAllText(Stations, "ligne lue puis ôtée par Init_2;0;x;01/01/2020;a;b;c;d;e" & vbCrLf &
                          "1.25;45.83;Limoges;02/03/2021;chêne;bois;Z1;GC;87" & vbCrLf &
                          "2.35;48.85;Paris;10/05/2019;tilleul;parc;Z2;AB;75" & vbCrLf)
        File.WriteAllLines(Ini, {"", "FICDEFAUT =" & Stations,
            "ENTETESMYCO =Lon;Lat;Lieu;Date;Espèces;Ecologie;Zone;R/Dét;Dep", "MODE =1", "SUFFIXE=True"})
        Dim pret As New Threading.ManualResetEvent(False)
        Boucle = New Threading.Thread(Sub()
                                          Window = Form1.DefInstance
                                          Window.Show()
                                          pret.Set()
                                          Application.Run()
                                      End Sub)
        Boucle.IsBackground = True
        Boucle.SetApartmentState(Threading.ApartmentState.STA)
        Boucle.Start()
        pret.WaitOne()
    End Sub

    ''' <summary>Runs the action on the window's thread.</summary>
    Friend Sub Agir(action As Action)
        Demarrer()
        Window.Invoke(action)
    End Sub

    ''' <summary>
    ''' Runs the action on the window's thread and answers the modal boxes it opens, in turn: the
    ''' message boxes with the DialogResults given, the file dialogs with the names given (and OK), or
    ''' with the next DialogResult once the names are used up.
    ''' Returns the texts of the message boxes.
    ''' </summary>
    Friend Function Repondre(action As Action, ParamArray reponses() As Object) As List(Of String)
        Dim textes As New List(Of String)
        Dim boutons As New Queue(Of DialogResult)(reponses.OfType(Of DialogResult))
        Dim noms As New Queue(Of String)(reponses.OfType(Of String))
        Agir(Sub()
                 Dim minuterie As New Timer With {.Interval = 100}
                 AddHandler minuterie.Tick,
                     Sub()
                         Dim boite = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                         If boite Is Nothing Then Return
                         Dim texte = boite.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                         If texte Is Nothing AndAlso noms.Count > 0 Then
                             boite.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = noms.Dequeue()
                             boite.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                         ElseIf boutons.Count > 0 Then
                             If texte IsNot Nothing Then textes.Add(CStr(texte.GetValue(boite)))
                             boite.DialogResult = boutons.Dequeue()
                         End If
                     End Sub
                 minuterie.Start()
                 Try
                     action()
                 Finally
                     minuterie.Dispose()
                 End Try
             End Sub)
        Return textes
    End Function

    ''' <summary>Raises a control's event through its protected On... method, as a mouse would.</summary>
    Friend Sub Declencher(controle As Control, methode As String, args As EventArgs)
        controle.GetType().GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(controle, {args})
    End Sub

    ''' <summary>Fills the grid in the file's order, as a load does before any sort.</summary>
    Friend Sub Grille(ParamArray lignes() As String)
        Window.ListView2.ListViewItemSorter = Nothing
        Dim fichier = Path.Combine(Dossier, "grille.csv")
        File.WriteAllLines(fichier, lignes)
        Window.ListeCharge(fichier)
    End Sub

    ''' <summary>Types the texts into the boxes, from the first on.</summary>
    Friend Sub Remplir(ParamArray textes() As String)
        For i = 0 To textes.Length - 1
            Window.Text1(i).Text = textes(i)
        Next
    End Sub

    ''' <summary>The fields of a grid row, joined with ';'.</summary>
    Friend Function Rangee(ligne As ListViewItem) As String
        Return String.Join(";", ligne.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))
    End Function

    ''' <summary>The nine boxes, joined with ';'.</summary>
    Friend Function Boites() As String
        Return String.Join(";", Window.Text1.Select(Function(t) t.Text))
    End Function
End Module
