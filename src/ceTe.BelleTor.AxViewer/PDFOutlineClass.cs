/*
 * A creatable COM class with no managed method bodies: the runtime forwards each extern call to
 * the COM object created from the class Guid.
 */
namespace ceTe.BelleTor.AxViewer
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("2339F56D-934D-46E7-8161-0D3FDE29C20B"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class PDFOutlineClass : IPDFOutline, PDFOutline
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern void NavigateOutline();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetOutlineTitle();
        /// <summary>
        /// The VARIANT result arrives as an object, so callers must check its runtime type, unlike
        /// the BSTR string above.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetOutLineTitle2();
    }
}
