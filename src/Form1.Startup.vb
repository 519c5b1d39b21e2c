' Fills the form's control arrays from their designer-created controls, loads settings into the
' form at startup, and handles a group of four buttons that edit the ListView2 grid through the
' nine Text1 boxes. Init sets the default file name, headers and suffixes. IniCharge then replaces
' them with values from a settings file beside the executable, or creates that file through
' IniSauve when it is absent. Init_2 loads the default data file into the grid when it exists. The
' grid code and Command1_Click share LigneActive, a 1-based row number where 0 means no active
' row, and the control arrays must be filled before Init runs because Init indexes Text1 and
' mnfic.
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents Button3 As System.Windows.Forms.Button

    ''' <summary>
    ''' Each array slot gets the control of the same number, and slots with no matching control,
    ''' such as mnfic(7), stay Nothing.
    ''' </summary>
    Public Sub Initializemnfic()
        mnfic(2) = _mnfic_2
        mnfic(3) = _mnfic_3
        mnfic(4) = _mnfic_4
        mnfic(5) = _mnfic_5
        mnfic(6) = _mnfic_6
        mnfic(8) = _mnfic_8
        mnfic(9) = _mnfic_9
        mnfic(12) = _mnfic_12
        mnfic(15) = _mnfic_15
    End Sub

    Public Sub InitializeText2()
        Text2(1) = _Text2_1
        Text2(0) = _Text2_0
    End Sub

    ''' <summary>
    ''' Text1(0) to Text1(8) are the nine fields of a grid row in column order, since Command1_Click
    ''' sends Text1(i) to column i, so all nine slots must be filled before Init clears them.
    ''' </summary>
    Public Sub InitializeText1()
        Text1(1) = _Text1_1
        Text1(0) = _Text1_0
        Text1(8) = _Text1_8
        Text1(5) = _Text1_5
        Text1(4) = _Text1_4
        Text1(7) = _Text1_7
        Text1(6) = _Text1_6
        Text1(2) = _Text1_2
        Text1(3) = _Text1_3
    End Sub

    Public Sub InitializeOption1()
        Option1(1) = _Option1_1
        Option1(0) = _Option1_0
    End Sub

    Public Sub InitializeMnutypimport()
        Mnutypimport(2) = _Mnutypimport_2
        Mnutypimport(3) = _Mnutypimport_3
    End Sub

    Public Sub InitializeMnu()
        Mnu(2) = _Mnu_2
        Mnu(3) = _Mnu_3
        Mnu(9) = _Mnu_9
    End Sub

    Public Sub InitializeMnPrm()
        MnPrm(3) = _MnPrm_3
        MnPrm(6) = _MnPrm_6
        MnPrm(7) = _MnPrm_7
        MnPrm(8) = _MnPrm_8
    End Sub

    Public Sub InitializeMnOpInout()
        MnOpInout(1) = _MnOpInout_1
        MnOpInout(2) = _MnOpInout_2
    End Sub

    Public Sub InitializeMnOp()
        MnOp(2) = _MnOp_2
        MnOp(4) = _MnOp_4
    End Sub

    Public Sub InitializeLabel5()
        Label5(0) = _Label5_0
        Label5(1) = _Label5_1
    End Sub

    Public Sub InitializeLabel2()
        Label2(1) = _Label2_1
        Label2(0) = _Label2_0
        Label2(8) = _Label2_8
        Label2(5) = _Label2_5
        Label2(4) = _Label2_4
        Label2(7) = _Label2_7
        Label2(6) = _Label2_6
        Label2(2) = _Label2_2
    End Sub

    Public Sub InitializeLabel1()
        Label1(1) = _Label1_1
        Label1(0) = _Label1_0
    End Sub

    Public Sub InitializeFrmPoiImport()
        FrmPoiImport(1) = _FrmPoiImport_1
    End Sub

    Public Sub InitializeConvertMenu()
        ConvertMenu(1) = _ConvertMenu_1
    End Sub

    Public Sub InitializeCommand8()
        Command8(1) = _Command8_1
        Command8(0) = _Command8_0
    End Sub

    Public Sub InitializeCommand7()
        Command7(1) = _Command7_1
        Command7(0) = _Command7_0
    End Sub

    Public Sub InitializeCommand3()
        Command3(1) = _Command3_1
        Command3(0) = _Command3_0
    End Sub

    Public Sub InitializeCommand2()
        Command2(0) = _Command2_0
        Command2(1) = _Command2_1
    End Sub

    Public Sub InitializeCommand10()
        Command10(0) = _Command10_0
        Command10(1) = _Command10_1
    End Sub

    ''' <summary>
    ''' Command1_Click picks its case from a button's position in this array: 0 clears the boxes, 1
    ''' copies them to the active row, 2 appends a row and 3 deletes the active row.
    ''' </summary>
    Public Sub InitializeCommand1()
        Command1(3) = _Command1_3
        Command1(1) = _Command1_1
        Command1(2) = _Command1_2
        Command1(0) = _Command1_0
    End Sub

    Public Sub InitializeCcLbl()
        CcLbl(0) = _CcLbl_0
    End Sub

    Public Sub Command9Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Init()

        testWebOK()  'necessaire avant ouverture site web
        ' 0 means no active grid row; otherwise the value is 1-based, so row n is
        ' ListView2.Items(n - 1).
        LigneActive = 0
        CR = Environment.NewLine
        Me.Text = "PoiBase10janv1 V1.2  ZK2012"

        FicDefaut = "mesStations.csv"

        ChnEnteteMyco = "Longitude; Latitude; Lieudit; date ; Espèces;Ecologie;Zone;R/Dét;Dep"
        ChnEntetePOI = "Longitude; Latitude; Lieudit; date ; texte1;texte2;type POI;accomp;Dep"
        SuffBot = ".Bot"
        SuffPOI = ".Poi"
        ' Initializemnfic must already have filled mnfic(3), or this line raises a
        ' NullReferenceException.
        Me.mnfic(3).Enabled = False

        Dim i As Integer
        For i = 0 To 8
            Text1(i).Text = ""
        Next

        ' IniCharge runs after the defaults above so that values read from the settings file
        ' replace them; when the file is missing, IniSauve writes these same defaults to create
        ' it.
        IniCharge()
        ' The suffix boxes show the suffixes in force, those of the settings file if it has them.
        Text2(0).Text = SuffBot
        Text2(1).Text = SuffPOI

        ' The split comes after IniCharge so that a header from the file is used. The default
        ' header has eight semicolons, giving nine entries, Longitude to Dep, which match
        ' Text1(0..8); entries keep their spaces, such as " Latitude".
        ChEnt = ChnEnteteMyco.Split(";"c)

        ' The Date is converted to text in the current culture's short date format.
        Text1(3).Text = Today  ' va chercher la date avec todey
        MonthCalendar1.Left = 650
        MonthCalendar1.Top = 30

    End Sub
    Public Sub Init_2()

        ' When the default file is absent, an empty item gives listview2_Click a row to work on;
        ' item 0 is removed afterwards whichever branch ran.
        If ExisteFile(FicDefaut, "", 0) Then           ' trouve ici le nom systemmatique
            Call ListeCharge(FicDefaut)

        Else
            Me.ListView2.Items.Add("")
        End If
        Call listview2_Click(ListView2, New System.EventArgs())
        Me.ListView2.Items.RemoveAt(0)

    End Sub

    Public Sub IniCharge()
        Dim elem As Integer
        Dim enregistrement As String = ""
        Dim mot As String = ""
        Dim Field As String = ""

        ' The settings file sits in the executable's folder.
        FicIni = My.Application.Info.DirectoryPath + "\PoiBase10janv1.ini"
        If Not ExisteFile(FicIni, "", 0) Then
            IniSauve()
            MessageBox.Show(" création de " + FicIni, Application.ProductName)
        Else
            ' File number 1 is closed first because FileOpen raises an error on a file number that
            ' is still open.
            FileClose(1)
            FileOpen(1, FicIni, OpenMode.Input)

            ' Each entry has the form KEY=value, and keys are trimmed and uppercased, so SuffBot
            ' and SUFFBOT reach the same case.
            Do While Not EOF(1)
                Input(1, enregistrement)

                ' elem is the 1-based position of the first "=", or 0 when there is none. For
                ' "SuffBot=.Bot" (12 characters), elem is 8, mot becomes SUFFBOT, and Field is the
                ' last 12 - 8 = 4 characters, ".Bot".
                elem = enregistrement.IndexOf("="c) + 1
                ' The blank line that IniSauve writes first has no "=", and because mot starts
                ' empty it matches no case.
                If elem <> 0 Then
                    mot = Mid(enregistrement, 1, elem - 1).Trim.ToUpper
                End If

                Field = Strings.Right(enregistrement, enregistrement.Length - elem).Trim
                Select Case mot
                    Case "FICDEFAUT"
                        FicDefaut = Field
                    Case "REPDEFAUT"
                        RepDefaut = Field
                    Case "ENTETESMYCO"
                        ChnEnteteMyco = Field
                    Case "ENTETESPOI"
                        ChnEntetePOI = Field
                    Case "MODE"
                        ' Val gives 0 for text that does not start with a number, so such a value
                        ' selects Option1(0). The headers are rebuilt once the mode is set.
                        If Val(Field) = 0 Then
                            Me.Option1(0).Checked = True
                        Else
                            Me.Option1(1).Checked = True
                        End If
                        creation_Entetes()

                    Case "SUFFBOT"
                        SuffBot = Field
                    Case "SUFFPOI"
                        SuffPOI = Field
                    Case "SUFFIXE"
                        FlagSuffix = False
                        ' The comparison is with the exact text "True", which is what IniSauve
                        ' writes for a True FlagSuffix. PerformClick then runs the menu item's
                        ' click handler as if the user had chosen it.
                        If Field = "True" Then
                            AvecToolStripMenuItem.PerformClick()
                        Else
                            SansToolStripMenuItem.PerformClick()
                        End If

                End Select

            Loop
            FileClose(1)

        End If
    End Sub

    Public Sub IniSauve()
        ' Output mode overwrites the whole file. The keys are the ones IniCharge reads, and since
        ' it ignores case, SuffBot= is read back as SUFFBOT.
        FileOpen(2, FicIni, OpenMode.Output)
        PrintLine(2)
        PrintLine(2, "FICDEFAUT =" + FicDefaut)
        PrintLine(2, "REPDEFAUT =" + RepDefaut)
        PrintLine(2, "ENTETESMYCO =" + ChnEnteteMyco)
        PrintLine(2, "ENTETESPOI =" + ChnEntetePOI)
        PrintLine(2, "MODE =" & FMode)
        PrintLine(2, "SUFFIXE=" & FlagSuffix)
        PrintLine(2, "SuffBot=" + SuffBot)
        PrintLine(2, "SUFFPOI=" + SuffPOI)
        FileClose(2)

    End Sub


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command1_0.Click, _Command1_1.Click, _Command1_2.Click, _Command1_3.Click
        ' A sender that is not in Command1 gives -1, which matches no case.
        Dim Index As Integer = Array.IndexOf(Me.Command1, eventSender)
        ' Any runtime error jumps to TRAITEERR and the click ends without a message. For example,
        ' copying or deleting while LigneActive is 0 asks for item index -1.
        On Error GoTo TRAITEERR
        Select Case Index
            Case 0      ' on efface les texbox
                For i As Integer = 0 To 8
                    Text1(i).Text = ""
                Next
            Case 1  'on copy dans la grille ligne active
                ' The nine boxes are written into the active row, which must already have eight
                ' subitems, as rows appended by case 2 do.
                ListView2.Items(LigneActive - 1).Text = Text1(0).Text
                ListView2.Items(LigneActive - 1).SubItems(1).Text = Text1(1).Text
                ListView2.Items(LigneActive - 1).SubItems(2).Text = Text1(2).Text
                ListView2.Items(LigneActive - 1).SubItems(3).Text = Text1(3).Text
                ListView2.Items(LigneActive - 1).SubItems(4).Text = Text1(4).Text
                ListView2.Items(LigneActive - 1).SubItems(5).Text = Text1(5).Text
                ListView2.Items(LigneActive - 1).SubItems(6).Text = Text1(6).Text
                ListView2.Items(LigneActive - 1).SubItems(7).Text = Text1(7).Text
                ListView2.Items(LigneActive - 1).SubItems(8).Text = Text1(8).Text
                System.Media.SystemSounds.Beep.Play()
            Case 2
                'vvvvvvvv - Grille 2 (complémentaire) - vvvvv 
                'Charge to ListView WITHOUT Photos
                Dim lItem As ListViewItem
                lItem = ListView2.Items.Add(Text1(0).Text)
                lItem.SubItems.Add(Text1(1).Text)
                lItem.SubItems.Add(Text1(2).Text)
                lItem.SubItems.Add(Text1(3).Text)
                lItem.SubItems.Add(Text1(4).Text)
                lItem.SubItems.Add(Text1(5).Text)
                lItem.SubItems.Add(Text1(6).Text)
                lItem.SubItems.Add(Text1(7).Text)
                lItem.SubItems.Add(Text1(8).Text)
                lItem = Nothing

                ' The new row becomes active: with 3 rows before the add, Count is 4 and
                ' LigneActive is 4, which is item index 3. Copying is enabled now that a row
                ' exists.
                LigneActive = ListView2.Items.Count
                Command1(1).Enabled = True
            Case 3
                '                   SUPPRIMER LIGNE
                ListView2.Items.RemoveAt(LigneActive - 1)
                ' The active line follows whichever item holds focus after the removal, converted
                ' back to 1-based. When no item holds focus, none is active: LigneActive stays 0
                ' and the label is emptied, as after Effacer la grille.
                LigneActive = 0
                Me.Label7.Text = " "
                LigneActive = ListView2.FocusedItem.Index + 1
                Label3.Text = "LigneActive " & LigneActive
                ListView2.Items(LigneActive - 1).ForeColor = Color.Red
                ListView2.FocusedItem.ForeColor = Color.Red
                Me.Label7.Text = "ligne active : " & LigneActive
        End Select
TRAITEERR:

    End Sub


    Private Sub testWebOK()
        WebOK = True

        ' WebOK ends True only when IsConnected reports a connection; otherwise a red warning is
        ' flashed and WebOK is set to False.
        If Not IsConnected() Then
            ' ColorTranslator.ToOle passes the Color as an OLE colour integer.
            flash(ColorTranslator.ToOle(Color.Red), "   Internet non connecté  !     ", 0.5)
            WebOK = False
        Else
            WebOK = True

        End If


    End Sub


End Class
