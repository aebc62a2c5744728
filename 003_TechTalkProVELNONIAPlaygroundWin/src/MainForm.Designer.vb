<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnKundenSuchen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtKundenNr = New System.Windows.Forms.TextBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.lblLoggerInfo = New System.Windows.Forms.Label
        Me.KundeView = New TechTalk.Pro.VELNONIA.Playground.WinClient.KundeView
        Me.SuspendLayout()
        '
        'btnKundenSuchen
        '
        Me.btnKundenSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKundenSuchen.Location = New System.Drawing.Point(217, 10)
        Me.btnKundenSuchen.Name = "btnKundenSuchen"
        Me.btnKundenSuchen.Size = New System.Drawing.Size(75, 23)
        Me.btnKundenSuchen.TabIndex = 2
        Me.btnKundenSuchen.Text = "&Suchen"
        Me.btnKundenSuchen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Kunden-&Nr:"
        '
        'txtKundenNr
        '
        Me.txtKundenNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKundenNr.Location = New System.Drawing.Point(79, 12)
        Me.txtKundenNr.Name = "txtKundenNr"
        Me.txtKundenNr.Size = New System.Drawing.Size(123, 20)
        Me.txtKundenNr.TabIndex = 0
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.AutoEllipsis = True
        Me.lblInfo.Location = New System.Drawing.Point(214, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(78, 16)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "<Info>"
        Me.lblInfo.Visible = False
        '
        'lblLoggerInfo
        '
        Me.lblLoggerInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLoggerInfo.AutoSize = True
        Me.lblLoggerInfo.Location = New System.Drawing.Point(12, 120)
        Me.lblLoggerInfo.Name = "lblLoggerInfo"
        Me.lblLoggerInfo.Size = New System.Drawing.Size(70, 13)
        Me.lblLoggerInfo.TabIndex = 5
        Me.lblLoggerInfo.Text = "<LoggerInfo>"
        Me.lblLoggerInfo.Visible = False
        '
        'KundeView
        '
        Me.KundeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KundeView.Kunde = Nothing
        Me.KundeView.Location = New System.Drawing.Point(8, 50)
        Me.KundeView.Name = "KundeView"
        Me.KundeView.Size = New System.Drawing.Size(200, 49)
        Me.KundeView.TabIndex = 1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 142)
        Me.Controls.Add(Me.lblLoggerInfo)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.KundeView)
        Me.Controls.Add(Me.txtKundenNr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnKundenSuchen)
        Me.MinimumSize = New System.Drawing.Size(312, 135)
        Me.Name = "MainForm"
        Me.Text = "MainForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnKundenSuchen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKundenNr As System.Windows.Forms.TextBox
    Friend WithEvents KundeView As TechTalk.Pro.VELNONIA.Playground.WinClient.KundeView
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents lblLoggerInfo As System.Windows.Forms.Label

End Class
