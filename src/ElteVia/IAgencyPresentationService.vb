''' <summary>
''' Contains the most important components from a recording device 'Gallery 3 component'
''' <para>For use in the MinuteTraq Portal</para>
''' </summary>
Public Class G3Component
    ''' <summary>
    ''' These are public fields, not properties.
    ''' </summary>
    Public bm As Object()
    Public ComponentId As Integer
    Public EncoderId As Integer
    Public DisplayName As String
    Public Name As String
    Public DevicePath As String
    Public IsVideo As Boolean
    Public IsDefault As Boolean
    Public ColorSpace As String
    Public HasInputLine As Boolean
    Public InputLine As String
End Class

''' <summary>
''' Holds request responses.
''' </summary>
Public Class GenericResponse
    Public Status As String
    ''' <summary>
    ''' StatusCode carries the HTTP status. Status is a separate string and is not derived from
    ''' it here.
    ''' </summary>
    Public StatusCode As Net.HttpStatusCode

    Public Message As String

    Public IsException As Boolean
End Class

''' <summary>
''' Contains API responses regarding a single <see cref="G3Component"/>
''' </summary>
Public Class ComponentResponse
    Inherits GenericResponse
    ''' <summary>
    ''' Status fields come from GenericResponse. This adds only the single-component payload.
    ''' </summary>
    Public Component As G3Component
End Class

''' <summary>
''' Contains API responses regarding a list of <see cref="G3Component"/>
''' </summary>
Public Class ComponentListResponse
    Inherits GenericResponse
    ''' <summary>
    ''' These are the same status fields with a list payload. Callers should handle both an
    ''' empty list and Nothing.
    ''' </summary>
    Public Components As List(Of G3Component)
End Class
