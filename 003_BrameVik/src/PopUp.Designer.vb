<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PopUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PopUp))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelSystem = New System.Windows.Forms.Label()
        Me.LabelTypNummer = New System.Windows.Forms.Label()
        Me.LabelZustellzeit = New System.Windows.Forms.Label()
        Me.cbSofortDruck = New System.Windows.Forms.CheckBox()
        Me.Button15Min = New System.Windows.Forms.Button()
        Me.Button30Min = New System.Windows.Forms.Button()
        Me.Button45Min = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonAbbrechen = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonAnsehen = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button90 = New System.Windows.Forms.Button()
        Me.Button2Std = New System.Windows.Forms.Button()
        Me.TimerSound = New System.Windows.Forms.Timer(Me.components)
        Me.cbSofortAbschliessen = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSystem = New System.Windows.Forms.PictureBox()
        Me.cbPopUpSofortSchliessen = New System.Windows.Forms.CheckBox()
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN = New System.Windows.Forms.CheckBox()
        Me.cbBeep = New System.Windows.Forms.CheckBox()
        Me.cbSofortAbschliessenNachZeit = New System.Windows.Forms.CheckBox()
        Me.LabelWarningSpaeter = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Es gibt eine neue Bestellung:"
        '
        'LabelSystem
        '
        Me.LabelSystem.AutoSize = True
        Me.LabelSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSystem.Location = New System.Drawing.Point(22, 39)
        Me.LabelSystem.Name = "LabelSystem"
        Me.LabelSystem.Size = New System.Drawing.Size(81, 20)
        Me.LabelSystem.TabIndex = 3
        Me.LabelSystem.Text = "SYSTEM"
        '
        'LabelTypNummer
        '
        Me.LabelTypNummer.AutoSize = True
        Me.LabelTypNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTypNummer.Location = New System.Drawing.Point(22, 68)
        Me.LabelTypNummer.Name = "LabelTypNummer"
        Me.LabelTypNummer.Size = New System.Drawing.Size(126, 20)
        Me.LabelTypNummer.TabIndex = 4
        Me.LabelTypNummer.Text = "TYP-NUMMER"
        '
        'LabelZustellzeit
        '
        Me.LabelZustellzeit.AutoSize = True
        Me.LabelZustellzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZustellzeit.Location = New System.Drawing.Point(22, 98)
        Me.LabelZustellzeit.Name = "LabelZustellzeit"
        Me.LabelZustellzeit.Size = New System.Drawing.Size(61, 20)
        Me.LabelZustellzeit.TabIndex = 35
        Me.LabelZustellzeit.Text = "WANN"
        '
        'cbSofortDruck
        '
        Me.cbSofortDruck.AutoSize = True
        Me.cbSofortDruck.Location = New System.Drawing.Point(26, 456)
        Me.cbSofortDruck.Name = "cbSofortDruck"
        Me.cbSofortDruck.Size = New System.Drawing.Size(272, 24)
        Me.cbSofortDruck.TabIndex = 36
        Me.cbSofortDruck.Text = "Neue Bestellungen sofort Drucken"
        Me.cbSofortDruck.UseVisualStyleBackColor = True
        '
        'Button15Min
        '
        Me.Button15Min.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button15Min.Location = New System.Drawing.Point(3, 3)
        Me.Button15Min.Name = "Button15Min"
        Me.Button15Min.Size = New System.Drawing.Size(99, 86)
        Me.Button15Min.TabIndex = 37
        Me.Button15Min.Text = "fertig in 15 Minuten"
        Me.Button15Min.UseVisualStyleBackColor = True
        '
        'Button30Min
        '
        Me.Button30Min.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button30Min.Location = New System.Drawing.Point(108, 3)
        Me.Button30Min.Name = "Button30Min"
        Me.Button30Min.Size = New System.Drawing.Size(99, 86)
        Me.Button30Min.TabIndex = 38
        Me.Button30Min.Text = "fertig in 30 Minuten"
        Me.Button30Min.UseVisualStyleBackColor = True
        '
        'Button45Min
        '
        Me.Button45Min.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button45Min.Location = New System.Drawing.Point(213, 3)
        Me.Button45Min.Name = "Button45Min"
        Me.Button45Min.Size = New System.Drawing.Size(99, 86)
        Me.Button45Min.TabIndex = 39
        Me.Button45Min.Text = "fertig in 45 Minuten"
        Me.Button45Min.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button45Min, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button15Min, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button30Min, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonAbbrechen, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonPrint, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonAnsehen, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Button60, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Button90, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2Std, 2, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(287, 152)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(315, 276)
        Me.TableLayoutPanel1.TabIndex = 40
        '
        'ButtonAbbrechen
        '
        Me.ButtonAbbrechen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonAbbrechen.Enabled = False
        Me.ButtonAbbrechen.Image = My.Resources.Resources.exit_to_app
        Me.ButtonAbbrechen.Location = New System.Drawing.Point(213, 187)
        Me.ButtonAbbrechen.Name = "ButtonAbbrechen"
        Me.ButtonAbbrechen.Size = New System.Drawing.Size(99, 86)
        Me.ButtonAbbrechen.TabIndex = 3
        Me.ButtonAbbrechen.Text = "&Schliessen"
        Me.ButtonAbbrechen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAbbrechen.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPrint.Image = My.Resources.Resources.printer
        Me.ButtonPrint.Location = New System.Drawing.Point(108, 187)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(99, 86)
        Me.ButtonPrint.TabIndex = 2
        Me.ButtonPrint.Text = "&Drucken"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonAnsehen
        '
        Me.ButtonAnsehen.BackgroundImage = My.Resources.Resources.eye_outline
        Me.ButtonAnsehen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonAnsehen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonAnsehen.Location = New System.Drawing.Point(3, 187)
        Me.ButtonAnsehen.Name = "ButtonAnsehen"
        Me.ButtonAnsehen.Size = New System.Drawing.Size(99, 86)
        Me.ButtonAnsehen.TabIndex = 1
        Me.ButtonAnsehen.Text = "&Ansehen"
        Me.ButtonAnsehen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAnsehen.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button60.Location = New System.Drawing.Point(3, 95)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(99, 86)
        Me.Button60.TabIndex = 40
        Me.Button60.Text = "fertig in 60 Minuten"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button90.Location = New System.Drawing.Point(108, 95)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(99, 86)
        Me.Button90.TabIndex = 41
        Me.Button90.Text = "fertig in 90 Minuten"
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button2Std
        '
        Me.Button2Std.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2Std.Location = New System.Drawing.Point(213, 95)
        Me.Button2Std.Name = "Button2Std"
        Me.Button2Std.Size = New System.Drawing.Size(99, 86)
        Me.Button2Std.TabIndex = 42
        Me.Button2Std.Text = " nach Kunden wunsch"
        Me.Button2Std.UseVisualStyleBackColor = True
        '
        'TimerSound
        '
        Me.TimerSound.Enabled = True
        Me.TimerSound.Interval = 60000
        '
        'cbSofortAbschliessen
        '
        Me.cbSofortAbschliessen.AutoSize = True
        Me.cbSofortAbschliessen.Location = New System.Drawing.Point(26, 486)
        Me.cbSofortAbschliessen.Name = "cbSofortAbschliessen"
        Me.cbSofortAbschliessen.Size = New System.Drawing.Size(306, 24)
        Me.cbSofortAbschliessen.TabIndex = 41
        Me.cbSofortAbschliessen.Text = "Neue Bestellungen sofort Abschliessen"
        Me.cbSofortAbschliessen.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Hungry
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(26, 155)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(122, 94)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxSystem
        '
        Me.PictureBoxSystem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxSystem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxSystem.Location = New System.Drawing.Point(425, 36)
        Me.PictureBoxSystem.Name = "PictureBoxSystem"
        Me.PictureBoxSystem.Size = New System.Drawing.Size(177, 99)
        Me.PictureBoxSystem.TabIndex = 33
        Me.PictureBoxSystem.TabStop = False
        '
        'cbPopUpSofortSchliessen
        '
        Me.cbPopUpSofortSchliessen.AutoSize = True
        Me.cbPopUpSofortSchliessen.Location = New System.Drawing.Point(26, 516)
        Me.cbPopUpSofortSchliessen.Name = "cbPopUpSofortSchliessen"
        Me.cbPopUpSofortSchliessen.Size = New System.Drawing.Size(200, 24)
        Me.cbPopUpSofortSchliessen.TabIndex = 42
        Me.cbPopUpSofortSchliessen.Text = "PopUp sofort schliessen"
        Me.cbPopUpSofortSchliessen.UseVisualStyleBackColor = True
        '
        'cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN
        '
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.AutoSize = True
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Location = New System.Drawing.Point(338, 456)
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Name = "cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN"
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Size = New System.Drawing.Size(218, 24)
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.TabIndex = 43
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Text = "Zwei Rechnungen drucken"
        Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.UseVisualStyleBackColor = True
        '
        'cbBeep
        '
        Me.cbBeep.AutoSize = True
        Me.cbBeep.Location = New System.Drawing.Point(338, 516)
        Me.cbBeep.Name = "cbBeep"
        Me.cbBeep.Size = New System.Drawing.Size(66, 24)
        Me.cbBeep.TabIndex = 44
        Me.cbBeep.Text = "Beep"
        Me.cbBeep.UseVisualStyleBackColor = True
        '
        'cbSofortAbschliessenNachZeit
        '
        Me.cbSofortAbschliessenNachZeit.AutoSize = True
        Me.cbSofortAbschliessenNachZeit.Location = New System.Drawing.Point(338, 486)
        Me.cbSofortAbschliessenNachZeit.Name = "cbSofortAbschliessenNachZeit"
        Me.cbSofortAbschliessenNachZeit.Size = New System.Drawing.Size(276, 24)
        Me.cbSofortAbschliessenNachZeit.TabIndex = 45
        Me.cbSofortAbschliessenNachZeit.Text = "Abschliessen nach Zeitbestätigung"
        Me.cbSofortAbschliessenNachZeit.UseVisualStyleBackColor = True
        '
        'LabelWarningSpaeter
        '
        Me.LabelWarningSpaeter.AutoSize = True
        Me.LabelWarningSpaeter.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWarningSpaeter.ForeColor = System.Drawing.Color.Red
        Me.LabelWarningSpaeter.Location = New System.Drawing.Point(22, 124)
        Me.LabelWarningSpaeter.Name = "LabelWarningSpaeter"
        Me.LabelWarningSpaeter.Size = New System.Drawing.Size(297, 26)
        Me.LabelWarningSpaeter.TabIndex = 46
        Me.LabelWarningSpaeter.Text = "Zustellung ist für SPÄTER!"
        Me.LabelWarningSpaeter.Visible = False
        '
        'PopUp
        '
        Me.ClientSize = New System.Drawing.Size(614, 545)
        Me.Controls.Add(Me.LabelWarningSpaeter)
        Me.Controls.Add(Me.cbSofortAbschliessenNachZeit)
        Me.Controls.Add(Me.cbBeep)
        Me.Controls.Add(Me.cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN)
        Me.Controls.Add(Me.cbPopUpSofortSchliessen)
        Me.Controls.Add(Me.cbSofortAbschliessen)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.cbSofortDruck)
        Me.Controls.Add(Me.LabelZustellzeit)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelTypNummer)
        Me.Controls.Add(Me.LabelSystem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBoxSystem)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PopUp"
        Me.Text = "Neue Bestellung"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSystem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonAnsehen As Button
    Friend WithEvents ButtonAbbrechen As Button
    Friend WithEvents LabelSystem As Label
    Friend WithEvents LabelTypNummer As Label
    Friend WithEvents PictureBoxSystem As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ButtonPrint As Button
    Friend WithEvents LabelZustellzeit As Label
    Friend WithEvents cbSofortDruck As CheckBox
    Friend WithEvents Button15Min As Button
    Friend WithEvents Button30Min As Button
    Friend WithEvents Button45Min As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Button60 As Button
    Friend WithEvents Button90 As Button
    Friend WithEvents Button2Std As Button
    Friend WithEvents TimerSound As Timer
    Friend WithEvents cbSofortAbschliessen As CheckBox
    Friend WithEvents cbPopUpSofortSchliessen As CheckBox
    Friend WithEvents cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN As CheckBox
    Friend WithEvents cbBeep As CheckBox
    Friend WithEvents cbSofortAbschliessenNachZeit As CheckBox
    Friend WithEvents LabelWarningSpaeter As Label
End Class
