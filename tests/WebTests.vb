''' <summary>
''' Starts the stand-in of the map and update servers (stubs/WebStandIn) on a free port and points
''' the web proxy at it.
''' </summary>
Public Class ServeurWeb
    Implements IDisposable
    ''' <summary>
    ''' Root folder handed to the local web server process; the update test writes its .maj file
    ''' beneath it.
    ''' </summary>
    Friend ReadOnly Racine As String = Path.Combine(Ui.Dossier, "web")
    Private ReadOnly Serveur As Process

    Public Sub New()
        ' Binding to port 0 lets the OS choose a free loopback port, which is read back and
        ' released so the server process can bind it.
        Dim libre As New Sockets.TcpListener(IPAddress.Loopback, 0)
        libre.Start()
        Dim port = CType(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        ' The folder tree exists before the server starts, so the update test can write
        ' Poi_Base.exe.maj there directly.
        Directory.CreateDirectory(Path.Combine(Racine, "updates.example", "DOC_SML", "POI_base"))
        Serveur = Process.Start(New ProcessStartInfo("mono", $"WebStandIn.exe {port} ""{Racine}""") With {.UseShellExecute = False, .WorkingDirectory = Ui.Dossier})
        ' Every WebRequest the application makes now goes through the local server, which answers
        ' the map and update look-ups.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
        ' Tries up to 100 connections, 100 ms apart (about 10 s), so tests wait until the server
        ' accepts connections.
        For essai = 1 To 100
            Try
                Using client As New Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the class fixture once, after all tests in WebTests have run.
        Serveur.Kill()
    End Sub
End Class

''' <summary>The look-ups on the map services and the update check (J13, J22, J23, J25, J26).</summary>
Public Class WebTests
    Implements IClassFixture(Of ServeurWeb)
    Private ReadOnly Web As ServeurWeb

    Public Sub New(web As ServeurWeb)
        Me.Web = web
    End Sub

    <Fact>
    Public Sub J25_Chercher_Lieudit_donne_le_lieu_aux_coordonnees()
        Ui.Agir(Sub()
                    ' Longitude is left empty first, so the button must show the flash message and
                    ' leave the place field unchanged.
                    Ui.Remplir("", "45.8", "avant")
                    Ui.Window.Button2.PerformClick()
                    Assert.Equal("Coordonnées non définies", Ui.Window.LblflashX.Text)
                    Assert.Equal("avant", Ui.Window.Text1(2).Text)
                    ' With longitude 1.2 and latitude 45.8 set, the reverse look-up fills the
                    ' place field.
                    Ui.Window.Text1(0).Text = "1.2"
                    Ui.Window.Button2.PerformClick()
                    Assert.Equal("Limoges, France", Ui.Window.Text1(2).Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub J26_Altitude_s_ajoute_au_lieudit()
        Ui.Agir(Sub()
                    Ui.Remplir("1.87", "46.17", "Guéret")
                    Ui.Window.Button6.PerformClick()
                    ' Format uses the current culture, so the expected decimal separator matches
                    ' the application's own output.
                    Assert.Equal("Guéret " & Format(440, "#0.00") & " m", Ui.Window.Text1(2).Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub J22_J23_Import_GoogleMap_et_Geoportail_lisent_le_lien_du_presse_papier()
        Ui.Agir(Sub()
                    ' Puts the link on the clipboard, clicks import button 0 or 1, and joins the
                    ' first three fields as "longitude;latitude;place".
                    Dim importer = Function(lien As String, bouton As Integer)
                                       My.Computer.Clipboard.SetText(lien)
                                       Ui.Window.Command3(bouton).PerformClick()
                                       Return String.Join(";", Ui.Window.Text1.Take(3).Select(Function(t) t.Text))
                                   End Function
                    ' The link gives ll=48.8566,2.3522 (latitude first), but the fields come back
                    ' with longitude first.
                    Assert.Equal("2.3522;48.8566;Paris, France", importer("https://maps.google.com/maps?q=paris&ll=48.8566,2.3522&spn=0.1,0.2&t=m", 0))
                    Assert.Equal("-1.5536;47.2184;Nantes, France", importer("https://www.geoportail.gouv.fr/carte?c=-1.5536,47.2184&z=12&l0=ORTHOIMAGERY", 1))
                End Sub)
    End Sub

    <Fact>
    Public Sub J13_Mise_a_jour_compare_la_date_du_serveur_a_celle_de_l_exe()
        Dim maj = Path.Combine(Web.Racine, "updates.example", "DOC_SML", "POI_base", "Poi_Base.exe.maj")
        Dim exe = File.GetLastWriteTime(Path.Combine(Ui.Dossier, "Poi_Base.exe"))
        ' A server date one day after the exe's write time must offer the update; answering No
        ' means nothing is downloaded.
        File.WriteAllText(maj, exe.AddDays(1).ToString("dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture) & vbCrLf)
        Dim textes = Ui.Repondre(Sub() Ui.Window.MiseÀJourToolStripMenuItem.PerformClick(), DialogResult.No)
        ' A date one day earlier must report the version as current; messages from both clicks are
        ' collected in order.
        File.WriteAllText(maj, exe.AddDays(-1).ToString("dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture) & vbCrLf)
        textes.AddRange(Ui.Repondre(Sub() Ui.Window.MiseÀJourToolStripMenuItem.PerformClick(), DialogResult.OK))
        Assert.Equal({"Une version plus récente est disponible : souhaitez vous télécharger la mise à jour ?", "Votre version est à jour"}, textes)
    End Sub
End Class
