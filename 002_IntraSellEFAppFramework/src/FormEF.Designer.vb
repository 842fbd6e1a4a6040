<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEF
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArtikellisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorganglisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorgangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblAnzahlArtikel = New System.Windows.Forms.Label()
        Me.VarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DEMO Projekt - IntraSell EF Anwendung mit .NET Framework"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArtikellisteToolStripMenuItem, Me.VorganglisteToolStripMenuItem, Me.VorgangToolStripMenuItem, Me.VarsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(547, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArtikellisteToolStripMenuItem
        '
        Me.ArtikellisteToolStripMenuItem.Name = "ArtikellisteToolStripMenuItem"
        Me.ArtikellisteToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.ArtikellisteToolStripMenuItem.Text = "Artikelliste"
        '
        'VorganglisteToolStripMenuItem
        '
        Me.VorganglisteToolStripMenuItem.Name = "VorganglisteToolStripMenuItem"
        Me.VorganglisteToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.VorganglisteToolStripMenuItem.Text = "Vorgangliste"
        '
        'VorgangToolStripMenuItem
        '
        Me.VorgangToolStripMenuItem.Name = "VorgangToolStripMenuItem"
        Me.VorgangToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.VorgangToolStripMenuItem.Text = "Vorgang"
        '
        'lblAnzahlArtikel
        '
        Me.lblAnzahlArtikel.AutoSize = True
        Me.lblAnzahlArtikel.Location = New System.Drawing.Point(12, 82)
        Me.lblAnzahlArtikel.Name = "lblAnzahlArtikel"
        Me.lblAnzahlArtikel.Size = New System.Drawing.Size(71, 13)
        Me.lblAnzahlArtikel.TabIndex = 2
        Me.lblAnzahlArtikel.Text = "Anzahl Artikel"
        '
        'VarsToolStripMenuItem
        '
        Me.VarsToolStripMenuItem.Name = "VarsToolStripMenuItem"
        Me.VarsToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.VarsToolStripMenuItem.Text = "Vars"
        '
        'FormEF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 380)
        Me.Controls.Add(Me.lblAnzahlArtikel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormEF"
        Me.Text = "EF Core Demo"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ArtikellisteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblAnzahlArtikel As Label
    Friend WithEvents VorganglisteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VorgangToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VarsToolStripMenuItem As ToolStripMenuItem
End Class
