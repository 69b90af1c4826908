' Declares the parameter types of the Data_1_0 service for XmlSerializer: a set of enumerations
' and ImportingHint, a pair of strings carried as Name and Value elements. Every type carries the
' same XmlType namespace, so all of their serialized elements are qualified by it, and changing
' that namespace, an enum member name or a property name changes the XML sent to the service. The
' enumerations set no explicit values, so their numbers follow declaration order; those numbers
' matter only to code that casts them, not to the wire. Several enumerations have a single All
' member, so that is the only value they can send.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

' The schema types of the Data_1_0 service that its operations take as parameters, in the
' generated form of the proxy's other pieces. The enumerations go on the wire by name.
Namespace MinuteTraqService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum MeetingFilter
        
        '''<remarks/>
        All
        
        '''<remarks/>
        ItemsOnly
        
        '''<remarks/>
        ItemsWithResolutions
        
        '''<remarks/>
        ItemsWithPublicHearings
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Partial Public Class ImportingHint
        
        ''' <summary>
        ''' Backing store for Name. Under the Serializable attribute, binary formatters persist this
        ''' field by its own name, so renaming it breaks reading data serialized before the rename.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Backing store for Value. When it is Nothing, XmlSerializer leaves the Value element out
        ''' of the XML, because neither property is marked nullable.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' No check is made, so any string is stored as given, including Nothing or an
                ' empty string.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' As with Name, a Nothing stored here is sent as an absent element, not an empty
                ' one.
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum ResolutionFindTextFields
        
        '''<remarks/>
        rftAll
        
        '''<remarks/>
        rftMemo
        
        '''<remarks/>
        rftTitle
        
        '''<remarks/>
        rftDescription
        
        '''<remarks/>
        rftKeywords
        
        '''<remarks/>
        rftDocNumFull
        
        '''<remarks/>
        rftAttachments
        
        '''<remarks/>
        rftDoc
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum ResolutionFindDateFields
        
        '''<remarks/>
        rfdtAll
        
        '''<remarks/>
        rfdtAllWithUserDates
        
        '''<remarks/>
        rfdtCreated
        
        '''<remarks/>
        rfdtSubmitted
        
        '''<remarks/>
        rfdtAdopted
        
        '''<remarks/>
        rfdtMeeting
        
        '''<remarks/>
        rfdtUpdated
        
        '''<remarks/>
        rfdtLog
        
        '''<remarks/>
        rfdtApprovals
        
        '''<remarks/>
        rfdtAnyMeeting
        
        '''<remarks/>
        rfdtUser
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum ResolutionFindUserFields
        
        '''<remarks/>
        rfuAll
        
        '''<remarks/>
        rfuInitiator
        
        '''<remarks/>
        rfuPreparer
        
        '''<remarks/>
        rfuSponsor
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum MinutesFindTextFields
        
        '''<remarks/>
        mftAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum MinutesFindDateFields
        
        '''<remarks/>
        mfdtAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum MinutesFindUserFields
        
        '''<remarks/>
        mfuAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum MinutesFindOtherFields
        
        '''<remarks/>
        mfoAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum DocumentFindTextFields
        
        '''<remarks/>
        dftAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum DocumentFindDateFields
        
        '''<remarks/>
        dfdtAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum DocumentFindLookupFields
        
        '''<remarks/>
        dflAll
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Public Enum DocumentFindNumberFields
        
        '''<remarks/>
        dfnAll
    End Enum
End Namespace
