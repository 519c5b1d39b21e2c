Imports Microsoft.Win32



Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Gestion des MAJ de l'application"

    ''' <summary>
    ''' Returns the last field of the downloaded update file. On any download or read failure it
    ''' shows a message and returns "".
    ''' </summary>
    Function Date_fic_MAJ_application_web() As String
        ' lit le fichier text contenant la date de la dernière mise à jour du programme
        ' sur le WEB
        Const fic_tmp As String = "$#$text.tmp"
        Dim Buf_web, Rétour As String
        Dim Adress_web As String
        Dim Avail As String
        ' Frees file number 1 and deletes any leftover temp file so that the download starts
        ' clean.
        FileClose(1)
        If Dir(fic_tmp) <> "" Then Kill(fic_tmp)

        Adress_web = Ficweb_maj


        Try

            Buf_web = ""

            Avail = My.Computer.Network.IsAvailable()

            My.Computer.Network.DownloadFile(Adress_web, fic_tmp)
            FileOpen(1, fic_tmp, OpenMode.Input)
            ' Each Input overwrites Buf_web, so only the last field survives. The update date must
            ' be the last entry in the file.
            While Not (EOF(1))
                Input(1, Buf_web)
                Buf_web = Buf_web
            End While
            FileClose(1)
            Rétour = Buf_web
            Kill(fic_tmp)
            Return Rétour
        Catch
            MsgBox("pas de référence de mise à jour disponible ou accès serveur impossible")
            Return ""

        End Try
    End Function
    Function Date_Application_active() As String
        Dim str As String
        ' This format must match the one parsed in verification_MAJ and the one in the web file,
        ' e.g. 05/09/2010/14/30. The invariant culture keeps the slashes whatever the system's
        ' date separator.
        str = System.IO.File.GetLastWriteTime(Nom_Fic_exe).ToString("dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture)
        Return str
    End Function
    Sub verification_MAJ()
        Dim dat1, dat2 As Date
        Dim rep As Integer
        Dim Buf1, Buf2 As String
        Buf1 = Date_Application_active()
        Buf1 = Trim(Buf1)
        ' This parse sits outside the Try, so a failure here reaches the caller.
        dat1 = Date.ParseExact(Buf1, "dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture)

        Try
            Buf2 = Date_fic_MAJ_application_web()
            Buf2 = Trim(Buf2)
            ' A "" from a failed download, already told, makes ParseExact throw, and the Catch
            ' then ends the check. Any other text that does not parse is told there.
            dat2 = Date.ParseExact(Buf2, "dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture)
            ' The comparison is to the minute, since seconds are not in the format.
            If dat1 < dat2 Then
                rep = MsgBox("Une version plus récente est disponible : souhaitez vous télécharger la mise à jour ?", MsgBoxStyle.YesNo)
                If rep = vbYes Then
                    AppelWeb(Adresse_Maj)
                End If
            Else
                rep = MsgBox("Votre version est à jour", MsgBoxStyle.OkOnly)
            End If
        Catch
            If Buf2 <> "" Then MsgBox("date de mise à jour illisible : " & Buf2)
        End Try

    End Sub

#End Region

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub MiseÀJourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MiseÀJourToolStripMenuItem.Click
        verification_MAJ()
    End Sub
End Class
