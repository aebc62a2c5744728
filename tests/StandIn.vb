<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Hosts the customer service's stand-in at the address the client endpoint in App.config names.
''' </summary>
Public Class StandInHost
  Implements IDisposable

  Private ReadOnly _host As ServiceHost

  Public Sub New()
    Using client As New KundenServiceClient
      _host = KundenServiceStandIn.Program.StartHost(client.Endpoint.Address.Uri.ToString)
    End Using
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    _host.Close()
  End Sub
End Class

<CollectionDefinition("Stand-in")>
Public Class StandInCollection
  Implements ICollectionFixture(Of StandInHost)
End Class

''' <summary>
''' Collects what is written to Trace, or to the given listeners, while it lives.
''' </summary>
Public Class TraceCapture
  Implements IDisposable

  Private ReadOnly _writer As New StringWriter
  Private ReadOnly _listener As New TextWriterTraceListener(_writer)
  Private ReadOnly _listeners As TraceListenerCollection

  Public Sub New(Optional ByVal listeners As TraceListenerCollection = Nothing)
    _listeners = If(listeners, Trace.Listeners)
    _listeners.Add(_listener)
  End Sub

  Public ReadOnly Property Text As String
    Get
      Return _writer.ToString
    End Get
  End Property

  Public Sub Dispose() Implements IDisposable.Dispose
    _listeners.Remove(_listener)
  End Sub
End Class
