' Defines the program's main window and manages a shared default instance that is created on
' demand and replaced once the form is disposed. The constructor first checks the runtime version
' and ends the process when it is too low. Otherwise it builds the designer controls and then
' fills the control arrays through a series of Initialize calls. When the window closes, the
' Closed handler disposes the form, and the next DefInstance access then creates a fresh form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the default form returned by DefInstance. It is set either by the DefInstance getter
    ''' or by the constructor, and it is never cleared when the form is disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Form1
    ''' <summary>
    ''' This flag is True only while the DefInstance getter is running New. It tells the constructor
    ''' to register the object being built as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Private components As System.ComponentModel.IContainer
    Public ToolTipMain As System.Windows.Forms.ToolTip
    Private WithEvents _mnfic_2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_3 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_4 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_5 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_6 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_8 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_9 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _FrmPoiImport_1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_12 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents _mnfic_15 As System.Windows.Forms.ToolStripMenuItem
    Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _Text1_7 As System.Windows.Forms.TextBox
    Friend WithEvents _Text1_6 As System.Windows.Forms.TextBox
    Friend WithEvents _Text1_3 As System.Windows.Forms.TextBox
    Friend WithEvents _Label2_8 As System.Windows.Forms.Label
    Friend WithEvents _Label2_5 As System.Windows.Forms.Label
    Friend WithEvents _Label2_4 As System.Windows.Forms.Label
    Friend WithEvents _Label2_7 As System.Windows.Forms.Label
    Friend WithEvents _Label2_6 As System.Windows.Forms.Label
    Friend WithEvents _Label2_2 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents _Command1_0 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents _listview2_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents _listview2_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents _listview2_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents _CcLbl_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each control array is declared by its upper bound, so Label2(8) has nine slots, indices 0 to
    ''' 8, and CcLbl(0) has one. The Initialize calls in the constructor fill these slots once
    ''' InitializeComponent has created the controls.
    ''' </summary>
    Public CcLbl(0) As System.Windows.Forms.Label
    Public Command1(3) As System.Windows.Forms.Button
    Public Command10(1) As System.Windows.Forms.Button
    Public Command2(1) As System.Windows.Forms.Button
    Public Command3(1) As System.Windows.Forms.Button
    Public Command6(1) As System.Windows.Forms.Button
    Public Command7(1) As System.Windows.Forms.Button
    Public Command8(1) As System.Windows.Forms.Button
    Public ConvertMenu(1) As System.Windows.Forms.ToolStripMenuItem
    Public FrmPoiImport(1) As System.Windows.Forms.ToolStripMenuItem
    Public Label1(1) As System.Windows.Forms.Label
    Public Label2(8) As System.Windows.Forms.Label
    Public Label5(1) As System.Windows.Forms.Label
    Public MnOp(4) As System.Windows.Forms.ToolStripMenuItem
    Public MnOpInout(2) As System.Windows.Forms.ToolStripMenuItem
    Public MnPrm(8) As System.Windows.Forms.ToolStripMenuItem
    Public Mnu(9) As System.Windows.Forms.ToolStripMenuItem
    Public Mnutypimport(3) As System.Windows.Forms.ToolStripMenuItem
    Public Option1(1) As System.Windows.Forms.RadioButton
    Public Text1(8) As System.Windows.Forms.TextBox
    Public Text2(1) As System.Windows.Forms.TextBox
    Public mnfic(15) As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents EffacerLaGrilleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents AProposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SansToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents BaseCampCoordPhotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OzipltToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GpxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents MiseÀJourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private Const Nom_Fic_exe As String = "Poi_Base.exe"

    Private Const Ficweb_maj As String = "http://updates.example/DOC_SML/POI_base/Poi_Base.exe.maj"
    Private Const Adresse_Maj As String = "http://updates.example/DOC_SML/POI_base/"
    Const TailleMax As Integer = 9
    Private Const BIF_returnonlyfsdirs As Integer = &H1
    Private Const BIF_dontgobelowdomain As Integer = &H2
	Private Const BIF_editbox As Integer = &H10
	Private Const LOCALE_USER_DEFAULT As Integer = &H400
    Private WebOK As Boolean
    Private Const SW_SHOWNORMAL As Integer = 1

    Dim TEntetes As String = ""
    Dim NomComplet As String = ""
    Dim LigneActive As Integer
    ''' <summary>
    ''' This is True only during the InitializeComponent call in the constructor and False at every
    ''' other time.
    ''' </summary>
    Private isInitializingComponent As Boolean

    ''' <summary>
    ''' If the stored form is missing or disposed, the getter builds a new one, so a closed form
    ''' never comes back. For example, after ReleaseResources has disposed the form, the next access
    ''' returns a brand-new Form1.
    ''' </summary>
    Public Shared Property DefInstance() As Form1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised around New so that the constructor stores Me. The assignment
                ' on the next line then stores that same object again.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form1()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As Form1)
            ' The setter accepts any value without disposing the previous form. Assigning Nothing
            ' makes the next Get create a new instance.
            m_vb6FormDefInstance = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        ' Only a form built while no default exists can claim the slot. Later instances leave the
        ' existing default untouched.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' Outside the getter, a form becomes the default only when Form1 declares the
                    ' program's entry point. If EntryPoint is Nothing, the resulting exception is
                    ' swallowed and nothing is registered.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If

        ' The version check runs before any control is built. If the version is below 4, the code
        ' shows the message and then ends the whole process with exit code 0, so the constructor
        ' never finishes.
        If Module1.TestVersion() < 4 Then
            MsgBox("version de Framework au moins égale à 4.0 demandée", MsgBoxStyle.OkOnly)
            System.Environment.Exit(0)
        End If

        ' This flag is raised around InitializeComponent so that code reading it can tell designer
        ' setup apart from later changes.
        isInitializingComponent = True
        InitializeComponent()
        isInitializingComponent = False
        ' These array setups run only after InitializeComponent has finished, at a point where the
        ' designer controls already exist.
        Initializemnfic()
        InitializeText2()
        InitializeText1()
        InitializeOption1()
        InitializeMnutypimport()
        InitializeMnu()
        InitializeMnPrm()
        InitializeMnOpInout()
        InitializeMnOp()
        InitializeLabel5()
        InitializeLabel2()
        InitializeLabel1()
        InitializeFrmPoiImport()
        InitializeConvertMenu()
        InitializeCommand8()
        InitializeCommand7()
        InitializeCommand3()
        InitializeCommand2()
        InitializeCommand10()
        InitializeCommand1()
        InitializeCcLbl()
    End Sub

    ''' <summary>
    ''' This handler disposes the form as soon as it closes. Because of that, DefInstance sees
    ''' IsDisposed on its next use and builds a replacement.
    ''' </summary>
    Private Sub ReleaseResources(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Dispose(True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The components container is released only on explicit disposal and only if the designer
        ' created one. MyBase.Dispose is called in every case.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
