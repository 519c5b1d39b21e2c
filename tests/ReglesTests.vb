''' <summary>The rules the jobs rest on: number and name conversions, distance, sort order, settings.</summary>
Public Class ReglesTests
    ''' <summary>
    ''' Builds a point from degrees through dtR, the form DistGeodes receives.
    ''' </summary>
    Private Shared Function Point(lat As Double, lon As Double) As Pt_GEOGRAPHIQUE
        Return New Pt_GEOGRAPHIQUE With {.Lat = dtR(lat), .Lon = dtR(lon)}
    End Function

    <Fact>
    Public Sub Conversions_des_nombres_et_des_noms_de_fichier()
        ' A comma is read as the decimal point, and reading stops at the second separator, so
        ' "1,234,5" gives 1.234. Non-numeric text gives 0. CdblStr writes a point and at least one
        ' decimal. Only the last extension is removed, and a name without a dot throws.
        Assert.Equal(12.5, CvDec("12,5"))
        Assert.Equal(1.234, CvDec("1,234,5"))
        Assert.Equal(0.0, CvDec("abc"))
        Assert.Equal("12.5", CdblStr("12,5"))
        Assert.Equal("3.25", CdblStr("3.25"))
        Assert.Equal("7.0", CdblStr("7"))
        Assert.Equal("/d/f.a", TxtOte_extension_chemin("/d/f.a.txt"))
        Assert.ThrowsAny(Of Exception)(Function() TxtOte_extension_chemin("sans_point"))
    End Sub

    <Fact>
    Public Sub DistGeodes_suit_l_ellipsoide_WGS84()
        ' Flinders Peak to Buninyong, the classic check of Vincenty's formulae: 54 972.271 m.
        Dim p1 = Point(-37.95103342, 144.42486789), p2 = Point(-37.65282114, 143.92649553)
        ' The expected 54.972271 km is compared to three decimals. On the equator one degree of
        ' longitude is 2π × 6378137 m / 360 ≈ 111.319 km.
        Assert.Equal(54.972271, DistGeodes(p1, p2), 3)
        Assert.Equal(0.0, DistGeodes(p1, p1))
        Assert.Equal(111.319, DistGeodes(Point(0, 0), Point(0, 1)), 3)
    End Sub

    <Fact>
    Public Sub ListViewComparer_compare_nombres_dates_puis_texte()
        Dim ligne = Function(texte As String) New ListViewItem({"", texte})
        Dim monte As New ListViewComparer(1, SortOrder.Ascending), descend As New ListViewComparer(1, SortOrder.Descending)
        ' Numbers compare as numbers (9 < 10), and dates as dates, although the 2021 text would
        ' sort before the 2019 one as text. Numbers sort before text, and a row without the column
        ' sorts first. Descending reverses each result.
        Assert.True(monte.Compare(ligne("9"), ligne("10")) < 0)
        Assert.True(monte.Compare(ligne(CStr(New Date(2021, 3, 2))), ligne(CStr(New Date(2019, 5, 10)))) > 0)
        Assert.True(monte.Compare(ligne("9"), ligne("abc")) < 0)
        Assert.True(monte.Compare(New ListViewItem("seul"), ligne("a")) < 0)
        Assert.True(descend.Compare(ligne("9"), ligne("10")) > 0)
        Assert.True(descend.Compare(ligne("a"), ligne("b")) > 0)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Under fr-FR the comma is the decimal separator, so 1,9 > 1,2. The Finally restores the
        ' thread's culture for the other tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Try
            Assert.True(monte.Compare(ligne("1,9"), ligne("1,2")) > 0)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub Parametres_relus_apres_IniSauve()
        Ui.Demarrer()
        Dim lu = File.ReadAllText(Ui.Ini)
        Ui.Agir(Sub()
                    FicDefaut = "f.csv" : RepDefaut = "rep" : SuffBot = ".B" : SuffPOI = ".P"
                    ' FMode = 1 and FlagSuffix are saved, then disturbed through Option1(0) and
                    ' Sans, so IniCharge must bring back Option1(1) and the suffix flag as well as
                    ' the four strings.
                    FMode = 1 : FlagSuffix = True
                    Ui.Window.IniSauve()
                    FicDefaut = "" : RepDefaut = "" : SuffBot = "" : SuffPOI = ""
                    Ui.Window.Option1(0).Checked = True
                    Ui.Window.SansToolStripMenuItem.PerformClick()
                    Ui.Window.IniCharge()
                    Assert.Equal({"f.csv", "rep", ".B", ".P"}, {FicDefaut, RepDefaut, SuffBot, SuffPOI})
                    Assert.True(Ui.Window.Option1(1).Checked)
                    Assert.True(FlagSuffix)
                    ' The suffixes are set again and the settings file restored, so later tests do
                    ' not see the values written here.
                    SuffBot = ".Bot" : SuffPOI = ".Poi"
                End Sub)
        File.WriteAllText(Ui.Ini, lu)
    End Sub
End Class
