' Describes one file resource by its path, description, permission and size. Each value is a
' property over a private field, and the setters store what they are given with no checks.
Imports System.Runtime.Serialization

Namespace Messages
    <Serializable()> _
    Public Class FileResourceMessage
        Implements IEBoardroomMessage

#Region "Serialized Properties"

        ''' <summary>
        ''' Stored exactly as given; no path normalisation or validation happens on set.
        ''' </summary>
        Private _ResourcePath As String
        <DataMember()>
        Public Property ResourcePath As String
            Get
                Return _ResourcePath
            End Get
            Set(ByVal value As String)
                _ResourcePath = value
            End Set
        End Property

        Private _Description As String
        <DataMember()>
        Public Property Description As String
            Get
                Return _Description
            End Get
            Set(ByVal value As String)
                _Description = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the EBFileResourcePermission value unchanged; nothing here limits it to a defined
        ''' member of that enum.
        ''' </summary>
        Private _Permissions As EBFileResourcePermission
        <DataMember()>
        Public Property Permissions As EBFileResourcePermission
            Get
                Return _Permissions
            End Get
            Set(ByVal value As EBFileResourcePermission)
                _Permissions = value
            End Set
        End Property

        ''' <summary>
        ''' Held as a Long, so sizes beyond the Integer range fit; it stays zero until it is set.
        ''' </summary>
        Private _FileSize As Long
        <DataMember()>
        Public Property FileSize As Long
            Get
                Return _FileSize
            End Get
            Set(ByVal value As Long)
                _FileSize = value
            End Set
        End Property


#End Region
    End Class
End Namespace
