' Shared helpers for the forms: module-wide settings and separator strings, angle and
' ellipsoid-distance math, number-text conversions that turn a decimal comma into a period,
' file-name helpers, and a comparer that sorts ListView rows by one column. DistGeodes expects
' radians such as dtR returns, and uses Atn2 with the PI and EPSILON constants. ListViewComparer
' relies on CvDec for numeric cells. The list-view constants and structures describe native
' list-view data.
Imports Microsoft.Win32
Imports System.IO

Imports System.Text

Imports System.Security
Imports System.Runtime.InteropServices


Module Module1

    Public FicDefaut As String = ""
    Public RepDefaut As String = ""

    Public FicIni As String = ""
    Public FicActuel As String = ""
    Public ChnEnteteMyco As String = ""
    Public ChnEntetePOI As String = ""


    'Séparateurs
    Public CRLF As String = ""
    Public CR As String = ""
    Public SuffBot As String = ""
    Public SuffPOI As String = ""
    Public ChEnt() As String
    Public FlagSuffix As Boolean = False
    Public FMode As Integer
    Public Text_Act As Integer
    Public RefLon, RefLat As Double
    Public ChnExtraite, ChnCarte As String

    ''' <summary>
    ''' Native list-view message numbers are offsets from LVM_FIRST, e.g. LVM_SORTITEMS = &amp;H1000
    ''' + 48 = &amp;H1030.
    ''' </summary>
    Const LVM_FIRST As Integer = &H1000
    Const LVM_FINDITEMA As Integer = (LVM_FIRST + 13)
    Const LVM_GETITEMTEXTA As Integer = (LVM_FIRST + 45)
    Const LVM_SORTITEMS As Integer = (LVM_FIRST + 48)
    Const LVFI_PARAM As Integer = &H1


    Private mtItem As LVITEM = LVITEM.CreateInstance()

    ''' <summary>
    ''' PI_DEMI is PI / 2, the value Atn2 returns when x is practically zero. EPSILON is the
    ''' tolerance in radians at which the DistGeodes iteration stops.
    ''' </summary>
    Public Const PI As Double = 3.14159265358979
    Public Const PI_DEMI As Double = 1.5707963267949
    Public Const EPSILON As Double = 0.00001

    ''' <summary>
    ''' Multiplies by π/180, so 180 gives about 3.14159; the ByRef argument itself is left
    ''' unchanged.
    ''' </summary>
    Public Function dtR(ByRef deg As Double) As Double
        ' donne la valeur en radian de la valeur en degré en entrée
        dtR = deg * 0.017453292519943278
    End Function

    ''' <summary>
    ''' Atan alone only covers −π/2 to π/2, so π is added or subtracted when x is negative. Example:
    ''' for y = 1 and x = −1, Atan(−1) = −π/4, and adding π gives 3π/4. When x is practically zero
    ''' the result is ±π/2 by the sign of y, so 0,0 gives π/2.
    ''' </summary>
    Public Function Atn2(ByRef y As Double, ByRef x As Double) As Double
        If (Math.Abs(x) < 0.000000000000001) Then
            Atn2 = IIf(y < 0, -PI_DEMI, PI_DEMI)
        Else
            Atn2 = Math.Atan(y / x) + IIf(x > 0, 0.0, IIf(y < 0, -PI, PI))
        End If
    End Function

    ''' <summary>
    ''' The sequential layout and Auto charset let this be marshalled to native list-view calls.
    ''' CreateInstance starts psz as an empty string instead of Nothing.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure LVFINDINFO
        Dim flags As Integer
        <MarshalAs(UnmanagedType.LPTStr)> Dim psz As String
        Dim lParam As Integer
        Dim pt_x As Integer
        Dim pt_y As Integer
        Dim vkDirection As Integer

        Public Shared Function CreateInstance() As LVFINDINFO
            Dim rResult As New LVFINDINFO()
            rResult.psz = String.Empty
            Return rResult
        End Function


    End Structure

    ''' <summary>
    ''' Same marshalling layout, for a native list-view item; CreateInstance gives pszText an empty
    ''' string rather than Nothing.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure LVITEM
        Dim mask As Integer
        Dim iItem As Integer
        Dim iSubItem As Integer
        Dim State As Integer
        Dim stateMask As Integer
        <MarshalAs(UnmanagedType.LPTStr)> Dim pszText As String
        Dim cchTextMax As Integer
        Dim iImage As Integer
        Dim lParam As Integer
        Dim iIndent As Integer

        Public Shared Function CreateInstance() As LVITEM
            Dim rResult As New LVITEM()
            rResult.pszText = String.Empty
            Return rResult
        End Function

    End Structure

    ''' <summary>
    ''' DistGeodes passes Lat straight to Math.Tan, so Lon and Lat must hold radians there.
    ''' </summary>
    Public Structure Pt_GEOGRAPHIQUE
        Dim Lon As Double
        Dim Lat As Double
        Dim LonDegDD As Double
        Dim LatDegDD As Double
    End Structure

    Private Function Proc(ByVal vpProc As Integer) As Integer
        Return vpProc
    End Function

    Private moListView As ListView
    Private meDataType As VariantType
    Private meTextCompare As CompareMethod


    ''' <summary>
    ''' Every comma becomes a period because Val only accepts a period as the decimal point, so
    ''' "3,5" gives 3.5. Val stops at the first character it cannot read: "12,5km" gives 12.5, and
    ''' text without a leading number gives 0.
    ''' </summary>
    Public Function CvDec(ByRef x As String) As Double
        Dim Buf As String = ""
        Dim j As Char


        For Each j In x
            If j = ","c Then j = "."c
            Buf &= j
        Next
        Return Val(Buf)

    End Function

    ''' <summary>
    ''' Does the same comma-to-period swap as CvDec but returns text, e.g. "48,85" becomes "48.85".
    ''' </summary>
    Function CvDecUS(ByVal x As String) As String
        Dim sOS As New StringBuilder
        Dim j As Char


        For Each j In x
            If j = ","c Then j = "."c
            sOS.Append(j)
        Next
        Return (sOS.ToString)

    End Function

    ''' <summary>
    ''' Existence is tested by reading the file length. FileInfo raises an error for a missing file
    ''' or a bad path, On Error Resume Next absorbs it, and a non-zero Err.Number yields False.
    ''' </summary>
    Public Function ExisteFile(ByVal FileN As String, Optional ByRef Msg As String = "", Optional ByRef oui As Integer = 0) As Boolean
        Dim long_fic As Long
        ExisteFile = False

        On Error Resume Next
        long_fic = New System.IO.FileInfo(FileN).Length
        ExisteFile = (Err.Number = 0)
        Err.Clear()

    End Function

    ' retourne la distance entre deux points de coordonnées connue en km
    Public Function DistGeodes(ByRef p1 As Pt_GEOGRAPHIQUE, ByRef p2 As Pt_GEOGRAPHIQUE) As Double
        ' Vincenty's iterative inverse formula on an ellipsoid with radii rA and rB in metres; the
        ' result is divided by 1000 into km. A run-time error jumps to L0, which returns whatever
        ' DistGeodes already holds, 0 if nothing was assigned.
        On Error GoTo L0
        Dim rA As Double = 6378137.0
        Dim rB As Double = 6356752.3142

        Dim rF As Double = (rA - rB) / rA
        Dim rL As Double = (1000000.0 * p2.Lon - 1000000.0 * p1.Lon) / 1000000.0
        Dim rU1 As Double = Math.Atan((1 - rF) * Math.Tan(p1.Lat))
        Dim rU2 As Double = Math.Atan((1 - rF) * Math.Tan(p2.Lat))
        Dim rSinU1 As Double = Math.Sin(rU1)
        Dim rCosU1 As Double = Math.Cos(rU1)
        Dim rSinU2 As Double = Math.Sin(rU2)
        Dim rCosU2 As Double = Math.Cos(rU2)

        Dim rLambda As Double
        Dim rLambdaP As Double
        Dim rIterLimit As Integer
        Dim a As Double
        Dim da As Double

        Dim rSinLambda As Double
        Dim rCosLambda As Double
        Dim rSinSigma As Double
        Dim rCosSigma As Double
        Dim rSigma As Double
        Dim rSinAlpha As Double
        Dim rCosSqAlpha As Double
        Dim C As Double
        Dim rCos2SigmaC As Double

        Dim rA2 As Double
        Dim B As Double
        Dim rDeltaSigma As Double
        Dim args, argd2, argd3 As Double

        Dim erreur As Double
        Dim bBFlag As Integer

        rLambda = rL
        rLambdaP = 2 * PI
        rIterLimit = 20

        ' Each pass refines lambda until it moves less than EPSILON or 20 passes are used. erreur
        ' keeps the change seen at the start of the latest pass. DoEvents keeps the form
        ' responsive meanwhile.
        Do While (Math.Abs(rLambda - rLambdaP) > EPSILON) And (rIterLimit > 0)
            erreur = Math.Abs(rLambda - rLambdaP)
            Application.DoEvents()

            rIterLimit = rIterLimit - 1
            rSinLambda = Math.Sin(rLambda)
            rCosLambda = Math.Cos(rLambda)
            rSinSigma = Math.Sqrt((rCosU2 * rSinLambda) * (rCosU2 * rSinLambda) + (rCosU1 * rSinU2 - rSinU1 * rCosU2 * rCosLambda) * (rCosU1 * rSinU2 - rSinU1 * rCosU2 * rCosLambda))
            ' A zero sin σ means σ is 0 or π, and the function returns 0.
            If rSinSigma = 0 Then
                Return 0
            End If
            rCosSigma = rSinU1 * rSinU2 + rCosU1 * rCosU2 * rCosLambda
            rSigma = Atn2(rSinSigma, rCosSigma)
            Application.DoEvents()

            rSinAlpha = rCosU1 * rCosU2 * rSinLambda / rSinSigma
            rCosSqAlpha = 1 - rSinAlpha * rSinAlpha
            Application.DoEvents()

            ' Both points are on the equator here. Since cos²α is zero, the division below cannot
            ' run, so the distance is taken along the equator from rA and the longitude
            ' difference, in km like the result below.
            If rCosSqAlpha = 0 Then
                'cas pour longitude = 0  5/09/10
                DistGeodes = Math.Abs(rA * rL) / 1000
                Exit Function
            End If

            rCos2SigmaC = rCosSigma - 2 * rSinU1 * rSinU2 / rCosSqAlpha
            Application.DoEvents()
            C = rF / 16 * rCosSqAlpha * (4 + rF * (4 - 3 * rCosSqAlpha))
            rLambdaP = rLambda
            a = -1 + 2 * rCos2SigmaC * rCos2SigmaC
            da = rCos2SigmaC + C * rCosSigma * a
            Dim db As Double = (1 - C) * (rF * rSinAlpha)
            rLambda = rL + db * (rSigma + C * rSinSigma * da)
            Application.DoEvents()

        Loop
        ' After 20 passes, -1 is returned when the final change exceeds the change at the start of
        ' that pass by more than 1 %, i.e. the iteration is not settling.
        If rIterLimit = 0 And (Math.Abs(rLambda - rLambdaP) - erreur) / erreur > 0.01 Then
            Return -1

        End If
        rA2 = rCosSqAlpha * (rA * rA - rB * rB) / (rB * rB)
        args = (-768 + rA2 * (320 - 175 * rA2))
        argd2 = (4096 + rA2 * args)
        ' From here rA no longer holds the radius but the series coefficient A, so rB * rA below
        ' is the factor that turns the corrected σ into metres.
        rA = 1 + rA2 / 16384 * argd2
        args = (-128 + rA2 * (74 - 47 * rA2))
        argd2 = (256 + rA2 * args)
        B = rA2 / 1024 * argd2
        args = (-3 + 4 * rCos2SigmaC * rCos2SigmaC)
        argd2 = (-3 + 4 * rSinSigma * rSinSigma)
        argd3 = (rCos2SigmaC * args * argd2)
        Dim argd4 As Double = (-1 + 2 * rCos2SigmaC * rCos2SigmaC)
        Dim argd5 As Double = (rCosSigma * argd4 - B / 6 * argd3)
        rDeltaSigma = B * rSinSigma * (rCos2SigmaC + B / 4 * argd5)
        DistGeodes = rB * rA * (rSigma - rDeltaSigma)
        DistGeodes = DistGeodes / 1000
        On Error GoTo 0
        Exit Function

L0:
        Return (DistGeodes)
    End Function
    ''' <summary>
    ''' Each pass drops everything up to the next period, leaving the text after the last one. Its
    ''' first three characters are then kept: "carte.v2.ovl" becomes "v2.ovl", then "ovl", and
    ''' "data.json" gives "jso". A name without a period returns its own first three characters.
    ''' </summary>
    Public Function extension(ByVal filename As String) As String
        Dim seps As Integer
        seps = 1
        While seps > 0
            seps = InStr(1, filename, ".", CompareMethod.Text)
            If seps > 0 Then filename = Right(filename, Len(filename) - seps)
        End While
        extension = Mid(filename, seps + 1, 3)

    End Function
    ''' <summary>
    ''' A row lacking the sorted sub-item counts as an empty string. Two numeric cells compare as
    ''' numbers through CvDec, two dates as DateTime, anything else as text, and descending order
    ''' swaps the arguments. Example: "9" sorts before "10" as numbers, where text order would put
    ''' "10" first.
    ''' </summary>
    Public Class ListViewComparer
        Implements System.Collections.IComparer

        Private m_ColumnNumber As Integer
        Private m_SortOrder As SortOrder

        Public Sub New(ByVal column_number As Integer, _
            ByVal sort_order As SortOrder)
            m_ColumnNumber = column_number
            m_SortOrder = sort_order
        End Sub

        ' Compare the items in the appropriate column
        ' for objects x and y.
        Public Function Compare(ByVal x As Object, _
            ByVal y As Object) As Integer _
            Implements System.Collections.IComparer.Compare

            Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
            Dim item_y As ListViewItem = DirectCast(y, ListViewItem)
            Dim string_x As String
            Dim string_y As String

            ' Get the sub-item values.
            If item_x.SubItems.Count <= m_ColumnNumber Then
                string_x = ""
            Else
                string_x = item_x.SubItems(m_ColumnNumber).Text
            End If
            If item_y.SubItems.Count <= m_ColumnNumber Then
                string_y = ""
            Else
                string_y = item_y.SubItems(m_ColumnNumber).Text
            End If

            ' Compare them.
            If m_SortOrder = SortOrder.Ascending Then

                If IsNumeric(string_x) And IsNumeric(string_y) Then
                    Return CvDec(string_x).CompareTo(CvDec(string_y))
                ElseIf IsDate(string_x) And IsDate(string_y) Then
                    Return DateTime.Parse(string_x).CompareTo( _
                        DateTime.Parse(string_y))
                Else
                    Return String.Compare(string_x, string_y)
                End If

            Else
                If IsNumeric(string_x) And IsNumeric(string_y) Then
                    Return CvDec(string_y).CompareTo(CvDec(string_x))
                ElseIf IsDate(string_x) And IsDate(string_y) Then
                    Return DateTime.Parse(string_y).CompareTo( _
                        DateTime.Parse(string_x))
                Else
                    Return String.Compare(string_y, string_x)
                End If

            End If

        End Function
    End Class
    ''' <summary>
    ''' Returns the major number of the common language runtime version the program runs on.
    ''' </summary>
    Function TestVersion() As Integer
        Return (Environment.Version.Major)

    End Function
    ''' <summary>
    ''' Cuts at the last period only, so "C:\cartes\lieux.v2.ovl" gives "C:\cartes\lieux.v2". The
    ''' name must contain a period: with none, InStrRev gives 0 and Left is asked for −1 characters,
    ''' which raises an error.
    ''' </summary>
    Function TxtOte_extension_chemin(Str As String) As String
        'recupere texte sans extension mais avec le chemin
        Dim ch As Integer

        ch = InStrRev(Str, ".")
        Return Left(Str, ch - 1)

    End Function

    ''' <summary>
    ''' The first comma becomes a period with a beep, so "3,5" gives "3.5", and only that comma
    ''' changes: "1,2,3" gives "1.2,3". Text with a period is returned as is, and text with neither
    ''' gets ".0", so "7" gives "7.0".
    ''' </summary>
    Public Function CdblStr(ByVal str As String) As String
        Dim i As Integer
        Dim buf As String
        i = InStr(1, str, ",")
        If i > 0 Then
            buf = Mid(str, 1, i - 1) & "." & Mid(str, i + 1)
            Beep()
            Return buf
        Else
            i = InStr(1, str, ".")
            If i > 0 Then
                Return str
            Else
                If i = 0 Then
                    buf = str & ".0"
                    Return buf
                End If
            End If
        End If
        Return ("")
    End Function
    Public m_SortingColumn As ColumnHeader
End Module
