<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KundeView
    Inherits System.Windows.Forms.UserControl

    'Das Steuerelement überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVorname = New System.Windows.Forms.Label
        Me.lblNachname = New System.Windows.Forms.Label
        Me.lblKundenNr = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblVorname
        '
        Me.lblVorname.AutoEllipsis = True
        Me.lblVorname.Location = New System.Drawing.Point(0, 0)
        Me.lblVorname.Name = "lblVorname"
        Me.lblVorname.Size = New System.Drawing.Size(200, 16)
        Me.lblVorname.TabIndex = 0
        '
        'lblNachname
        '
        Me.lblNachname.AutoEllipsis = True
        Me.lblNachname.Location = New System.Drawing.Point(0, 16)
        Me.lblNachname.Name = "lblNachname"
        Me.lblNachname.Size = New System.Drawing.Size(200, 16)
        Me.lblNachname.TabIndex = 1
        '
        'lblKundenNr
        '
        Me.lblKundenNr.AutoEllipsis = True
        Me.lblKundenNr.Location = New System.Drawing.Point(0, 32)
        Me.lblKundenNr.Name = "lblKundenNr"
        Me.lblKundenNr.Size = New System.Drawing.Size(200, 16)
        Me.lblKundenNr.TabIndex = 2
        '
        'KundeView
        '
        Me.Controls.Add(Me.lblKundenNr)
        Me.Controls.Add(Me.lblNachname)
        Me.Controls.Add(Me.lblVorname)
        Me.Name = "KundeView"
        Me.Size = New System.Drawing.Size(200, 49)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVorname As System.Windows.Forms.Label
    Friend WithEvents lblNachname As System.Windows.Forms.Label
    Friend WithEvents lblKundenNr As System.Windows.Forms.Label

End Class
