' Declares the designer half of a Windows form: its controls as WithEvents fields so event
' handlers can attach to them, the cleanup of its component container, and state fields shared
' with the rest of the class. The control fields have no initializer and hold Nothing until
' assigned, so the constructor calls InitializeComponent before anything else. The remaining
' fields start from fixed defaults: empty strings, cleared flags and a zero counter.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization, and a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, so the form's own handle and resources are always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ResizeA1 As System.Windows.Forms.PictureBox
    Friend WithEvents ResizeB As System.Windows.Forms.PictureBox
    Friend WithEvents ResizeA As System.Windows.Forms.PictureBox
    Friend WithEvents ThumbnailEnd As System.Windows.Forms.PictureBox
    Friend WithEvents ThumbnailStart As System.Windows.Forms.PictureBox
    Friend WithEvents LblTime2Value As System.Windows.Forms.Label
    Friend WithEvents LblTime2 As System.Windows.Forms.Label
    Friend WithEvents LblTime1Value As System.Windows.Forms.Label
    Friend WithEvents LblTime1 As System.Windows.Forms.Label
    Friend WithEvents LblTime3Value As System.Windows.Forms.Label
    Friend WithEvents LblTime3 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PnlOutput As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BtnSetOutputFile As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents HScrollBar2 As CustomScrollBar.ScrollBarEx
    Friend WithEvents HScrollBar1 As CustomScrollBar.ScrollBarEx
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LblTimeEnd As System.Windows.Forms.Label
    Friend WithEvents LblFrameEnd As System.Windows.Forms.Label
    Friend WithEvents FrameEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblTimeStart As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents FrameStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtDestinationFile As System.Windows.Forms.TextBox
    Friend WithEvents tbMaximize As System.Windows.Forms.PictureBox
    Friend WithEvents PnlPresetFpsVelocity As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblPreset As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FPS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Velocity As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Created when the field initializers run, and declared WithEvents so Handles clauses
    ''' elsewhere in the class can react to its events.
    ''' </summary>
    Public WithEvents Encode As New Dalritec.Encode
    Public Videos As New List(Of Video)

    ''' <summary>
    ''' Captures every value of the Preset enum once per form instance, ordered by underlying value
    ''' as Enum.GetValues returns them.
    ''' </summary>
    Dim Presets As Preset() = [Enum].GetValues(GetType(Preset))
    ''' <summary>
    ''' Stays an empty string until some other code assigns a path.
    ''' </summary>
    Public _ffmpeg As String = ""
    Private _ffmbc As String = ""

    Public PresetResolutions As New List(Of Dalritec.Preset)
    Dim MoveMouseDown As Boolean

    Dim MoveX As Single
    Dim MoveY As Single

    Dim IsMouseOnGrid As Boolean = False
    Dim CancelTiProgress As Boolean = False
    ''' <summary>
    ''' An Int16 counter starting at zero, so it can hold at most 32767.
    ''' </summary>
    Dim CurrentVideoEncoding As Int16 = 0
    Dim Encoding As Boolean = False
    Dim myLocalAppDataFolder As String = ""
    Dim SomeRowIsSelected As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run first so the control fields are set before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
