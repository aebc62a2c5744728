<Collection("Stand-in")>
Public Class MainFormTests

  <Fact>
  Public Sub StartCreatesMainForm()
    Dim application = Global.TechTalk.Pro.VELNONIA.Playground.WinClient.My.Application
    ' OnCreateMainForm and MainForm are not public on the application object, so they are reached
    ' by reflection.
    Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
    application.GetType.GetMethod("OnCreateMainForm", flags).Invoke(application, Nothing)

    Assert.IsType(Of MainForm)(application.GetType.GetProperty("MainForm", flags).GetValue(application))
  End Sub

  <Fact>
  Public Sub LoadShowsSettingsAndLoggingProvider()
    Using form As New MainForm
      ' Show raises Load, which sets the title, colour and logger label checked below.
      form.Show()

      Assert.Equal("Meine Anwendung", form.Text)
      Assert.Equal(Global.TechTalk.Pro.VELNONIA.Playground.WinClient.My.Settings.Standardfarbe, form.BackColor)
      Assert.Equal("Aktueller Logging Provider: SystemDiagnostics", form.lblLoggerInfo.Text)
      Assert.True(form.lblLoggerInfo.Visible)
    End Using
  End Sub

  <Fact>
  Public Sub SearchShowsFoundKunde()
    Using form As New MainForm, capture As New TraceCapture
      form.Show()
      form.txtKundenNr.Text = "7"
      form.btnKundenSuchen.PerformClick()

      Assert.Equal("Berg (KNr: 7)", form.KundeView.Kunde.ToString)
      Assert.False(form.lblInfo.Visible)
      Assert.Contains("Auf Kundensuche mit 7 geklickt.", capture.Text)
    End Using
  End Sub

  <Fact>
  Public Sub NonNumericSearchOnlyLogs()
    Using form As New MainForm, capture As New TraceCapture
      form.Show()
      form.txtKundenNr.Text = "abc"
      form.btnKundenSuchen.PerformClick()

      Assert.Null(form.KundeView.Kunde)
      ' Comparing the whole capture shows that nothing but the click line is traced for a
      ' non-number.
      Assert.Equal("Auf Kundensuche mit abc geklickt." & Environment.NewLine, capture.Text)
    End Using
  End Sub

  <Fact>
  Public Sub BackColorReachesSettings()
    Using form As New MainForm
      form.Show()
      ' The change must reach My.Settings.Standardfarbe, which stays in the process after the form
      ' is disposed.
      form.BackColor = Color.Olive

      Assert.Equal(Color.Olive, Global.TechTalk.Pro.VELNONIA.Playground.WinClient.My.Settings.Standardfarbe)
    End Using
  End Sub
End Class
