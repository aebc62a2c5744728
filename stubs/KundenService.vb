' Stand-in for the customer service: answers from the customers in Kunden.csv.

Public Class KundenService
  Implements IKundenService

  Public Function GetKundeByKundenNr(ByVal KundenNr As Integer) As Kunde Implements IKundenService.GetKundeByKundenNr
    Dim datei = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Kunden.csv")
    For Each zeile In File.ReadAllLines(datei)
      If zeile.StartsWith("#") Then Continue For
      Dim felder = zeile.Split(";"c)
      If felder.Length = 3 AndAlso felder(0) = CStr(KundenNr) Then
        Return New Kunde With {.KundenNr = KundenNr, .Vorname = felder(1), .Nachname = felder(2)}
      End If
    Next
    Throw New FaultException(String.Format("Kunde mit Kunden-Nr {0} nicht gefunden.", KundenNr))
  End Function

End Class
