' Empty marker interface; ITransferable constrains its DTO type to it.
Namespace Messages

Public Interface IEBoardroomMessage

End Interface

End Namespace
