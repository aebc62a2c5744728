Imports TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy
Imports TechTalk.Pro.VELNONIA.Playground.Common

Public Class KundenFacade

  Private Shared Function GetService() As KundenServiceClient
    Return New KundenServiceClient
  End Function

  Public Shared Function GetPrivatKundeByKundenNr(ByVal KundenNr As Integer) As Kunde
    ' Each call builds its own client, and Using disposes it even when the call throws;
    ' a failed call aborts the client first, so that disposing a faulted channel can't hide the error.
    Using client = GetService()
      Try
        Logger.LogServiceInvocation(client, "GetKundeByKundenNr", "KundenNr = " & KundenNr)
        Dim kunde = client.GetKundeByKundenNr(KundenNr)
        ' The logged text comes from Kunde.ToString in Kunde.vb.
        Logger.LogServiceReturn(client, "GetKundeByKundenNr", "Return = " & kunde.ToString)
        Return kunde
      Catch
        client.Abort()
        Throw
      End Try
    End Using
  End Function
End Class
