' Main window for looking up a private customer by a typed number and showing the result in a
' customer view. A search starts on a button click or when Enter is pressed in the number box, and
' each attempt is logged. The typed text is parsed to a nullable integer, so non-numeric input
' does nothing beyond the log entry. Background colour and title come from settings at load, and
' the colour is written back on every change and saved at shutdown.
Imports System.Windows.Forms
Imports TechTalk.Pro.VELNONIA.Playground.ClientFacade
Imports TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy
Imports TechTalk.Pro.VELNONIA.Playground.Common

Public Class MainForm


  Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    ' Registered here so a colour picked during the session is persisted when the application
    ' exits.
    AddHandler My.Application.Shutdown, AddressOf MyApplication_ShutDown

    ' Setting BackColor here raises BackColorChanged, which writes the same value straight back to
    ' settings.
    LoadSettings()
    ShowLogProviderInfo()
  End Sub

  Private Sub MainForm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
    If (ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
      Me.BackColor = ColorDialog.Color
    End If
  End Sub

  Private Sub MainForm_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BackColorChanged
    My.Settings.Standardfarbe = Me.BackColor
  End Sub

  Private Sub btnKundenSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKundenSuchen.Click
    SearchKunde()
  End Sub

  Private Sub txtKundenNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKundenNr.KeyPress
    If (e.KeyChar = ControlChars.Cr) Then
      SearchKunde()
    End If
  End Sub

  Private Sub EmptyFields()
    KundeView.Kunde = Nothing
  End Sub

  Private Sub SearchKunde()
    ' For example, "42" gives 42, while "abc" or empty text gives no value, so no lookup runs.
    Dim KundenId? As Integer = GetEnteredKundenId()

    Logger.Log(String.Format("Auf Kundensuche mit {0} geklickt.", txtKundenNr.Text))

    If (KundenId.HasValue) Then
      ' Clearing first leaves the view empty if the lookup below throws.
      EmptyFields()
      LoadKunde(KundenId.Value)
    End If
  End Sub

  Private Sub LoadKunde(ByVal KundenId As Integer)
    Try
      ShowInfo("Kunde wird geladen...")
      Dim gefundenerKunde As Kunde = KundenFacade.GetPrivatKundeByKundenNr(KundenId)

      Me.KundeView.Kunde = gefundenerKunde
    Catch ex As Exception
      Logger.Log(ex)
      MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Hand)
    Finally
      ' Runs on success and on failure, so the loading label never stays visible.
      HideInfo()
    End Try
  End Sub

  Private Function GetEnteredKundenId() As Integer?
    Dim ok As Boolean
    Dim kundenNr As Integer
    ok = Integer.TryParse( _
      txtKundenNr.Text, _
      kundenNr)

    If (ok) Then
      Return kundenNr
    End If
    ' In an Integer? function this yields a value whose HasValue is False.
    Return Nothing
  End Function

  Private Sub ShowInfo(ByVal info As String)
    With lblInfo
      .Text = info
      .Visible = True
    End With
  End Sub

  Private Sub HideInfo()
    lblInfo.Visible = False
  End Sub

  Private Sub LoadSettings()
    Me.BackColor = My.Settings.Standardfarbe
    Me.Text = My.Settings.Anwendungstitel
  End Sub

  Private Sub ShowLogProviderInfo()
    lblLoggerInfo.Text = String.Format("Aktueller Logging Provider: {0}", Logger.Provider)
    lblLoggerInfo.Visible = True
  End Sub

  Private Sub MyApplication_ShutDown(ByVal Sender As Object, ByVal e As EventArgs)
    My.Settings.Save()
  End Sub
End Class
