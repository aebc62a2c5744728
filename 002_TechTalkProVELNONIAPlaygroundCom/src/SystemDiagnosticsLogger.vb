''' <summary>
''' Writes plain text through Trace.WriteLine, so output reaches whatever trace listeners are
''' configured.
''' </summary>
Public Class SystemDiagnosticsLogger
  Inherits LoggerBase

#Region "Log-Methodes"
  Public Overrides Sub Log(ByVal info As String)
    Trace.WriteLine(info)
  End Sub

  ''' <summary>
  ''' Puts a fixed header in front of the full inner-exception chain from GetExceptionInfoRecursive
  ''' and sends the single multi-line string through Log(String).
  ''' </summary>
  Public Overrides Sub Log(ByVal exception As System.Exception)
    Dim exceptionInfo As String

    exceptionInfo = "Es ist ein Fehler aufgetreten:" + Environment.NewLine + _
                                         GetExceptionInfoRecursive(exception)
    Log(exceptionInfo)
  End Sub

  ''' <summary>
  ''' Writes to Trace directly rather than through Log(String); both paths end in the same call.
  ''' </summary>
  Public Overrides Sub LogServiceInvocation(ByVal service As Object, ByVal message As String, ByVal parameterInfo As String)
    Dim info = GetLogServiceInvocationInfo(service, message, parameterInfo)
    Trace.WriteLine(info)
  End Sub

  Public Overrides Sub LogServiceReturn(ByVal service As Object, ByVal message As String, ByVal returnInfo As String)
    Dim info = GetLogServiceReturnInfo(service, message, returnInfo)
    Trace.WriteLine(info)
  End Sub
#End Region

End Class
