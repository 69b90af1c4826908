Imports EBoardroom.Messages

Namespace Mapping

''' <summary>
''' Public interface for a class which can provide and consume a DTO.
''' </summary>
''' <typeparam name="T">The DTO type</typeparam>
Public Interface ITransferable(Of T As IEBoardroomMessage)

  ''' <summary>
  ''' Outputs a DTO to serve as a container of the information which is provided from the service
  ''' </summary>
  ''' <returns>A DTO type</returns>
  Function ToDTO() As T

  ''' <summary>
  ''' Given a DTO as input, acquires the information it contains
  ''' </summary>
  ''' <param name="dto">The DTO to be absorbed by the service</param>
  Sub FromDTO(ByVal dto As T)

End Interface

End Namespace
