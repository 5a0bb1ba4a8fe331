<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RAWConverter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form still releases its window handle and controls even
        ' if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched; only the base cleanup runs then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnSavePreset As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pnlWait As System.Windows.Forms.Panel
    Friend WithEvents txtRAWAddAudioFile As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnAddAudio As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog3 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' This initializer runs inside the implicit base constructor call, before InitializeComponent,
    ''' so the instance exists before any control is created. Because it is WithEvents, assigning a
    ''' new Encode moves every Handles-bound handler to the new instance and drops them from the old
    ''' one.
    ''' </summary>
    Public WithEvents Encode As Encode = New Encode

    Public Video As Video
    ''' <summary>
    ''' The list is created with the form, so it is empty but never Nothing at the start.
    ''' </summary>
    Public RAWFiles As New List(Of RAWFile)
    Private Encoding As Boolean = False ' Zeigt an, ob die Liste der RAW Dateien abgearbeitet wird
    Private CancelTiProgress As Boolean = False
    Private AllEncodesCompleted As Boolean = False
    Private TotalFilesToConvert As Integer = 0
    Private Auto As Boolean = False
    ' Index des selektierten Videos. Wird im Windows Explorer ausgewählt und via Commandline Argument
    ' an das Programm weitergegeben. Oder via Drag & Drop
    Public MainWindowVideoIndex As Integer = -1
    ''' <summary>
    ''' The setting is read once, when the form is constructed. Changing My.Settings.RAWColorspace
    ''' later does not update this field until a new form is created.
    ''' </summary>
    Private ColorSpaceIndex As Integer = My.Settings.RAWColorspace
    Private CanRemoveItems As Boolean = True ' Temporär zum Löschen der Items in der DGV
    Private DoPreview As Boolean = false ' Zeigt an, ob Content in den PictureBoxes gezeigt werden soll
    Private PreviewFile As String = "" ' Gibt an, welches RAW File zum Preview ausgewählt ist
    ''' <summary>
    ''' These six Auto fields have no initializer, so they are Nothing rather than an empty string
    ''' until a value is stored. Code reading them must allow for Nothing.
    ''' </summary>
    Private AutoUD_rgb_r As String ' Wenn Auto WB Filter im Preview aktiv ist, wird der Temp Wert hier gespeichert
    Private AutoUD_rgb_g As String ' Wenn Auto WB Filter im Preview aktiv ist, wird der Temp Wert hier gespeichert
    Private AutoUD_rgb_b As String ' Wenn Auto WB Filter im Preview aktiv ist, wird der Temp Wert hier gespeichert
    Private AutoUD_rgb_g2 As String ' Wenn Auto WB Filter im Preview aktiv ist, wird der Temp Wert hier gespeichert
    Private AutoSaturation As String ' Wenn Auto Saturation Filter im Preview aktiv ist, wird der Temp Wert hier gespeichert
    Private autodarkness As String ' Wenn Auto Darnkess Filter im Preview aktiv ist, wird der Temp Wert hier gespeichert
    ''' <summary>
    ''' All three saved indexes start at 0, the first entry of their combo boxes.
    ''' </summary>
    Private cmbWBIndex As Int16 = 0
    Private cmbInterpolationIndex As Int16 = 0
    Private cmbGammaIndex As Int16 = 0
    ''' <summary>
    ''' An ArrayList holds items as Object, so each item must be cast back to its type when read.
    ''' </summary>
    Private files As New ArrayList
    Private listDGVR As New List(Of DataGridViewRow)
    ''' <summary>
    ''' This starts as Nothing, unlike PreviewFile, which starts as an empty string. A check that
    ''' tests only for an empty string misses the unset case.
    ''' </summary>
    Private strDestination As String
    Private FilesProcessed As Boolean = False ' Gibt an ob die selektierten zu konvertierenden Dateien
    ' im Hintergrund verschoben werden müssen oder nicht. Wurde die Auswahl noch nicht bearbeitet, so
    ' werden sie aufgrund ihrer Ablage gruppiert. Erst dann werden sie in den gemappten Laufwerken
    ' aufbereitet und abgespeichert
    Private MoveMouseDown As Boolean
    Private MoveX As Single
    Private MoveY As Single
    Private IsMouseOnGrid As Boolean = False ' Damit die Spaces nur gelöscht werden, wenn der User nicht in der Grid tätig ist
    Private SomeRowIsSelected As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any designer field is used. The field initializers
    ''' above, including the settings read and the Encode instance, have already run by this point.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
