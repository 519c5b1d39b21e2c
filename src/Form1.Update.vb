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
        Dim Buf_web As String
        ' Frees file number 1 and deletes any leftover temp file so that the download starts
        ' clean.
        FileClose(1)
        If Dir(fic_tmp) <> "" Then Kill(fic_tmp)

        Try

            Buf_web = ""

            My.Computer.Network.DownloadFile(Ficweb_maj, fic_tmp)
            FileOpen(1, fic_tmp, OpenMode.Input)
            ' Each Input overwrites Buf_web, so only the last field survives. The update date must
            ' be the last entry in the file.
            While Not (EOF(1))
                Input(1, Buf_web)
            End While
            FileClose(1)
            Kill(fic_tmp)
            Return Buf_web
        Catch
            MsgBox("pas de référence de mise à jour disponible ou accès serveur impossible")
            Return ""

        End Try
    End Function
    Function Date_Application_active() As String
        ' This format must match the one parsed in verification_MAJ and the one in the web file,
        ' e.g. 05/09/2010/14/30. The invariant culture keeps the slashes whatever the system's
        ' date separator.
        Return System.IO.File.GetLastWriteTime(Nom_Fic_exe).ToString("dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture)
    End Function
    Sub verification_MAJ()
        Dim dat1, dat2 As Date
        Dim rep As Integer
        Dim Buf1, Buf2 As String
        Buf1 = Trim(Date_Application_active())
        ' This parse sits outside the Try, so a failure here reaches the caller.
        dat1 = Date.ParseExact(Buf1, "dd/MM/yyyy/HH/mm", Globalization.CultureInfo.InvariantCulture)

        Try
            Buf2 = Trim(Date_fic_MAJ_application_web())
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
