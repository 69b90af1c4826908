// Stand-in for the Foxit PDF SDK ActiveX type library (FoxitPDFSDK_AX_Pro.ocx, interop namespace
// FoxitPDFSDKProLib): the interfaces that the interop piece 004 and the program (020) name but that
// the repository does not hold. Only the members their callers use are declared; the objects
// behind the coclass interfaces come from the OCX, which cannot be hosted under Mono.
namespace FoxitPDFSDKProLib
{
    using System.Runtime.InteropServices;

    /// <summary>A search hit returned by FindFileFirst/FindFileNext and passed back to GoToSearchResult.</summary>
    public interface FindResult
    {
        /// <summary>The page the hit lies on (read by 020's PDFFindResult).</summary>
        int GetFindPageNum();
    }

    /// <summary>An annotation on a page (020 ESigPdfUtil, ESigAnnotCache).</summary>
    public interface IPDFAnnot
    {
        /// <summary>The annotation colour as an OLE_COLOR.</summary>
        [ComAliasName("stdole.OLE_COLOR")]
        uint Color { get; }

        /// <summary>Fills the annotation rectangle in page coordinates.</summary>
        void GetRect(ref float left, ref float bottom, ref float right, ref float top);
    }

    /// <summary>The coclass interface of an annotation (PDFPageAnnotsClass hands these out).</summary>
    public interface PDFAnnot : IPDFAnnot
    {
    }

    public interface IPDFOutline
    {
    }

    /// <summary>The coclass interface of PDFOutlineClass.</summary>
    public interface PDFOutline : IPDFOutline
    {
    }

    public interface IPDFPageAnnots
    {
    }

    /// <summary>The coclass interface of PDFPageAnnotsClass.</summary>
    public interface PDFPageAnnots : IPDFPageAnnots
    {
    }

    public interface IPDFPrinter
    {
    }

    /// <summary>The coclass interface of PDFPrinterClass.</summary>
    public interface PDFPrinter : IPDFPrinter
    {
    }

    public interface IPDFSignatureField
    {
    }

    /// <summary>The coclass interface of PDFSignatureFieldClass.</summary>
    public interface PDFSignatureField : IPDFSignatureField
    {
    }

    public interface IPDFSignatureMgr
    {
    }

    /// <summary>The coclass interface of PDFSignatureMgrClass.</summary>
    public interface PDFSignatureMgr : IPDFSignatureMgr
    {
    }

    public interface IPDFTextDoc
    {
    }

    /// <summary>The coclass interface of PDFTextDocClass.</summary>
    public interface PDFTextDoc : IPDFTextDoc
    {
    }

    public interface IPDFTextLink
    {
    }

    /// <summary>The coclass interface of PDFTextLinkClass.</summary>
    public interface PDFTextLink : IPDFTextLink
    {
    }

    /// <summary>An outline's destination (PDFOutlineClass.GetOutlineDest).</summary>
    public interface Link_Dest
    {
    }

    /// <summary>An outline's action (PDFOutlineClass.GetOutlineAction).</summary>
    public interface PDFAction
    {
    }

    /// <summary>A page of a text document (PDFTextDocClass.LoadPDFTextPage).</summary>
    public interface PDFTextPage
    {
    }
}
