' Builds a Kunde's display text from its name and customer number, as logged for service returns.
Namespace KundenServiceProxy
  Partial Public Class Kunde
    Public Overrides Function ToString() As String
      Dim result As String
      ' Without a Vorname, the text starts directly with Nachname and has no leading space.
      If Not String.IsNullOrEmpty(Me.Vorname) Then
        result = Vorname & " " & Nachname
      Else
        result = Nachname
      End If
      result &= " (KNr: " & KundenNr & ")"
      Return result
    End Function
  End Class
End Namespace
