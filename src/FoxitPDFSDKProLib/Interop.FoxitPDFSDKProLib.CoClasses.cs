/*
 * Declares managed wrappers for COM classes covering a PDF document's outline entries, page
 * annotations, printing, signature fields and their manager, text documents and text links. Each
 * class carries a CLSID in its Guid attribute, so constructing it with new asks COM to create the
 * object registered under that CLSID. Every method is an extern stub with no managed body, and the
 * runtime routes each call to the COM object through the interfaces the class lists. The DispId on
 * each member is the number a late-bound IDispatch caller uses to reach it. Objects pass between
 * the classes as interface references: the signature manager, for example, hands out
 * PDFSignatureField objects and takes them back in SignDocument, Verify, Clear and Remove.
 */
namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the CLSID that COM looks up when this class is created, and creation fails with
    /// a COMException if nothing is registered under it. ClassInterfaceType.None means no class
    /// interface is generated, so callers reach these members through IPDFOutline or PDFOutline.
    /// </summary>
    [TypeLibType((short) 2), Guid("C5F47FB6-7587-4633-8D82-1791F6DD06A8")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class PDFOutlineClass : IPDFOutline, PDFOutline
    {
        /// <summary>
        /// The result is a COM interface pointer wrapped as a Link_Dest reference, and
        /// GetOutlineAction returns a PDFAction in the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Link_Dest GetOutlineDest();
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFAction GetOutlineAction();
        /// <summary>
        /// The colour comes back as a raw unsigned 32-bit value with no ComAliasName, so any split
        /// into channels is left to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern uint GetOutlineColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern int GetOutlineExpandValue();
        /// <summary>
        /// DispIds 1 to 3 are declared after 4 to 7, but late-bound dispatch finds members by these
        /// numbers rather than by their place in the class.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void NavigateOutline();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetOutlineTitle();
        /// <summary>
        /// GetOutlineTitle marshals a BSTR into a string, but this method returns a VARIANT boxed
        /// as object, so the caller must test its runtime type before casting.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetOutLineTitle2();
    }
}

namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The PDFAnnot type is shared across the methods, so a reference returned by GetAnnot or
    /// AddAnnot has the type that RemoveAnnot, GetAnnotIndex and the AnnotToAddAfter parameter
    /// expect.
    /// </summary>
    [Guid("BF7335F3-D102-49F2-8B39-9162B2B1C3F7"), TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class PDFPageAnnotsClass : IPDFPageAnnots, PDFPageAnnots
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFAnnot GetAnnot(int AnnotIndex);
        /// <summary>
        /// The four floats go to the COM object in the order left, top, right, bottom, so swapping
        /// top and bottom at the call site hands over a different rectangle. SubType travels as a
        /// BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFAnnot AddAnnot([MarshalAs(UnmanagedType.Interface)] PDFAnnot AnnotToAddAfter, [MarshalAs(UnmanagedType.BStr)] string SubType, float left, float top, float right, float bottom);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern int RemoveAnnot([MarshalAs(UnmanagedType.Interface)] PDFAnnot AnnotToRemove);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetAnnotIndex([MarshalAs(UnmanagedType.Interface)] PDFAnnot Annot);
        /// <summary>
        /// GetAnnotsCount and GetAnnot both use int, which suits a loop over indices up to the
        /// count.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern int GetAnnotsCount();
        /// <summary>
        /// Takes the PDFAnnot and returns void, so this call gives the caller no status back.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ReleaseLTAnnot([MarshalAs(UnmanagedType.Interface)] PDFAnnot Annot);
        /// <summary>
        /// GetLTAnnot and AddLTAnnot have the same parameter lists as GetAnnot and AddAnnot but use
        /// DispIds 7 and 8, so a late-bound caller that mixes up the numbers reaches a different
        /// member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFAnnot GetLTAnnot(int AnnotIndex);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFAnnot AddLTAnnot([MarshalAs(UnmanagedType.Interface)] PDFAnnot AnnotToAddAfter, [MarshalAs(UnmanagedType.BStr)] string SubType, float left, float top, float right, float bottom);
    }
}

namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The DispIds run from 15 to 20. Written in hex, 0x10 to 0x13 are 16 to 19, so the sequence
    /// has no gaps.
    /// </summary>
    [Guid("8E694743-CB1C-409F-9D09-BCB1F4D4D6DC"), TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class PDFPrinterClass : IPDFPrinter, PDFPrinter
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern void PrintWithDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern void PrintQuiet();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        public virtual extern void SetPaperSize(int paperSize);
        /// <summary>
        /// GetSystemPrinterCount and GetSystemPrinterNameByIndex work as an int count plus an int
        /// index, with each name marshaled from a BSTR into a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        public virtual extern int GetSystemPrinterCount();
        [DispId(0x13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetSystemPrinterNameByIndex(int index);
        /// <summary>
        /// bPage is a managed bool, which by default marshals as VARIANT_BOOL in COM interop.
        /// </summary>
        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SetPaperSizeByPage(bool bPage);
    }
}

namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Most members return bool, which marshals as VARIANT_BOOL by default. The exceptions are
    /// GetPageIndex, the four buffer getters and Refresh.
    /// </summary>
    [Guid("FC0B8516-7D58-40F7-BCF1-211C85F42337"), TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class PDFSignatureFieldClass : IPDFSignatureField, PDFSignatureField
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern bool SetAPOptions(int opts);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetAPText([MarshalAs(UnmanagedType.BStr)] string text);
        /// <summary>
        /// ComAliasName stdole.OLE_COLOR only records in metadata that clrMask is an OLE colour.
        /// The value is still marshaled as a 32-bit unsigned integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern bool SetAPImage([MarshalAs(UnmanagedType.BStr)] string ImageFilePath, bool bSetMask, [ComAliasName("stdole.OLE_COLOR")] uint clrMask);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern bool IsSigned();
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetSignerDN([MarshalAs(UnmanagedType.BStr)] string dn);
        /// <summary>
        /// sState and sMode are 16-bit shorts, so their values must fit in the range -32768 to
        /// 32767.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetStatusImage([MarshalAs(UnmanagedType.BStr)] string imagePath, short sState, short sMode, bool bRotate, bool bSetMask, [ComAliasName("stdole.OLE_COLOR")] uint clrMask);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern int GetPageIndex();
        /// <summary>
        /// The buffer arrives as a VARIANT boxed in object, and its length arrives separately from
        /// GetSourceBufferLen, which is a second call to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetSourceBuffer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern int GetSourceBufferLen();
        /// <summary>
        /// GetSignedBuffer and GetSignedBufferLen form the same buffer-plus-length pair as the
        /// source pair above.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetSignedBuffer();
        [DispId(0x11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetSignedBufferLen();
        /// <summary>
        /// The parameters are a VARIANT buffer and an int length, the same types that
        /// GetSignedBuffer and GetSignedBufferLen return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        public virtual extern bool CreateSignedDoc([MarshalAs(UnmanagedType.Struct)] object signedBuf, int length);
        [DispId(0x13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetVerifyResult(short sResult);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        public virtual extern bool SetCertPath([MarshalAs(UnmanagedType.BStr)] string certPath, [MarshalAs(UnmanagedType.BStr)] string pfxPsw);
        /// <summary>
        /// Unlike SetCertPath, the certificate is passed as a VARIANT buffer with an explicit
        /// length, while the password stays a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
        public virtual extern bool SetCertData([MarshalAs(UnmanagedType.Struct)] object pCertData, int length, [MarshalAs(UnmanagedType.BStr)] string pfxPsw);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        public virtual extern bool SetCertContext(int pCertContext);
        /// <summary>
        /// This mirrors SetAPImage, but the image is passed as a VARIANT buffer with a BSTR type
        /// name and a dataSize instead of a file path.
        /// </summary>
        [DispId(0x17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetAPImageData([MarshalAs(UnmanagedType.Struct)] object imageDataBuffer, [MarshalAs(UnmanagedType.BStr)] string imageType, int dataSize, bool bSetMask, [ComAliasName("stdole.OLE_COLOR")] uint clrMask);
        /// <summary>
        /// This has the same trailing parameters as SetStatusImage, but the image arrives as a
        /// VARIANT buffer with a BSTR type name and a dataSize instead of a path.
        /// </summary>
        [DispId(0x18), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetStatusImageData([MarshalAs(UnmanagedType.Struct)] object imageDataBuffer, [MarshalAs(UnmanagedType.BStr)] string imageType, int dataSize, short sState, short sMode, bool bRotate, bool bSetMask, [ComAliasName("stdole.OLE_COLOR")] uint clrMask);
        [DispId(0x19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool TurnGray(bool bGray);
        [DispId(0x1a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool TurnBlur(bool bBlur);
        [DispId(0x1b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetVisible(bool bVisible);
        [DispId(0x1c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool GrayPrint(bool bGrayPrint);
        /// <summary>
        /// The straddle setters occupy DispIds 0x1d to 0x21, which is 29 to 33, with 30 written in
        /// decimal in between.
        /// </summary>
        [DispId(0x1d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetStraddleType(short nType);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(30)]
        public virtual extern bool SetStraddlePos(float fPos);
        [DispId(0x1f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetStraddleBitmap(short nState, [MarshalAs(UnmanagedType.BStr)] string sFilePath);
        /// <summary>
        /// The page range is passed as a BSTR string rather than as numbers, so any parsing of it
        /// happens inside the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x20)]
        public virtual extern bool SetStraddlePages([MarshalAs(UnmanagedType.BStr)] string sRange);
        [DispId(0x21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetStraddleFirstPagePercent(float fPercent);
        /// <summary>
        /// alpha is a short, so the value handed over must fit in 16 bits.
        /// </summary>
        [DispId(0x22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetSigFieldAlpha(short alpha);
        /// <summary>
        /// Refresh, at 0x23 (35), is the only member of this class that takes no arguments and
        /// returns void.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x23)]
        public virtual extern void Refresh();
    }
}

namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Add and Get produce PDFSignatureField references, and SignDocument, Verify, Clear, Remove
    /// and InitStraddleValue take those references back as pSigField.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("36123FDE-FEBF-4C36-B45E-069BAE656350"), TypeLibType((short) 2)]
    public class PDFSignatureMgrClass : IPDFSignatureMgr, PDFSignatureMgr
    {
        /// <summary>
        /// The page is given by an int index, and the rectangle follows in the order left, top,
        /// right, bottom.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFSignatureField Add(int pageIndex, float left, float top, float right, float bottom);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SignDocument([MarshalAs(UnmanagedType.Interface)] PDFSignatureField pSigField, [MarshalAs(UnmanagedType.BStr)] string signedFilePath, bool bDefault);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Verify([MarshalAs(UnmanagedType.Interface)] PDFSignatureField pSigField, bool bDefaultVerified);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetCounts();
        /// <summary>
        /// Get takes an int index and pairs with the int returned by GetCounts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFSignatureField Get(int index);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Clear([MarshalAs(UnmanagedType.Interface)] PDFSignatureField pSigField);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Remove([MarshalAs(UnmanagedType.Interface)] PDFSignatureField pSigField);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool VerifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern bool InitStraddleValue([MarshalAs(UnmanagedType.Interface)] PDFSignatureField pSigField);
        /// <summary>
        /// The image mask parameters match those of SetAPImage on the field class, followed by
        /// Height and then Width as floats.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern bool CreatePatternSigField([MarshalAs(UnmanagedType.BStr)] string ImageFilePath, bool bSetMask, [ComAliasName("stdole.OLE_COLOR")] uint clrMask, float Height, float Width);
        /// <summary>
        /// SetCurPatternSigField and CountPatternSigField use short for the index and the count, so
        /// both stay within 16 bits.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetCurPatternSigField(short nIndex);
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short CountPatternSigField();
    }
}

namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// LoadPDFTextPage takes an int page index and GetPDFTextPageCount returns an int, which suits
    /// walking pages by index.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("3A4A3F17-6F8A-46C8-85AC-251CAF90BB51"), TypeLibType((short) 2), ComImport]
    public class PDFTextDocClass : IPDFTextDoc, PDFTextDoc
    {
        /// <summary>
        /// ReleasePDFTextDoc takes no arguments and returns void, so the caller gets no status from
        /// it.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ReleasePDFTextDoc();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PDFTextPage LoadPDFTextPage(int pageIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern int GetPDFTextPageCount();
    }
}

namespace FoxitPDFSDKProLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("1C9A134D-42BD-4658-9D7F-F191D1F89212"), TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class PDFTextLinkClass : IPDFTextLink, PDFTextLink
    {
        /// <summary>
        /// CountLinks and GetLink pair an int count with an int linkIndex, and each link is
        /// returned as a string marshaled from a BSTR.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int CountLinks();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetLink(int linkIndex);
        /// <summary>
        /// The result is an IDispatch pointer exposed as object, so the caller reaches its members
        /// by late binding or by casting to a known interface.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetSelection(int linkIndex);
        /// <summary>
        /// ReleaseTextLink returns void and takes no arguments, like ReleasePDFTextDoc.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ReleaseTextLink();
    }
}
