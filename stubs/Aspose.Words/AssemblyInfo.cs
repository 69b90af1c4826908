// Stand-in for Aspose.Words (third-party document library): the Word interop stand-in shares this .docx code.
[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Microsoft.Office.Interop.Word")]
