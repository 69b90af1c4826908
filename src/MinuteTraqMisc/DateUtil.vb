''' <summary>
''' Date constants; AsyncResource resets its access time to CMinDate.
''' </summary>
Public Module DateUtil
    Public Const CSQLMinDate As Date = #1800-01-01#
    Public Const CMaxDate As Date = #9999-12-30#
    Public Const CMinDate As Date = #0001-01-02#
End Module
