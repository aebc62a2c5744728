' Sends all log output to one log4net logger, fetched by name once at construction; text and both
' service records go out at Info level, exceptions at Error level.
Imports log4net

Public Class Log4netLogger
  Inherits LoggerBase

  Private ReadOnly _log4netLogger As ILog

  Public ReadOnly Property Log4netLog As ILog
    Get
      Return _log4netLogger
    End Get
  End Property

  Public Sub New()
    _log4netLogger = LogManager.GetLogger("meinNEKischerLogger")
  End Sub

  Public Overrides Sub Log(ByVal info As String)
    Log4netLog.Info(info)
  End Sub

  Public Overrides Sub Log(ByVal exception As System.Exception)
    ' Passes no message text, so how the exception is rendered is left to the configured log4net
    ' layout.
    Log4netLog.Error(Nothing, exception)
  End Sub

  Public Overrides Sub LogServiceInvocation(ByVal service As Object, ByVal message As String, ByVal parameterInfo As String)
    Dim info = GetLogServiceInvocationInfo(service, message, parameterInfo)
    Log4netLog.Info(info)
  End Sub

  Public Overrides Sub LogServiceReturn(ByVal service As Object, ByVal message As String, ByVal returnInfo As String)
    Dim info = GetLogServiceReturnInfo(service, message, returnInfo)
    Log4netLog.Info(info)
  End Sub

End Class
