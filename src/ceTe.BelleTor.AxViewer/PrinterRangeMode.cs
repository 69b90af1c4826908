/*
 * Integer print-range codes: CURRENT_VIEW is 1 and CURRENT_PAGE is 2, despite their declaration
 * order.
 */
namespace ceTe.BelleTor.AxViewer
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("F030C9E9-1E0B-48DE-B37E-E3BDFC4F2CDE")]
    public enum PrinterRangeMode
    {
        PRINT_RANGE_ALL = 0,
        PRINT_RANGE_CURRENT_PAGE = 2,
        PRINT_RANGE_CURRENT_VIEW = 1,
        PRINT_RANGE_SELECTED = 3
    }
}
