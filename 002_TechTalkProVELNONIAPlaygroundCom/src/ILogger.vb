''' <summary>
''' Contract every logging backend fulfils: free text, exceptions, and formatted records of service
''' call entry and return.
''' </summary>
Public Interface ILogger

  Sub Log(ByVal info As String)
  Sub LogServiceInvocation(ByVal service As Object, ByVal message As String, ByVal parameterInfo As String)
  Sub LogServiceReturn(ByVal service As Object, ByVal message As String, ByVal returnInfo As String)
  Sub Log(ByVal exception As System.Exception)

End Interface
