Public Class KundeTests

  <Theory>
  <InlineData("Anna", "Anna Berg (KNr: 42)")>
  <InlineData(Nothing, "Berg (KNr: 42)")>
  Public Sub ToStringDropsMissingVorname(ByVal vorname As String, ByVal expected As String)
    Dim kunde As New Kunde With {.KundenNr = 42, .Vorname = vorname, .Nachname = "Berg"}
    Assert.Equal(expected, kunde.ToString)
  End Sub
End Class

<Collection("Stand-in")>
Public Class KundenFacadeTests

  <Fact>
  Public Sub KnownNumberReturnsKundeAndLogsCall()
    Using capture As New TraceCapture
      Dim kunde = KundenFacade.GetPrivatKundeByKundenNr(42)

      Assert.Equal("Anna Berg (KNr: 42)", kunde.ToString)
      ' TraceCapture collects Trace output, so these lines show that the call and its return are
      ' logged.
      Assert.Contains("Invoking message GetKundeByKundenNr on KundenServiceClient with parameters: ""KundenNr = 42""", capture.Text)
      Assert.Contains("Returning from message GetKundeByKundenNr on KundenServiceClient with ""Return = Anna Berg (KNr: 42)""", capture.Text)
    End Using
  End Sub

  <Fact>
  Public Sub UnknownNumberThrowsFaultNamingIt()
    ' ThrowsAny also accepts types derived from FaultException.
    Dim fault = Assert.ThrowsAny(Of FaultException)(Function() KundenFacade.GetPrivatKundeByKundenNr(99))
    Assert.Contains("99", fault.Message)
  End Sub
End Class
