' Holds the designer-side state of the application's main form: disposal of its component
' container, the control fields wired with WithEvents, and the shared fields the rest of the
' form's code reads and writes. Those shared fields cover cryptography objects, paths to external
' tool binaries, the video list and encoder, RED and CineForm source state, and mouse-drag
' bookkeeping. The constructor only runs InitializeComponent, so every control field stays Nothing
' until that call assigns it. Objects built by field initializers, such as the encoder, command
' executor, license, resolutions and crypto providers, already exist before the constructor body
' runs.
Imports System.Drawing.Image
Imports System.Threading
Imports System.Text
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports PresentationControls
Imports System.Management
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainWindow
    Inherits Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the components throws, so the
        ' form's own resources are still released.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched, so only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses; each field is Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents AddDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSecuenceOfImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents picBar As System.Windows.Forms.PictureBox
    Friend WithEvents tiForm As System.Windows.Forms.Timer
    Friend WithEvents tiCheckh265 As System.Windows.Forms.Timer
    Friend WithEvents pnlCF As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents kBrightness As AuSharp.Knob
    Friend WithEvents kGamma As AuSharp.Knob
    Friend WithEvents kContrast As AuSharp.Knob
    Friend WithEvents lblGamma As System.Windows.Forms.Label
    Friend WithEvents lblContrast As System.Windows.Forms.Label
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents PreviewMP As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents kSaturation As AuSharp.Knob
    Friend WithEvents lblSaturation As System.Windows.Forms.Label
    Friend WithEvents chkMP As System.Windows.Forms.CheckBox
    Friend WithEvents chkXAVC As System.Windows.Forms.CheckBox
    Friend WithEvents chkCineform As System.Windows.Forms.CheckBox
    Friend WithEvents pnlPreviews As System.Windows.Forms.Panel
    Friend WithEvents pnlPreview2 As System.Windows.Forms.Panel
    Friend WithEvents pnlPreview1 As System.Windows.Forms.Panel
    Friend WithEvents picPreview1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPreview2 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizePB3 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizePB2 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizePB1 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizePA3 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizePA2 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizePA1 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizeM2 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizeM1 As System.Windows.Forms.PictureBox
    Friend WithEvents lSaturation As System.Windows.Forms.PictureBox
    Friend WithEvents lGamma As System.Windows.Forms.PictureBox
    Friend WithEvents lBrightness As System.Windows.Forms.PictureBox
    Friend WithEvents lContrast As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents tiValidar As System.Windows.Forms.Timer

    'variables for encrypt-Desencript
    Private des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
    ''' <summary>
    ''' These crypto objects are created with the form and kept for its lifetime; encrypt is left
    ''' unassigned here and must be set before anything uses it.
    ''' </summary>
    Private hashmd5 As New System.Security.Cryptography.MD5CryptoServiceProvider
    Private myKey As Integer = 1979

    Private encrypt As System.Security.Cryptography.ICryptoTransform

    ''' <summary>
    ''' Created at field initialization, so Handles clauses on its events are active as soon as the
    ''' form exists; Videos starts as an empty list.
    ''' </summary>
    Public WithEvents Encode As New Encode
    Public Videos As New List(Of Video)()

    'variables for bin files
    Dim Presets As Preset() = DirectCast(System.Enum.GetValues(GetType(Preset)), Preset())
    Public _ffmpeg As String = ""
    Private _ffmbc As String = ""
    Public _simpledcraw As String = ""
    Public _tappencoder As String = ""
    Public _divx265 As String = ""
    Public _mkvmerge As String = ""
    Public _mp4box As String = ""
    ''' <summary>
    ''' Unlike the tool paths above, these four start as Nothing rather than ""; VB's = comparison
    ''' with "" treats both alike, but calling a member such as Length on them would throw.
    ''' </summary>
    Public _dlljs As String
    Public _dlllibeay32 As String
    Public _dlllibgpac As String
    Public _dllssleay32 As String
    Public _r2cf As String = ""
    Public _cffarm As String = ""
    Public EncodingToFromCF As Boolean = False

    Public RedFile As String = ""            'Ruta del archivo a decodificar
    Public RedFilename As String = ""            'Ruta del archivo a decodificar
    ''' <summary>
    ''' RedToDpxCompleted and CFToDpxCompleted both start at 2, so any check on them sees that value
    ''' before other code assigns them.
    ''' </summary>
    Public RedToDpxCompleted As Int16 = 2
    Public RedVideo As Video

    Public CFFile As String = ""            'Ruta del archivo a decodificar
    Public CFFilename As String = ""            'Ruta del archivo a decodificar
    Public CFToDpxCompleted As Int16 = 2
    Public CFVideo As Video

    Public PresetResolutions As New List(Of Dalritec.Preset)

    ' variables for movement of form with mouse down
    Private MoveMouseDown As Boolean
    Private MoveX As Single
    Private MoveY As Single

    ' varuables for control of real time progress
    Private IsMouseOnGrid As Boolean = False

    Private CancelTiProgress As Boolean = False

    Private CurrentVideoEncoding As Int16 = 0
    Private Encoding As Boolean = False
    Private myLocalAppDataFolder As String = ""
    Private ColormatrixIndex As Integer = 0

    Private License As New License()
    Dim Resolutions As New Resolutions

    Private WithEvents _commandExecutor As New CommandExecutor

    'variables for h265 process
    Private h265CurrentVideo As Video
    ''' <summary>
    ''' A fresh, empty ProcessStartInfo; its file name and arguments must be filled in before it can
    ''' start a process.
    ''' </summary>
    Private divx265process As New ProcessStartInfo
    Private h265executed As Boolean = False

    Private SyncedLeft As Integer
    Private SyncedCursorX As Integer
    Private SyncedTop As Integer
    Private SyncedCursorY As Integer
    Private DragLeft As Integer
    Private DragTop As Integer
    Private SomeRowIsSelected As Boolean = False

    ''' <summary>
    ''' InitializeComponent must stay the first statement, because code placed before it would find
    ''' every control field still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
