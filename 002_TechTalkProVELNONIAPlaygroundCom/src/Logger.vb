' Static front door for logging: the shared constructor asks LoggerFactory for a single ILogger,
' and every public method forwards to it. The backend is chosen by the useLogger app setting, read
' once through Provider and cached, so a changed setting takes effect only after a restart.
Imports System.Configuration

Public Class Logger

  ''' <summary>
  ''' Stays empty until Provider first runs; the factory reads Provider while this type's shared
  ''' constructor is still running.
  ''' </summary>
  Private Shared _loggingProvider As Nullable(Of LoggingProvider)
  Private Shared ReadOnly _logger As ILogger

  Shared Sub New()
    Logger._logger = LoggerFactory.CreateLogger()
  End Sub

  Private Shared ReadOnly Property CurrentLogger As ILogger
    Get
      Return _logger
    End Get
  End Property

  Public Shared ReadOnly Property Provider As LoggingProvider
    Get
      If Not Logger._loggingProvider.HasValue Then
        Logger._loggingProvider = GetLoggingProviderFromString(ConfigurationManager.AppSettings("useLogger"))
      End If
      Return Logger._loggingProvider.Value
    End Get
  End Property


  Public Shared Sub Log(ByVal info As String)
    Logger.CurrentLogger.Log(info)
  End Sub

  Public Shared Sub Log(ByVal exception As System.Exception)
    Logger.CurrentLogger.Log(exception)
  End Sub

  Public Shared Sub LogServiceInvocation(ByVal service As Object, ByVal message As String, Optional ByVal parameterInfo As String = Nothing)
    Logger.CurrentLogger.LogServiceInvocation(service, message, parameterInfo)
  End Sub

  Public Shared Sub LogServiceReturn(ByVal service As Object, ByVal message As String, Optional ByVal returnInfo As String = Nothing)
    Logger.CurrentLogger.LogServiceReturn(service, message, returnInfo)
  End Sub

  ''' <summary>
  ''' Compares the setting with each enum name, so "Log4net" yields LoggingProvider.Log4net; a
  ''' missing or unmatched value throws, and because this runs during type initialization, the first
  ''' use of Logger fails.
  ''' </summary>
  Private Shared Function GetLoggingProviderFromString(ByVal ProviderAsString As String) As LoggingProvider
    For Each valueAsObject As Object In [Enum].GetValues(GetType(LoggingProvider))
      If valueAsObject.ToString = ProviderAsString Then
        Return CType(valueAsObject, LoggingProvider)
      End If
    Next

    Throw New ArgumentOutOfRangeException("ProviderAsString")
  End Function
End Class

Public Enum LoggingProvider
  SystemDiagnostics = 0
  MyApplicationLogger = 1
  Log4net = 2
End Enum
