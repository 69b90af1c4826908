' Maps file extensions, written as lowercase member names without the dot, to MIME type strings
' held in each member's Description attribute. No member sets a value, so values count up in
' declaration order from ai = 0 to zip = 172. Inserting or removing a member therefore renumbers
' every member after it. The MIME text can only be read back through the attribute by reflection,
' because the numbers carry no meaning of their own. Many extensions share one MIME string, so a
' lookup from a MIME type back to a member is not unique. Enum.Parse is case-sensitive unless
' asked otherwise, so "PDF" does not match pdf.
Namespace Enums
    Public Enum MimeTypes
        ''' <summary>
        ''' Being first, ai takes the value 0, so an unset or default MimeTypes reads as ai and
        ''' gives application/postscript rather than a neutral type. eps and ps map to the same
        ''' string.
        ''' </summary>
        <ComponentModel.Description("application/postscript")> ai
        ''' <summary>
        ''' aif, aifc and aiff share audio/x-aiff, so a reverse lookup of that string finds three
        ''' members.
        ''' </summary>
        <ComponentModel.Description("audio/x-aiff")> aif
        <ComponentModel.Description("audio/x-aiff")> aifc
        <ComponentModel.Description("audio/x-aiff")> aiff
        ''' <summary>
        ''' asc gives text/plain, the same string as txt.
        ''' </summary>
        <ComponentModel.Description("text/plain")> asc
        <ComponentModel.Description("application/atom+xml")> atom
        <ComponentModel.Description("audio/basic")> au
        <ComponentModel.Description("video/x-msvideo")> avi
        <ComponentModel.Description("application/x-bcpio")> bcpio
        ''' <summary>
        ''' bin is one of eight members mapped to application/octet-stream (bin, dll, dmg, dms, exe,
        ''' lha, lzh, so). A reverse lookup of that string cannot tell which extension a file had.
        ''' </summary>
        <ComponentModel.Description("application/octet-stream")> bin
        <ComponentModel.Description("image/bmp")> bmp
        ''' <summary>
        ''' cdf and nc share application/x-netcdf.
        ''' </summary>
        <ComponentModel.Description("application/x-netcdf")> cdf
        <ComponentModel.Description("image/cgm")> cgm
        <ComponentModel.Description("application/x-cpio")> cpio
        <ComponentModel.Description("application/mac-compactpro")> cpt
        <ComponentModel.Description("application/x-csh")> csh
        <ComponentModel.Description("text/css")> css
        ''' <summary>
        ''' dcr, dir and dxr all give application/x-director.
        ''' </summary>
        <ComponentModel.Description("application/x-director")> dcr
        <ComponentModel.Description("video/x-dv")> dif
        <ComponentModel.Description("application/x-director")> dir
        <ComponentModel.Description("image/vnd.djvu")> djv
        <ComponentModel.Description("image/vnd.djvu")> djvu
        <ComponentModel.Description("application/octet-stream")> dll
        <ComponentModel.Description("application/octet-stream")> dmg
        <ComponentModel.Description("application/octet-stream")> dms
        ''' <summary>
        ''' doc's application/msword is the same text that PrintoutFormats.Doc carries in its
        ''' Description.
        ''' </summary>
        <ComponentModel.Description("application/msword")> doc
        ''' <summary>
        ''' docx, pptx and xlsx carry the full Office Open XML strings, distinct from the older doc,
        ''' ppt and xls types.
        ''' </summary>
        <ComponentModel.Description("application/vnd.openxmlformats-officedocument.wordprocessingml.document")> docx
        <ComponentModel.Description("application/xml-dtd")> dtd
        <ComponentModel.Description("video/x-dv")> dv
        <ComponentModel.Description("application/x-dvi")> dvi
        <ComponentModel.Description("application/x-director")> dxr
        <ComponentModel.Description("application/postscript")> eps
        <ComponentModel.Description("text/x-setext")> etx
        <ComponentModel.Description("application/octet-stream")> exe
        <ComponentModel.Description("application/andrew-inset")> ez
        <ComponentModel.Description("image/gif")> gif
        <ComponentModel.Description("application/srgs")> gram
        <ComponentModel.Description("application/srgs+xml")> grxml
        <ComponentModel.Description("application/x-gtar")> gtar
        <ComponentModel.Description("application/x-hdf")> hdf
        <ComponentModel.Description("application/mac-binhex40")> hqx
        ''' <summary>
        ''' htm and html both give text/html, yet with no explicit values they still get separate
        ''' numbers, 41 and 42.
        ''' </summary>
        <ComponentModel.Description("text/html")> htm
        <ComponentModel.Description("text/html")> html
        <ComponentModel.Description("x-conference/x-cooltalk")> ice
        <ComponentModel.Description("image/x-icon")> ico
        <ComponentModel.Description("text/calendar")> ics
        <ComponentModel.Description("image/ief")> ief
        <ComponentModel.Description("text/calendar")> ifb
        <ComponentModel.Description("model/iges")> iges
        <ComponentModel.Description("model/iges")> igs
        <ComponentModel.Description("application/x-java-jnlp-file")> jnlp
        <ComponentModel.Description("image/jp2")> jp2
        ''' <summary>
        ''' jpe, jpeg and jpg share image/jpeg. For example, jpg is 54, counted from ai = 0 in
        ''' declaration order.
        ''' </summary>
        <ComponentModel.Description("image/jpeg")> jpe
        <ComponentModel.Description("image/jpeg")> jpeg
        <ComponentModel.Description("image/jpeg")> jpg
        <ComponentModel.Description("application/x-javascript")> js
        ''' <summary>
        ''' kar, mid and midi share audio/midi.
        ''' </summary>
        <ComponentModel.Description("audio/midi")> kar
        <ComponentModel.Description("application/x-latex")> latex
        <ComponentModel.Description("application/octet-stream")> lha
        <ComponentModel.Description("application/octet-stream")> lzh
        <ComponentModel.Description("audio/x-mpegurl")> m3u
        <ComponentModel.Description("audio/mp4a-latm")> m4a
        <ComponentModel.Description("audio/mp4a-latm")> m4b
        <ComponentModel.Description("audio/mp4a-latm")> m4p
        <ComponentModel.Description("video/vnd.mpegurl")> m4u
        <ComponentModel.Description("video/x-m4v")> m4v
        <ComponentModel.Description("image/x-macpaint")> mac
        <ComponentModel.Description("application/x-troff-man")> man
        <ComponentModel.Description("application/mathml+xml")> mathml
        ''' <summary>
        ''' mesh, msh and silo all give model/mesh.
        ''' </summary>
        <ComponentModel.Description("model/mesh")> mesh
        <ComponentModel.Description("audio/midi")> mid
        <ComponentModel.Description("audio/midi")> midi
        <ComponentModel.Description("application/vnd.mif")> mif
        <ComponentModel.Description("video/quicktime")> mov
        <ComponentModel.Description("video/x-sgi-movie")> movie
        ''' <summary>
        ''' mp2, mp3 and mpga give audio/mpeg, while mp4, mpe, mpeg and mpg give video types, so the
        ''' extension alone decides audio or video.
        ''' </summary>
        <ComponentModel.Description("audio/mpeg")> mp2
        <ComponentModel.Description("audio/mpeg")> mp3
        <ComponentModel.Description("video/mp4")> mp4
        <ComponentModel.Description("video/mpeg")> mpe
        <ComponentModel.Description("video/mpeg")> mpeg
        <ComponentModel.Description("video/mpeg")> mpg
        <ComponentModel.Description("audio/mpeg")> mpga
        <ComponentModel.Description("application/x-troff-ms")> ms
        <ComponentModel.Description("model/mesh")> msh
        <ComponentModel.Description("video/vnd.mpegurl")> mxu
        <ComponentModel.Description("application/x-netcdf")> nc
        <ComponentModel.Description("application/oda")> oda
        <ComponentModel.Description("application/ogg")> ogg
        <ComponentModel.Description("image/x-portable-bitmap")> pbm
        <ComponentModel.Description("image/pict")> pct
        <ComponentModel.Description("chemical/x-pdb")> pdb
        ''' <summary>
        ''' pdf gives application/pdf, the same string that PrintoutFormats.Pdf holds.
        ''' </summary>
        <ComponentModel.Description("application/pdf")> pdf
        <ComponentModel.Description("image/x-portable-graymap")> pgm
        <ComponentModel.Description("application/x-chess-pgn")> pgn
        <ComponentModel.Description("image/pict")> pic
        <ComponentModel.Description("image/pict")> pict
        <ComponentModel.Description("image/png")> png
        <ComponentModel.Description("image/x-portable-anymap")> pnm
        <ComponentModel.Description("image/x-macpaint")> pnt
        <ComponentModel.Description("image/x-macpaint")> pntg
        <ComponentModel.Description("image/x-portable-pixmap")> ppm
        <ComponentModel.Description("application/vnd.ms-powerpoint")> ppt
        ''' <summary>
        ''' The attribute on this line applies to pptx on the next line. Together they form one
        ''' member, whose value is 102 by position.
        ''' </summary>
        <ComponentModel.Description("application/vnd.openxmlformats-officedocument.presentationml.presentation")>
        pptx
        <ComponentModel.Description("application/postscript")> ps
        <ComponentModel.Description("video/quicktime")> qt
        <ComponentModel.Description("image/x-quicktime")> qti
        <ComponentModel.Description("image/x-quicktime")> qtif
        <ComponentModel.Description("audio/x-pn-realaudio")> ra
        <ComponentModel.Description("audio/x-pn-realaudio")> ram
        <ComponentModel.Description("application/x-rar-compressed")> rar
        <ComponentModel.Description("image/x-cmu-raster")> ras
        <ComponentModel.Description("application/rdf+xml")> rdf
        <ComponentModel.Description("image/x-rgb")> rgb
        <ComponentModel.Description("application/vnd.rn-realmedia")> rm
        <ComponentModel.Description("application/x-troff")> roff
        <ComponentModel.Description("text/rtf")> rtf
        <ComponentModel.Description("text/richtext")> rtx
        <ComponentModel.Description("text/sgml")> sgm
        <ComponentModel.Description("text/sgml")> sgml
        <ComponentModel.Description("application/x-sh")> sh
        <ComponentModel.Description("application/x-shar")> shar
        <ComponentModel.Description("model/mesh")> silo
        <ComponentModel.Description("application/x-stuffit")> sit
        ''' <summary>
        ''' skd, skm, skp and skt all share application/x-koan.
        ''' </summary>
        <ComponentModel.Description("application/x-koan")> skd
        <ComponentModel.Description("application/x-koan")> skm
        <ComponentModel.Description("application/x-koan")> skp
        <ComponentModel.Description("application/x-koan")> skt
        <ComponentModel.Description("application/smil")> smi
        <ComponentModel.Description("application/smil")> smil
        <ComponentModel.Description("audio/basic")> snd
        <ComponentModel.Description("application/octet-stream")> so
        <ComponentModel.Description("application/x-futuresplash")> spl
        <ComponentModel.Description("application/x-wais-source")> src
        <ComponentModel.Description("application/x-sv4cpio")> sv4cpio
        <ComponentModel.Description("application/x-sv4crc")> sv4crc
        <ComponentModel.Description("image/svg+xml")> svg
        <ComponentModel.Description("application/x-shockwave-flash")> swf
        ''' <summary>
        ''' t, tr and roff all give application/x-troff.
        ''' </summary>
        <ComponentModel.Description("application/x-troff")> t
        <ComponentModel.Description("application/x-tar")> tar
        <ComponentModel.Description("application/x-tcl")> tcl
        <ComponentModel.Description("application/x-tex")> tex
        <ComponentModel.Description("application/x-texinfo")> texi
        <ComponentModel.Description("application/x-texinfo")> texinfo
        <ComponentModel.Description("image/tiff")> tif
        <ComponentModel.Description("image/tiff")> tiff
        <ComponentModel.Description("application/x-troff")> tr
        <ComponentModel.Description("text/tab-separated-values")> tsv
        <ComponentModel.Description("text/plain")> txt
        <ComponentModel.Description("application/x-ustar")> ustar
        <ComponentModel.Description("application/x-cdlink")> vcd
        <ComponentModel.Description("model/vrml")> vrml
        <ComponentModel.Description("application/voicexml+xml")> vxml
        <ComponentModel.Description("audio/x-wav")> wav
        <ComponentModel.Description("image/vnd.wap.wbmp")> wbmp
        <ComponentModel.Description("application/vnd.wap.wbxml")> wbmxl
        <ComponentModel.Description("text/vnd.wap.wml")> wml
        <ComponentModel.Description("application/vnd.wap.wmlc")> wmlc
        <ComponentModel.Description("text/vnd.wap.wmlscript")> wmls
        <ComponentModel.Description("application/vnd.wap.wmlscriptc")> wmlsc
        <ComponentModel.Description("model/vrml")> wrl
        <ComponentModel.Description("image/x-xbitmap")> xbm
        <ComponentModel.Description("application/xhtml+xml")> xht
        <ComponentModel.Description("application/xhtml+xml")> xhtml
        <ComponentModel.Description("application/vnd.ms-excel")> xls
        <ComponentModel.Description("application/vnd.openxmlformats-officedocument.spreadsheetml.sheet")> xlsx
        ''' <summary>
        ''' xml and xsl both give application/xml, while xslt has its own application/xslt+xml.
        ''' </summary>
        <ComponentModel.Description("application/xml")> xml
        <ComponentModel.Description("image/x-xpixmap")> xpm
        <ComponentModel.Description("application/xml")> xsl
        <ComponentModel.Description("application/xslt+xml")> xslt
        <ComponentModel.Description("application/vnd.mozilla.xul+xml")> xul
        <ComponentModel.Description("image/x-xwindowdump")> xwd
        <ComponentModel.Description("chemical/x-xyz")> xyz
        ''' <summary>
        ''' The brackets only escape the identifier: the member's name, as ToString and Enum.Parse
        ''' see it, is still zip. Its value is 172, and its string matches PrintoutFormats.Zip.
        ''' </summary>
        <ComponentModel.Description("application/zip")> [zip]
    End Enum
End Namespace
