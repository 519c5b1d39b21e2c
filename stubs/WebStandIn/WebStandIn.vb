' Stand-in for Google's geocoding and elevation services and for the update server, which cannot
' be reached here. Started as "WebStandIn.exe PORT ROOT", it listens on PORT (a wildcard prefix, since
' Mono's listener refuses other hosts' URLs under 127.0.0.1); with http_proxy=http://127.0.0.1:PORT,
' each request of Poi_Base arrives with its full URL and is answered from the places in places.csv
' (name;latitude;longitude;elevation in m) or from the file ROOT/HOST/PATH.
Module WebStandIn
    Private Structure Lieu
        Dim Nom As String
        Dim Lat, Lon, Altitude As Double
    End Structure

    Private Lieux As Lieu()

    Sub Main(args() As String)
        Lieux = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "places.csv"), Encoding.UTF8).
            Select(Function(l) l.Split(";"c)).
            Select(Function(c) New Lieu With {.Nom = c(0), .Lat = Nombre(c(1)), .Lon = Nombre(c(2)), .Altitude = Nombre(c(3))}).ToArray()
        Dim ecoute As New HttpListener()
        ecoute.Prefixes.Add("http://*:" & args(0) & "/")
        ecoute.Start()
        Do
            Dim contexte = ecoute.GetContext()
            Try
                Repondre(contexte, args(1))
            Catch ex As Exception
                contexte.Response.StatusCode = 400
            End Try
            contexte.Response.Close()
        Loop
    End Sub

    Private Function Nombre(texte As String) As Double
        Return Double.Parse(texte, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The place nearest to the "lat,lon" pair given under the query key.</summary>
    Private Function Proche(url As Uri, cle As String) As Lieu
        Dim paire = url.Query.TrimStart("?"c).Split("&"c).First(Function(p) p.StartsWith(cle & "=")).Substring(cle.Length + 1).Split(","c)
        Dim lat = Nombre(paire(0)), lon = Nombre(paire(1))
        Dim echelle = Math.Cos(lat * Math.PI / 180)
        Return Lieux.OrderBy(Function(l) (l.Lat - lat) ^ 2 + ((l.Lon - lon) * echelle) ^ 2).First()
    End Function

    Private Sub Repondre(contexte As HttpListenerContext, racine As String)
        Dim url = contexte.Request.Url
        Dim corps As Byte()
        If url.AbsolutePath.EndsWith("/geocode/xml") Then
            corps = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf & "<GeocodeResponse>" & vbLf &
                " <status>OK</status>" & vbLf & " <result>" & vbLf & "  <formatted_address>" &
                Security.SecurityElement.Escape(Proche(url, "latlng").Nom) & "</formatted_address>" & vbLf &
                " </result>" & vbLf & "</GeocodeResponse>" & vbLf)
        ElseIf url.AbsolutePath.EndsWith("/elevation/json") Then
            Dim lieu = Proche(url, "locations")
            corps = Encoding.UTF8.GetBytes(String.Format(CultureInfo.InvariantCulture,
                "{{" & vbLf & "   ""results"" : [" & vbLf & "      {{" & vbLf & "         ""elevation"" : {0:0.0#####}," & vbLf &
                "         ""location"" : {{ ""lat"" : {1}, ""lng"" : {2} }}" & vbLf & "      }}" & vbLf & "   ]," & vbLf &
                "   ""status"" : ""OK""" & vbLf & "}}" & vbLf, lieu.Altitude, lieu.Lat, lieu.Lon))
        Else
            Dim fichier = Path.Combine(racine, url.Host, Uri.UnescapeDataString(url.AbsolutePath.TrimStart("/"c)))
            If Not File.Exists(fichier) Then
                contexte.Response.StatusCode = 404
                Return
            End If
            corps = File.ReadAllBytes(fichier)
        End If
        contexte.Response.OutputStream.Write(corps, 0, corps.Length)
    End Sub
End Module
