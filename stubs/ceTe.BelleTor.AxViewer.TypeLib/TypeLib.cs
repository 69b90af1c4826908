// Stand-in for the ceTe BelleTor viewer ActiveX type library (BelleTorViewer.ocx): the type-library
// types that the interop pieces 010 (ceTe.BelleTor.AxViewer) and 001 (ceTe.BelleTor.AxViewer.Control)
// name but that the repository does not hold. Only the members those parts and 020 call are
// declared; the objects behind them come from the OCX, which cannot be hosted under Mono.
namespace ceTe.BelleTor.AxViewer
{
    /// <summary>A search hit returned by FindFileFirst/FindFileNext and passed back to GoToSearchResult.</summary>
    public interface FindResult
    {
        /// <summary>The page the hit lies on (read by 020's PDFFindResult).</summary>
        int GetFindPageNum();
    }

    /// <summary>A bookmark node, walked with GetOutlineFirstChild/GetOutlineNextSibling.</summary>
    public interface IPDFOutline
    {
    }

    /// <summary>The coclass interface of PDFOutlineClass.</summary>
    public interface PDFOutline : IPDFOutline
    {
    }

    /// <summary>The printer object returned by OpenFileForPrinter and the Printer property.</summary>
    public interface IPDFPrinter
    {
    }

    /// <summary>The coclass interface of PDFPrinterClass.</summary>
    public interface PDFPrinter : IPDFPrinter
    {
    }

    /// <summary>A link destination passed to GoToPageDest.</summary>
    public interface Link_Dest
    {
    }

    /// <summary>The document information object of the DocumentInfo property.</summary>
    public interface PDFDocumentInfo
    {
    }

    /// <summary>The page layout mode passed to SetLayoutShowMode.</summary>
    public enum BrowseMode
    {
    }
}
