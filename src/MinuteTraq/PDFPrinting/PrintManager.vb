Imports acpdfcreatorlib
' Imports aspose = Aspose.Words  ' (unused alias; clashes with the namespace Aspose)
Imports MinutetraqDataClient
Imports MinuteTraqServices
Imports M2Generator
Imports M2Generator.XmlData
Imports Packet4 = M2Generator.XmlData.PacketType4
Imports MinuteTraq39
Imports MinuteTraqMisc35
Imports MinuteTraqMisc35.MinuteTraq39.Support
Imports MinuteTraq.UtilityExtensions
Imports acApager
Imports System.Windows.Forms
Imports System.Drawing.Printing

Namespace PDFPrinting

    ''' <summary>
    ''' Values are bit masks combined with Or; without the Flags attribute, ToString shows a number
    ''' for combinations.
    ''' </summary>
    Public Enum CDINameFileOptions
        NoPrompt = 1
        UseFileName = 2
        Concatenate = 4
        DisableCompression = 8
        EmbedFonts = 16
        BroadcastMessages = 32
        PrintWatermark = 64
        MultilingualSupport = 128
        EncryptDocument = 256
        FullEmbed = 512
        UseTcpIpServer = 1024
        SendByEmail = 2048
        ConfirmOverwrite = 4096
        AppendExisting = 8192
        ''' <summary>
        ''' AddDateTime is 12288, the ConfirmOverwrite and AppendExisting bits together, so a test
        ''' for either bit also matches it.
        ''' </summary>
        AddDateTime = 4096 Or 8192
        AddIdNumber = 16384
        LinearizeForWeb = 32768
        PostProcessing = 65536
        JpegLevelLow = 131072
        JpegLevelMedium = 262144
        ''' <summary>
        ''' JpegLevelHigh is 393216, both JPEG level bits set.
        ''' </summary>
        JpegLevelHigh = 262144 Or 131072
        Colors2GrayScale = 524288
        ConvertHyperlinks = 1048576
        EmbedStandardFonts = 2097152
        EmbedLicensedFonts = 4194304
        Color256Compression = 8388608
        EmbedSimulatedFonts = 16777216
        SendToCreator = 33554432
        ExportToHTML = 67108864
        ExportToRTF = 134217728
        ExportToJPEG = 268435456
        CCITTCompression = 536870912
        EncryptDocument128 = 1073741824
        ''' <summary>
        ''' The sign bit of the 32-bit Integer, &amp;H80000000.
        ''' </summary>
        AutoImageCompression = -2147483648 'Includes image resampling and JPEG Compression
    End Enum

    Public Enum PrintManagerStaus
        NotInstalled
        Disabled
        Waiting
        Receiving
        Batching
    End Enum

    ''' <summary>
    ''' Batch is 0, so an unset PrintJobType reads as Batch.
    ''' </summary>
    Public Enum PrintJobType As Byte
        ''' <summary>
        ''' Identifies a PrintJob that is part of the nightly batch process for DB updates
        ''' </summary>
        ''' <remarks></remarks>
        Batch

        ''' <summary>
        ''' Identifies a manual or ad hoc PrintJob that derives from any type generic print request form Minutetraq
        ''' </summary>
        ''' <remarks></remarks>
        Manual
    End Enum
End Namespace
