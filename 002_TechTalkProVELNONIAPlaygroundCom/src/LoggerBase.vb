''' <summary>
''' Shared base for the backends: subclasses supply the four ILogger writes, and the protected
''' helpers build the text for exception chains and service records so every backend words them
''' alike.
''' </summary>
Public MustInherit Class LoggerBase
  Implements ILogger

  Public MustOverride Sub Log(ByVal info As String) Implements ILogger.Log
  Public MustOverride Sub Log(ByVal exception As System.Exception) Implements ILogger.Log
  Public MustOverride Sub LogServiceInvocation(ByVal service As Object, ByVal message As String, ByVal parameterInfo As String) Implements ILogger.LogServiceInvocation
  Public MustOverride Sub LogServiceReturn(ByVal service As Object, ByVal message As String, ByVal returnInfo As String) Implements ILogger.LogServiceReturn

  ''' <summary>
  ''' Walks the InnerException chain from outer to inner; an exception wrapping one inner gives its
  ''' own Message/StackTrace block, then an "InnerException:" header, then the inner block.
  ''' </summary>
  Protected Function GetExceptionInfoRecursive(ByVal exception As System.Exception) As String
    Dim exceptionInfo As String

    exceptionInfo = GetExceptionInfo(exception)

    exception = exception.InnerException
    While exception IsNot Nothing
      exceptionInfo += Environment.NewLine + "InnerException:" + Environment.NewLine + GetExceptionInfo(exception)
      exception = exception.InnerException
    End While

    Return exceptionInfo
  End Function

  Protected Function GetExceptionInfo(ByVal exception As System.Exception) As String
    Return "Message:" + Environment.NewLine + exception.Message + Environment.NewLine + _
                  "StackTrace:" + Environment.NewLine + exception.StackTrace
  End Function

  Protected Function GetLogServiceInvocationInfo(ByVal service As Object, ByVal message As String, ByVal parameterInfo As String) As String
    ' service must not be Nothing, since its runtime type name is read; message "Save" on an
    ' OrderService gives "Invoking message Save on OrderService".
    Dim info = String.Format("Invoking message {0} on {1}", message, service.GetType.Name)
    ' Null or empty parameter text drops the suffix; otherwise the text is appended in quotes.
    If Not String.IsNullOrEmpty(parameterInfo) Then
      info &= String.Format(" with parameters: ""{0}""", parameterInfo)
    End If

    Return info
  End Function

  Protected Function GetLogServiceReturnInfo(ByVal service As Object, ByVal message As String, ByVal returnInfo As String) As String
    Dim info = String.Format("Returning from message {0} on {1}", message, service.GetType.Name)
    If Not String.IsNullOrEmpty(returnInfo) Then
      info += String.Format(" with ""{0}""", returnInfo)
    End If
    Return info
  End Function

End Class
