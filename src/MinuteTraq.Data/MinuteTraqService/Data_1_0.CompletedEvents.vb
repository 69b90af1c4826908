' Adds public events to the SOAP client class Data_1_0, one for each service operation. They cover
' terminology updates, transcoding job submission and status checks, and resolution locking,
' editing, searching, categories and save reasons. Each event has its own handler delegate, so a
' subscriber's method must match that delegate's signature. Option Strict Off lets code in this
' file use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports MinuteTraq
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.MinuteTraq.MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Subscribers attach with AddHandler or through a WithEvents field. In Visual Basic,
        ''' RaiseEvent on an event with no handlers does nothing, so subscribing is optional.
        ''' </summary>
        Public Event TerminologyUpdateCompleted As TerminologyUpdateCompletedEventHandler
        
        Public Event Transcode_CheckStatusCompleted As Transcode_CheckStatusCompletedEventHandler
        
        Public Event Transcode_SubmitJobCompleted As Transcode_SubmitJobCompletedEventHandler
        
        ''' <summary>
        ''' Lock and unlock events come in pairs, and the clerk versions are separate events, each
        ''' with its own handler type.
        ''' </summary>
        Public Event ResolutionLockCompleted As ResolutionLockCompletedEventHandler
        
        Public Event ResolutionUnlockCompleted As ResolutionUnlockCompletedEventHandler
        
        Public Event ResolutionClerkLockCompleted As ResolutionClerkLockCompletedEventHandler
        
        Public Event ResolutionClerkUnLockCompleted As ResolutionClerkUnLockCompletedEventHandler
        
        Public Event ResolutionSubmitCompleted As ResolutionSubmitCompletedEventHandler
        
        Public Event ResolutionAbandonCompleted As ResolutionAbandonCompletedEventHandler
        
        Public Event ResolutionResetCompleted As ResolutionResetCompletedEventHandler
        
        Public Event ResolutionChangePreparerCompleted As ResolutionChangePreparerCompletedEventHandler
        
        Public Event ResolutionUpdateCompleted As ResolutionUpdateCompletedEventHandler
        
        Public Event ResolutionRequiresClerkSecurityPasswordCompleted As ResolutionRequiresClerkSecurityPasswordCompletedEventHandler
        
        ''' <summary>
        ''' Searches over resolutions and over resolution meetings report through separate events,
        ''' so a handler on one never sees the other's completion.
        ''' </summary>
        Public Event ResolutionFindCompleted As ResolutionFindCompletedEventHandler
        
        Public Event ResolutionMeetingFindCompleted As ResolutionMeetingFindCompletedEventHandler
        
        ''' <summary>
        ''' Category and save reason events follow the same delete, get and update triple.
        ''' </summary>
        Public Event ResolutionCategoryDeleteCompleted As ResolutionCategoryDeleteCompletedEventHandler
        
        Public Event ResolutionCategoryGetCompleted As ResolutionCategoryGetCompletedEventHandler
        
        Public Event ResolutionCategoryUpdateCompleted As ResolutionCategoryUpdateCompletedEventHandler
        
        Public Event ResolutionSaveReasonDeleteCompleted As ResolutionSaveReasonDeleteCompletedEventHandler
        
        Public Event ResolutionSaveReasonGetCompleted As ResolutionSaveReasonGetCompletedEventHandler
        
        Public Event ResolutionSaveReasonUpdateCompleted As ResolutionSaveReasonUpdateCompletedEventHandler
        
    End Class
    
End Namespace
