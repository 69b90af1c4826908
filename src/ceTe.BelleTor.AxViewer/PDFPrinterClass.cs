/*
 * A creatable COM printer class whose extern calls are forwarded to the COM object and matched by
 * DispId, not by declaration order, so 15, 14 and 16 can appear in any order.
 */
namespace ceTe.BelleTor.AxViewer
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("A1F6E16B-9F16-4A3A-B905-760625B51BD4"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class PDFPrinterClass : IPDFPrinter, PDFPrinter
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern void PrintQuiet();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern void PrintWithDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern void SetPaperSize(int paperSize);
    }
}
