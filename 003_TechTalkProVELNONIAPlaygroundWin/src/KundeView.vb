''' <summary>
''' Shows one customer in three labels: setting Kunde stores the value and refills every label, so
''' the labels always match the last value assigned.
''' </summary>
Public Class KundeView

  Private _kunde As Kunde

  ''' <summary>
  ''' The customer shown; Nothing empties the view.
  ''' </summary>
  Public Property Kunde() As Kunde
    Get
      Return _kunde
    End Get
    Set(ByVal value As Kunde)
      _kunde = value
      If value Is Nothing Then
        lblVorname.Text = String.Empty
        lblNachname.Text = String.Empty
        lblKundenNr.Text = String.Empty
      Else
        lblVorname.Text = value.Vorname
        lblNachname.Text = value.Nachname
        ' A KundenNr of 7 shows as "KNr: 7".
        lblKundenNr.Text = String.Format("KNr: {0}", value.KundenNr)
      End If
    End Set
  End Property

End Class
