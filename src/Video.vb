''' <summary>
''' Holds everything known about one input video: source metadata and tags, the chosen preset and
''' output options, and live encoding state such as progress, timing and a cancel flag. It also
''' holds a trim range given in frames and the options for an image-sequence (RAW) source. Almost
''' every member is a private field behind a pass-through property, so values are only as good as
''' what callers assign. The one derived value, NewDurationInSeconds, is recomputed from
''' EncodingStartAt, EncodingEndAt and Framerate whenever DurationInSeconds, EncodingStartAt or
''' EncodingEndAt is set, so Framerate should be assigned first.
''' </summary>
Public Class Video

    Private _File As String
    Private _Filename As String
    Private _Extension As String
    Private _Length As String
    Private _Resolution As String
    ''' <summary>
    ''' These fields are held as Short while the ResolutionW and ResolutionH properties take
    ''' Integer, so setting a value outside -32768 to 32767 throws OverflowException in the setter.
    ''' </summary>
    Private _ResolutionW As Short
    Private _ResolutionH As Short
    Private _ColorSpace As String

    Private _VideoCodec As String
    Private _VideoBitRate As String

    Private _AudioCodec As String
    ''' <summary>
    ''' Short, like the two fields after it, so each holds values only up to 32767.
    ''' </summary>
    Private _AudioHz As Short
    Private _AudioChannels As Short
    Private _AudioBits As Short
    Private _AudioBitRate As String
    Private _Filesize As String
    Private _Duration As String
    Private _DurationInSeconds As Integer
    Private _Framerate As Double
    Private _Bitrate As String
    Private _Title As String
    Private _Author As String
    Private _Copyright As String
    Private _Comment As String
    Private _Footage As String
    Private _Producer As String
    Private _Music As String

    Private _Preset As MainWindow.Preset
    ''' <summary>
    ''' Nothing until a list is assigned; this class never creates one.
    ''' </summary>
    Private _CannotConvertToPreset As List(Of MainWindow.Preset)
    Private _Progress As Integer = 0
    Private _Encoding As Boolean = False
    ''' <summary>
    ''' Only stored; no member of this class acts on it.
    ''' </summary>
    Private _RequestedCancel As Boolean = False
    Private _ResolutionInt As Resolution
    Private _AspectRatioInt As Resolution
    Private _OutputResolutions As Resolutions
    Private _OutputPresets As Presets

    ''' <summary>
    ''' Nothing for a DateTime means DateTime.MinValue, so an unset time reads as MinValue rather
    ''' than as a null.
    ''' </summary>
    Private _h265LastEncode As DateTime = Nothing
    Private _h265LastEncoded As Boolean = False
    Private _h265LastEncodedSeconds As Integer
    Private _h265MaxEncodedSeconds As Integer

    ''' <summary>
    ''' Public fields, readable and writable directly as well as through the EncodingStart and
    ''' EncodingEnd properties, which wrap the same storage.
    ''' </summary>
    Public _EncodingStart As DateTime
    Public _EncodingEnd As DateTime
    ''' <summary>
    ''' These three count seconds in a Short, so each holds at most 32767 seconds, a little over
    ''' nine hours.
    ''' </summary>
    Private _EncodingRemainingSecs As Short = 0
    Private _EncodingEstimatedSecs As Short = 0
    Private _EncodingCompleteInSecs As Short = 0
    ''' <summary>
    ''' Public, so writing _EncodingStartAt or _EncodingEndAt directly skips the property setters
    ''' and leaves NewDurationInSeconds unchanged.
    ''' </summary>
    Public _EncodingStartAt As Integer = 0
    Public _EncodingEndAt As Integer
    ''' <summary>
    ''' Length of the trimmed range in seconds, derived from the frame range; the EncodingEndAt
    ''' setter shows the rule.
    ''' </summary>
    Private _NewDurationInSeconds As Integer
    Private _EncodedFile As String 'Location of EncodedFile
    Private _EncodedFileManualSpecified As Boolean 'Whether is the location specified manualy or automatic
    Private _EncodingFinished As Boolean = False
    Private _EncodingFramerate As Double = 0
    Private _EncodingVelocity As Integer = 100 'FPS velocity (CPU Load) in percent
    ''' <summary>
    ''' Defaults to False, so a video counts as not valid until a caller sets it.
    ''' </summary>
    Private _IsValid As Boolean

    Private _IsRawSequence As Boolean = False
    Private _RAWFiles As List(Of RAWFile)
    Private _RAWPathDestination As String
    ''' <summary>
    ''' Defaults to 0 and is stored without interpretation, as are _RAWColorspace and
    ''' _ColormatrixIndex.
    ''' </summary>
    Private _RAWPostAction As Short = 0
    Private _RAW_4 As Boolean
    Private _RAW_d As Boolean
    Private _RAW_AWB As Boolean
    Private _RAWColorspace As Short = 0
    Private _ColormatrixIndex As Integer = 0

    ''' <summary>
    ''' Typed Object but backed by a String field, so an assigned value is converted to text on set
    ''' (an Integer 5 reads back as "5"), and a type with no string conversion throws
    ''' InvalidCastException. Filename, Length, Resolution, Filesize, Duration, Bitrate and the tag
    ''' properties work the same way.
    ''' </summary>
    Public Property File() As Object
        Get
            Return _File
        End Get
        Set(ByVal value As Object)
            _File = value
        End Set
    End Property
    Public Property Filename() As Object
        Get
            Return _Filename
        End Get
        Set(ByVal value As Object)
            _Filename = value
        End Set
    End Property
    Public Property Extension() As String
        Get
            Return _Extension
        End Get
        Set(ByVal value As String)
            _Extension = value
        End Set
    End Property
    Public Property Length() As Object
        Get
            Return _Length
        End Get
        Set(ByVal value As Object)
            _Length = value
        End Set
    End Property
    ''' <summary>
    ''' Resolution is the text form, while ResolutionW and ResolutionH hold the numbers; nothing
    ''' here keeps the two in step.
    ''' </summary>
    Public Property Resolution() As Object
        Get
            Return _Resolution
        End Get
        Set(ByVal value As Object)
            _Resolution = value
        End Set
    End Property
    Public Property ResolutionW() As Integer
        Get
            Return _ResolutionW
        End Get
        Set(ByVal value As Integer)
            _ResolutionW = value
        End Set
    End Property
    Public Property ResolutionH() As Integer
        Get
            Return _ResolutionH
        End Get
        Set(ByVal value As Integer)
            _ResolutionH = value
        End Set
    End Property
    Public Property ColorSpace() As String
        Get
            Return _ColorSpace
        End Get
        Set(ByVal value As String)
            _ColorSpace = value
        End Set
    End Property

    Public Property VideoCodec() As String
        Get
            Return _VideoCodec
        End Get
        Set(ByVal value As String)
            _VideoCodec = value
        End Set
    End Property
    Public Property VideoBitRate() As String
        Get
            Return _VideoBitRate
        End Get
        Set(ByVal value As String)
            _VideoBitRate = value
        End Set
    End Property

    Public Property AudioCodec() As String
        Get
            Return _AudioCodec
        End Get
        Set(ByVal value As String)
            _AudioCodec = value
        End Set
    End Property
    Public Property AudioHz() As Short
        Get
            Return _AudioHz
        End Get
        Set(ByVal value As Short)
            _AudioHz = value
        End Set
    End Property
    Public Property AudioChannels() As Short
        Get
            Return _AudioChannels
        End Get
        Set(ByVal value As Short)
            _AudioChannels = value
        End Set
    End Property
    Public Property AudioBits() As Short
        Get
            Return _AudioBits
        End Get
        Set(ByVal value As Short)
            _AudioBits = value
        End Set
    End Property
    Public Property AudioBitRate() As String
        Get
            Return _AudioBitRate
        End Get
        Set(ByVal value As String)
            _AudioBitRate = value
        End Set
    End Property

    Public Property Filesize() As Object
        Get
            Return _Filesize
        End Get
        Set(ByVal value As Object)
            _Filesize = value
        End Set
    End Property
    ''' <summary>
    ''' Duration is the text form; DurationInSeconds is the numeric one and is set separately.
    ''' </summary>
    Public Property Duration() As Object
        Get
            Return _Duration
        End Get
        Set(ByVal value As Object)
            _Duration = value
        End Set
    End Property
    Public Property DurationInSeconds() As Integer
        Get
            Return _DurationInSeconds
        End Get
        Set(ByVal value As Integer)
            _DurationInSeconds = value
            ' The recompute ignores the assigned duration and works from the trim frames instead.
            ' With Framerate 0 the divisions give NaN or Infinity, and converting that to Integer
            ' throws OverflowException. The Try swallows it, so NewDurationInSeconds keeps its
            ' previous value while _DurationInSeconds is still stored.
            Try
                NewDurationInSeconds = _EncodingEndAt / Framerate - EncodingStartAt / Framerate
            Catch ex As Exception

            End Try

        End Set
    End Property
    ''' <summary>
    ''' Divisor for every frame-to-second conversion here; changing it does not recompute
    ''' NewDurationInSeconds, so set it before the trim range.
    ''' </summary>
    Public Property Framerate() As Double
        Get
            Return _Framerate
        End Get
        Set(ByVal value As Double)
            _Framerate = value
        End Set
    End Property

    Public Property Bitrate() As Object
        Get
            Return _Bitrate
        End Get
        Set(ByVal value As Object)
            _Bitrate = value
        End Set
    End Property

    Public Property Title() As Object
        Get
            Return _Title
        End Get
        Set(ByVal value As Object)
            _Title = value
        End Set
    End Property
    Public Property Author() As Object
        Get
            Return _Author
        End Get
        Set(ByVal value As Object)
            _Author = value
        End Set
    End Property
    Public Property Copyright() As Object
        Get
            Return _Copyright
        End Get
        Set(ByVal value As Object)
            _Copyright = value
        End Set
    End Property

    Public Property Comment() As Object
        Get
            Return _Comment
        End Get
        Set(ByVal value As Object)
            _Comment = value
        End Set
    End Property
    Public Property Footage() As Object
        Get
            Return _Footage
        End Get
        Set(ByVal value As Object)
            _Footage = value
        End Set
    End Property
    Public Property Producer() As Object
        Get
            Return _Producer
        End Get
        Set(ByVal value As Object)
            _Producer = value
        End Set
    End Property
    Public Property Music() As Object
        Get
            Return _Music
        End Get
        Set(ByVal value As Object)
            _Music = value
        End Set
    End Property

    Public Property Progress() As Integer
        Get
            Return _Progress
        End Get
        Set(ByVal value As Integer)
            _Progress = value
        End Set
    End Property
    Public Property Preset() As MainWindow.Preset
        Get
            Return _Preset
        End Get
        Set(ByVal value As MainWindow.Preset)
            _Preset = value
        End Set
    End Property
    Public Property CannotConvertToPreset() As List(Of MainWindow.Preset)
        Get
            Return _CannotConvertToPreset
        End Get
        Set(ByVal value As List(Of MainWindow.Preset))
            _CannotConvertToPreset = value
        End Set
    End Property
    Public Property RequestedCancel() As Boolean
        Get
            Return _RequestedCancel
        End Get
        Set(ByVal value As Boolean)
            _RequestedCancel = value
        End Set
    End Property
    ''' <summary>
    ''' Encoding, EncodingFinished, RequestedCancel and Progress are independent flags and counters;
    ''' no setter here checks or changes another.
    ''' </summary>
    Public Property Encoding() As Boolean
        Get
            Return _Encoding
        End Get
        Set(ByVal value As Boolean)
            _Encoding = value
        End Set
    End Property
    Public Property EncodingStart() As DateTime
        Get
            Return _EncodingStart
        End Get
        Set(ByVal value As DateTime)
            _EncodingStart = value
        End Set
    End Property
    Public Property EncodingEnd() As DateTime
        Get
            Return _EncodingEnd
        End Get
        Set(ByVal value As DateTime)
            _EncodingEnd = value
        End Set
    End Property
    Public Property EncodingRemainingSecs() As Short
        Get
            Return _EncodingRemainingSecs
        End Get
        Set(ByVal value As Short)
            _EncodingRemainingSecs = value
        End Set
    End Property
    Public Property EncodingEstimatedSecs() As Short
        Get
            Return _EncodingEstimatedSecs
        End Get
        Set(ByVal value As Short)
            _EncodingEstimatedSecs = value
        End Set
    End Property
    Public Property EncodingCompleteInSecs() As Short
        Get
            Return _EncodingCompleteInSecs
        End Get
        Set(ByVal value As Short)
            _EncodingCompleteInSecs = value
        End Set
    End Property
    Public Property EncodingStartAt() As Integer
        Get
            Return _EncodingStartAt
        End Get
        Set(ByVal value As Integer)
            _EncodingStartAt = value
            ' Example: EndAt 3000, StartAt 600 and Framerate 25 give 3000 / 25 - 600 / 25 = 120 -
            ' 24 = 96 seconds, and a fractional result rounds to the nearest Integer with halves
            ' going to even. There is no zero check here: with Framerate 0 the conversion throws
            ' OverflowException after _EncodingStartAt has already been stored.
            NewDurationInSeconds = _EncodingEndAt / Framerate - EncodingStartAt / Framerate
        End Set
    End Property
    Public Property EncodingEndAt() As Integer
        Get
            Return _EncodingEndAt
        End Get
        Set(ByVal value As Integer)
            _EncodingEndAt = value
            ' CInt rounds half to even, so any framerate from -0.5 to 0.5 counts as zero and takes
            ' the branch that sets 0 instead of dividing.
            If CInt(Framerate) <> 0 Then
                NewDurationInSeconds = _EncodingEndAt / Framerate - EncodingStartAt / Framerate
            Else
                ' This also covers the unset case, since _Framerate starts at 0, so setting the
                ' end frame before the framerate yields 0 here.
                NewDurationInSeconds = 0
            End If

        End Set
    End Property
    ''' <summary>
    ''' The setter stores any value, but a later set of DurationInSeconds, EncodingStartAt or
    ''' EncodingEndAt can overwrite it with the computed length.
    ''' </summary>
    Public Property NewDurationInSeconds() As Integer
        Get
            Return _NewDurationInSeconds
        End Get
        Set(ByVal value As Integer)
            _NewDurationInSeconds = value
        End Set
    End Property

    ''' <summary>
    ''' Like File, any assigned value is converted to text; whether the path was chosen by hand is
    ''' recorded separately in EncodedFileManualSpecified.
    ''' </summary>
    Public Property EncodedFile() As Object
        Get
            Return _EncodedFile
        End Get
        Set(ByVal value As Object)
            _EncodedFile = value
        End Set
    End Property
    Public Property EncodedFileManualSpecified() As Boolean
        Get
            Return _EncodedFileManualSpecified
        End Get
        Set(ByVal value As Boolean)
            _EncodedFileManualSpecified = value
        End Set
    End Property
    Public Property EncodingFinished() As Boolean
        Get
            Return _EncodingFinished
        End Get
        Set(ByVal value As Boolean)
            _EncodingFinished = value
        End Set
    End Property
    ''' <summary>
    ''' Separate from Framerate; none of the duration calculations use it.
    ''' </summary>
    Public Property EncodingFramerate() As Double
        Get
            Return _EncodingFramerate
        End Get
        Set(ByVal value As Double)
            _EncodingFramerate = value
        End Set
    End Property
    Public Property EncodingVelocity() As Integer
        Get
            Return _EncodingVelocity
        End Get
        Set(ByVal value As Integer)
            _EncodingVelocity = value
        End Set
    End Property
    ''' <summary>
    ''' Set by callers; nothing in this class examines the file to derive it.
    ''' </summary>
    Public Property IsValid() As Boolean
        Get
            Return _IsValid
        End Get
        Set(ByVal value As Boolean)
            _IsValid = value
        End Set
    End Property

    ''' <summary>
    ''' Not tied to RAWFiles: setting one does not change the other.
    ''' </summary>
    Public Property IsRawSequence() As Boolean
        Get
            Return _IsRawSequence
        End Get
        Set(ByVal value As Boolean)
            _IsRawSequence = value
        End Set
    End Property


    ''' <summary>
    ''' Nothing until assigned; the getter returns the stored list itself rather than a copy, so
    ''' changes through it affect this video.
    ''' </summary>
    Public Property RAWFiles() As List(Of RAWFile)
        Get
            Return _RAWFiles
        End Get
        Set(ByVal value As List(Of RAWFile))
            _RAWFiles = value
        End Set
    End Property
    Public Property RAWPathDestination() As String
        Get
            Return _RAWPathDestination
        End Get
        Set(ByVal value As String)
            _RAWPathDestination = value
        End Set
    End Property

    Public Property RAWPostAction() As Short
        Get
            Return _RAWPostAction
        End Get
        Set(ByVal value As Short)
            _RAWPostAction = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given with no checks; no member of this class reads RAW_4, RAW_d or RAW_AWB.
    ''' </summary>
    Public Property RAW_4() As Boolean
        Get
            Return _RAW_4
        End Get
        Set(ByVal value As Boolean)
            _RAW_4 = value
        End Set
    End Property
    Public Property RAW_d() As Boolean
        Get
            Return _RAW_d
        End Get
        Set(ByVal value As Boolean)
            _RAW_d = value
        End Set
    End Property

    Public Property RAW_AWB() As Boolean
        Get
            Return _RAW_AWB
        End Get
        Set(ByVal value As Boolean)
            _RAW_AWB = value
        End Set
    End Property

    Public Property RAWColorspace() As Short
        Get
            Return _RAWColorspace
        End Get
        Set(ByVal value As Short)
            _RAWColorspace = value
        End Set
    End Property

    Public Property ColormatrixIndex() As Integer
        Get
            Return _ColormatrixIndex
        End Get
        Set(ByVal value As Integer)
            _ColormatrixIndex = value
        End Set
    End Property
    ''' <summary>
    ''' The output aspect ratio chosen in CmbAspectRatio (its AspectRatio text).
    ''' </summary>
    Public Property AspectRatio() As Resolution
        Get
            Return _AspectRatioInt
        End Get
        Set(ByVal value As Resolution)
            _AspectRatioInt = value
        End Set
    End Property

    Public Property OutputResolutions() As Resolutions
        Get
            Return _OutputResolutions
        End Get
        Set(ByVal value As Resolutions)
            _OutputResolutions = value
        End Set
    End Property
    Public Property OutputPresets() As Presets
        Get
            Return _OutputPresets
        End Get
        Set(ByVal value As Presets)
            _OutputPresets = value
        End Set
    End Property
    Public Property h265LastEncode() As DateTime
        Get
            Return _h265LastEncode
        End Get
        Set(ByVal value As DateTime)
            _h265LastEncode = value
        End Set
    End Property
    Public Property h265LastEncoded() As Boolean
        Get
            Return _h265LastEncoded
        End Get
        Set(ByVal value As Boolean)
            _h265LastEncoded = value
        End Set
    End Property
    Public Property h265LastEncodedSeconds() As Integer
        Get
            Return _h265LastEncodedSeconds
        End Get
        Set(ByVal value As Integer)
            _h265LastEncodedSeconds = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other h265 values, this is stored as given, and no relation between last-encoded
    ''' and maximum seconds is enforced here.
    ''' </summary>
    Public Property h265MaxEncodedSeconds() As Integer
        Get
            Return _h265MaxEncodedSeconds
        End Get
        Set(ByVal value As Integer)
            _h265MaxEncodedSeconds = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty string instead of Nothing, so string methods can be called on it before
    ''' anything is assigned.
    ''' </summary>
    Private _RAWAddAudioFile As String = ""
    Public Property RAWAddAudioFile() As String
        Get
            Return _RAWAddAudioFile
        End Get
        Set(ByVal value As String)
            _RAWAddAudioFile = value
        End Set
    End Property


    Public Sub New(ByVal File As String)
        ' Me.File is the property; the bare File here is the parameter that hides it.
        Me.File = File
        ' Example: a path clips\a.mp4 gives Filename "a.mp4" and Extension ".mp4", dot included.
        Me.Filename = System.IO.Path.GetFileName(File)
        Me.Extension = System.IO.Path.GetExtension(File)
    End Sub
    ''' <summary>
    ''' Leaves every member at its declared default; File, Filename and Extension stay Nothing until
    ''' assigned.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
