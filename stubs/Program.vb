' Stand-in for the customer service: hosts KundenService on basicHttpBinding until stopped.

Public Module Program

  ''' <summary>
  ''' The address comes from the first argument, else from the appSetting "adresse".
  ''' </summary>
  Public Sub Main(ByVal args As String())
    Dim adresse = If(args.Length > 0, args(0), ConfigurationManager.AppSettings("adresse"))
    StartHost(adresse)
    Console.WriteLine("KundenService (Stand-in) hört auf {0}; Strg+C beendet.", adresse)
    Threading.Thread.Sleep(Threading.Timeout.Infinite)
  End Sub

  Public Function StartHost(ByVal adresse As String) As ServiceHost
    Dim host As New ServiceHost(GetType(KundenService), New Uri(adresse))
    host.AddServiceEndpoint(GetType(IKundenService), New BasicHttpBinding(), String.Empty)
    ' Lets the fault's reason reach the client under Mono.
    host.Description.Behaviors.Find(Of ServiceDebugBehavior)().IncludeExceptionDetailInFaults = True
    host.Open()
    Return host
  End Function

End Module
