''' <summary>
''' Preset holds the settings that describe one encoding preset: a name taken from ePresetName,
''' resolution and bitrate fields, and audio settings. Each constructor sets only the name, and some
''' of them also set the resolution text and Mbps. The string constructor turns text into an
''' ePresetName value. Several properties convert values as they are stored, so what a caller reads
''' back can differ in type or form from what it assigned.
''' </summary>
Public Class Preset
    ''' <summary>
    ''' Members number from 0 in declared order. _3GP needs its leading underscore because an
    ''' identifier cannot begin with a digit.
    ''' </summary>
    Enum Extension As Integer
        FLM
        AVI
        SWF
        GXF
        MKV
        _3GP
    End Enum
    ''' <summary>
    ''' The string constructor below compares its text with these member names spelled exactly as
    ''' written.
    ''' </summary>
    Enum ePresetName
        As_Original
        Apple_ProRes_422
        Avid_DNxHD_220M
        Avid_DNxHD_175M
        Avid_DNxHD_145M
        Avid_DNxHD_100M
        Avid_DNxHD_90M
        Avid_DNxHD_60M
        Avid_DNxHD_36M
        XDCAM_HD_50M
        H264_H444
        H264_H422
        H264_HQ
        H264_BASE
        H264_PROXY
        RAW_VIDEO
    End Enum
    Enum eFormat
        Adobe_Filmstrip
        AVI
        DV
        FLASH
        FLASH_VIDEO
        GXF
        Matroska
        MOV_QUICKTIME
        MPEG1
        MPEG4
        MXF
    End Enum

    Enum eVideoCodec
        Apple_ProRes
        Avid_1p1
        AYUV
        Cirrus_Logic_AccuPak
        DNxHD
        DV
        FLASH_VIDEO
        H261
        H263
        H264
        HuffYUV
        MJPEG
        MJPEG_lossless
        MPEG1
        MPEG2
        MPEG4
        R10K_AJA_Kona_10bit
        R210_Quicktime_Uncompressed_RGB_10bit
        Raw_Video
        RealVideo1
        RealVideo2
        Sorenson_Vector_Quantizer_1
        v210_QuickTime_uncompressed_422_10bit
        v308_QuickTime_uncompressed_444
        v408_QuickTime_uncompressed_4444
        v410_QuickTime_uncompressed_444_10Bit
        Windows_Media_Video_7
        Windows_Media_Video_8
    End Enum

    Public Property Name As ePresetName

    Public Property FileExtension As String

    ''' <summary>
    ''' The empty-string default means a preset built with only a name reads back "" here rather
    ''' than Nothing.
    ''' </summary>
    Public Property Resolutions As String = ""
    Public Property Mbps As Integer
    Public Property VideoCodec As eVideoCodec
    Public Property ColorSpace As String
    ''' <summary>
    ''' The property is typed Object but the backing field is a String, so the setter passes any
    ''' value through CStr. Setting 1080 therefore reads back as the String "1080".
    ''' </summary>
    Public Property Resolution As Object
        Get
            Return _Resolution
        End Get
        Set(ByVal value As Object)
            _Resolution = CStr(value)
        End Set
    End Property
    Private _Resolution As String


    ''' <summary>
    ''' Width is exposed as Integer but stored as Short. CShort throws OverflowException for values
    ''' outside -32768 to 32767, so setting 40000 fails while 3840 is kept.
    ''' </summary>
    Public Property ResolutionW As Integer
        Get
            Return _ResolutionW
        End Get
        Set(ByVal value As Integer)
            _ResolutionW = CShort(value)
        End Set
    End Property
    Private _ResolutionW As Short


    ''' <summary>
    ''' Height uses the same narrowing to Short, with the same overflow range as ResolutionW.
    ''' </summary>
    Public Property ResolutionH As Integer
        Get
            Return _ResolutionH
        End Get
        Set(ByVal value As Integer)
            _ResolutionH = CShort(value)
        End Set
    End Property
    Private _ResolutionH As Short


    Public Property AspectRatio As String
    Public Property Framerate As Double
    Public Property VideoBitRate As Double
    Public Property AudioCodec As String
    Public Property AudioHz As Short
    Public Property AudioChannels As Short
    Public Property AudioBits As Short
        Get
            Return _AudioBits
        End Get
        Set(ByVal value As Short)
            _AudioBits = value
        End Set
    End Property
    Private _AudioBits As Short
    ''' <summary>
    ''' The text is parsed with CDbl, which uses the current culture, and is read back through CStr
    ''' of that Double. "128" round-trips unchanged, "128.0" reads back as "128", and non-numeric
    ''' text throws InvalidCastException.
    ''' </summary>
    Public Property AudioBitRate As String
        Get
            Return CStr(_AudioBitRate)
        End Get
        Set(ByVal value As String)
            _AudioBitRate = CDbl(value)
        End Set
    End Property
    Private _AudioBitRate As Double

    ''' <summary>
    ''' Mbps defaults to 0 when omitted.
    ''' </summary>
    Public Sub New(ByVal Name As ePresetName, ByVal Resolutions As String, Optional ByVal Mbps As Integer = 0)
        Me.Name = Name
        Me.Resolutions = Resolutions
        Me.Mbps = Mbps
    End Sub

    ''' <summary>
    ''' This sets the same three properties as the constructor above; Format is not kept on the
    ''' object.
    ''' </summary>
    Public Sub New(ByVal Format As eFormat, ByVal Name As ePresetName, ByVal Resolutions As String, Optional ByVal Mbps As Integer = 0)
        Me.Name = Name
        Me.Resolutions = Resolutions
        Me.Mbps = Mbps
    End Sub

    Public Sub New(ByVal Name As ePresetName)
        Me.Name = Name
    End Sub

    ''' <summary>
    ''' Only the strings tested below are mapped. Any other text, including the names of enum
    ''' members that have no branch here, leaves Name at its default of 0, which is As_Original.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        If Name = "Apple_ProRes_422" Then
            Me.Name = ePresetName.Apple_ProRes_422
        ElseIf Name = "As_Original" Then
            Me.Name = ePresetName.As_Original
        ElseIf Name = "RAW_VIDEO" Then
            Me.Name = ePresetName.RAW_VIDEO
        ElseIf Name = "Avid_DNxHD_220M" Then
            Me.Name = ePresetName.Avid_DNxHD_220M
        ElseIf Name = "Avid_DNxHD_145M" Then
            Me.Name = ePresetName.Avid_DNxHD_145M
        ElseIf Name = "Avid_DNxHD_36M" Then
            Me.Name = ePresetName.Avid_DNxHD_36M
        ElseIf Name = "Avid_DNxHD_100M" Then
            Me.Name = ePresetName.Avid_DNxHD_100M
        ElseIf Name = "H264_BASE" Then
            Me.Name = ePresetName.H264_BASE
        ElseIf Name = "H264_H422" Then
            Me.Name = ePresetName.H264_H422
        ElseIf Name = "H264_H444" Then
            Me.Name = ePresetName.H264_H444
        ElseIf Name = "H264_HQ" Then
            Me.Name = ePresetName.H264_HQ
        ElseIf Name = "H264_PROXY" Then
            Me.Name = ePresetName.H264_PROXY
        ElseIf Name = "XDCAM_HD_50M" Then
            Me.Name = ePresetName.XDCAM_HD_50M
        End If
    End Sub

End Class
