''' <summary>
''' Values are implicit: RequestStarting is 0 and ResponseReceived is 1. A member inserted between
''' them renumbers ResponseReceived.
''' </summary>
Public Enum MTNetRequestStatus
  ''' <summary>
  ''' The script is sending the request
  ''' </summary>
  ''' <remarks>This value is set immediately before <see cref="W3bObjects.W3XML.Script.SendMTNetRequest"/>
  ''' is called.</remarks>
  RequestStarting

  ''' <summary>
  ''' The script has received the response
  ''' </summary>
  ''' <remarks>This value is set as soon as data is detected in 
  ''' <see cref="W3bObjects.W3XML.ResponseWriter"/></remarks>
  ResponseReceived

End Enum
