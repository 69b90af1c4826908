Imports System.Runtime.Serialization

Namespace Models.PresentationModels.PositionModels
    ''' <summary>
    ''' DataContract: only members marked DataMember are serialized, under the names given in those
    ''' attributes.
    ''' </summary>
    <DataContract()>
    Public Class PositionQualificationsModel
        Private ReadOnly mId As Integer
        Private ReadOnly mName As String
        Private ReadOnly mQualifications As IEnumerable(Of Integer)
        Private ReadOnly mNotBecomingVacant As Boolean
        ''' <summary>
        ''' do not remove or set protected, it's used in ModelState deserialization, which always uses 0 parameter constructor, otherwise this class will be sent as string and errors will occure
        ''' </summary>
        Friend Sub New()

        End Sub
        <DataMember(Name:="NotBecomingVacant")>
        Public ReadOnly Property NotBecomingVacant As Boolean
            Get
                Return mNotBecomingVacant
            End Get
        End Property

        ''' <summary>
        ''' Serialized as "ID" while the property is Id, so clients must use the upper-case name.
        ''' </summary>
        <DataMember(Name:="ID")>
        Public ReadOnly Property Id As Integer
            Get
                Return mId
            End Get
        End Property
        <DataMember(Name:="Name")>
        Public ReadOnly Property Name As String
            Get
                Return mName
            End Get
        End Property
        <DataMember(Name:="Qualifications")>
        Public ReadOnly Property Qualifications As IEnumerable(Of Integer)
            Get
                Return mQualifications
            End Get
        End Property

    End Class
End Namespace
