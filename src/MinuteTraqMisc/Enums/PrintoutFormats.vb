' Each format's Description holds its MIME string, matching MimeTypes pdf, doc and zip.
Namespace Enums
    Public Enum PrintoutFormats
        <ComponentModel.Description("application/pdf")> Pdf = 0
        <ComponentModel.Description("application/msword")> Doc = 1
        <ComponentModel.Description("application/zip")> Zip = 2
    End Enum
End Namespace
