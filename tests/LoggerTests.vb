''' <summary>
''' Runs the same six calls against each ILogger implementation and compares what reaches its sink
''' with the expected texts. It also checks the shared Logger facade, which throws on first use when
''' the configuration lacks useLogger. Texts holds the expected output of the first five calls of
''' WriteAll, in order; the sixth call logs Fehler, whose output differs per logger.
''' </summary>
Public Class LoggerTests

  Private Shared ReadOnly Texts As String() = {
    "Info",
    "Invoking message Save on LoggerTests with parameters: ""id=5""",
    "Invoking message Save on LoggerTests",
    "Returning from message Save on LoggerTests with ""ok""",
    "Returning from message Save on LoggerTests"}

  ''' <summary>
  ''' An exception with an inner one, so tests can see whether the inner exception is written too.
  ''' </summary>
  Private Shared ReadOnly Fehler As New InvalidOperationException("aussen", New ArgumentException("innen"))

  Private Sub WriteAll(ByVal logger As ILogger)
    logger.Log("Info")
    logger.LogServiceInvocation(Me, "Save", "id=5")
    ' Nothing and an empty string give the forms without the parameter part, the third and fifth
    ' entries of Texts.
    logger.LogServiceInvocation(Me, "Save", Nothing)
    logger.LogServiceReturn(Me, "Save", "ok")
    logger.LogServiceReturn(Me, "Save", String.Empty)
    logger.Log(Fehler)
  End Sub

  <Fact>
  Public Sub FacadeUsesProviderNamedByUseLogger()
    Using capture As New TraceCapture
      Logger.Log("Info")

      Assert.Equal(LoggingProvider.SystemDiagnostics, Logger.Provider)
      Assert.Equal("Info" & Environment.NewLine, capture.Text)
    End Using
  End Sub

  <Fact>
  Public Sub SystemDiagnosticsWritesTextsAndFlattensInnerExceptions()
    Using capture As New TraceCapture
      WriteAll(New SystemDiagnosticsLogger)

      ' The stack traces are empty because Fehler is never thrown; the outer exception's part
      ' comes first, then the inner one's.
      Dim flattened = {"Es ist ein Fehler aufgetreten:", "Message:", "aussen", "StackTrace:", "",
                       "InnerException:", "Message:", "innen", "StackTrace:", ""}
      Assert.Equal(String.Join(Environment.NewLine, Texts.Concat(flattened)) & Environment.NewLine, capture.Text)
    End Using
  End Sub

  <Fact>
  Public Sub MyApplicationLoggerWritesToApplicationLog()
    Using capture As New TraceCapture(Global.TechTalk.Pro.VELNONIA.Playground.Common.My.Application.Log.TraceSource.Listeners)
      WriteAll(New MyApplicationLogger)

      ' Splitting drops empty lines, so each remaining line is one message with its source, event
      ' type and id prefix.
      Dim lines = capture.Text.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
      Assert.Equal(Texts.Select(Function(text) "DefaultSource Information: 0 : " & text), lines.Take(5))
      ' Only the start is checked: the exception is written at Error level with id 2.
      Assert.StartsWith("DefaultSource Error: 2 : aussen", lines(5))
    End Using
  End Sub

  <Fact>
  Public Sub Log4netWritesToConfiguredAppender()
    Dim logger As New Log4netLogger
    ' Single requires exactly one MemoryAppender in the log4net configuration; Clear drops events
    ' that other tests left in it.
    Dim appender = logger.Log4netLog.Logger.Repository.GetAppenders.OfType(Of MemoryAppender).Single
    appender.Clear()
    WriteAll(logger)

    Dim events = appender.GetEvents
    Assert.All(events, Sub(e) Assert.Equal("meinNEKischerLogger", e.LoggerName))
    Assert.Equal(Texts, events.Take(5).Select(Function(e) e.RenderedMessage))
    ' Same checks that log4net keeps the exception object itself, not just its text.
    Assert.Same(Fehler, events(5).ExceptionObject)
  End Sub

  <Fact>
  Public Sub MissingUseLoggerMakesLoggerThrow()
    Dim config = Path.GetTempFileName
    File.WriteAllText(config, "<configuration />")
    Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config}
    ' The new AppDomain reads the empty config file, so Logger's type initialiser runs there
    ' without useLogger and fails, while this domain's Logger is untouched.
    Dim domain = AppDomain.CreateDomain("ohne useLogger", Nothing, setup)
    Try
      Assert.Throws(Of TypeInitializationException)(Sub() domain.DoCallBack(AddressOf LogSomething))
    Finally
      AppDomain.Unload(domain)
      File.Delete(config)
    End Try
  End Sub

  ''' <summary>
  ''' Shared, so DoCallBack can run it in the other domain without an instance.
  ''' </summary>
  Private Shared Sub LogSomething()
    Logger.Log("Info")
  End Sub
End Class
