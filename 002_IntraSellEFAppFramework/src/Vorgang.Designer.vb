<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vorgang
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.VorgangBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.dgvArtikeln = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Preis_Brutto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MWST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelnBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ButtonLade = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.VorgangBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvArtikeln, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtikelnBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VorgangBindingSource
        '
        Me.VorgangBindingSource.DataSource = GetType(IntraSell_EF.Vorgang)
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.VorgangBindingSource, "Nummer", True))
        Me.TextBox1.Location = New System.Drawing.Point(51, 69)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(129, 20)
        Me.TextBox1.TabIndex = 0
        '
        'dgvArtikeln
        '
        Me.dgvArtikeln.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvArtikeln.AutoGenerateColumns = False
        Me.dgvArtikeln.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikeln.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Nummer, Me.ArtNr, Me.Bezeichnung, Me.Stk, Me.Preis_Brutto, Me.MWST})
        Me.dgvArtikeln.DataSource = Me.ArtikelnBindingSource
        Me.dgvArtikeln.Location = New System.Drawing.Point(13, 152)
        Me.dgvArtikeln.Name = "dgvArtikeln"
        Me.dgvArtikeln.Size = New System.Drawing.Size(1110, 286)
        Me.dgvArtikeln.TabIndex = 1
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        '
        'ArtNr
        '
        Me.ArtNr.DataPropertyName = "ArtNr"
        Me.ArtNr.HeaderText = "ArtNr"
        Me.ArtNr.Name = "ArtNr"
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 200
        '
        'Stk
        '
        Me.Stk.DataPropertyName = "Stk"
        Me.Stk.HeaderText = "Stk"
        Me.Stk.Name = "Stk"
        '
        'Preis_Brutto
        '
        Me.Preis_Brutto.DataPropertyName = "Preis_Brutto"
        Me.Preis_Brutto.HeaderText = "Preis_Brutto"
        Me.Preis_Brutto.Name = "Preis_Brutto"
        '
        'MWST
        '
        Me.MWST.DataPropertyName = "MWST"
        Me.MWST.HeaderText = "MWST"
        Me.MWST.Name = "MWST"
        '
        'ArtikelnBindingSource
        '
        Me.ArtikelnBindingSource.DataMember = "Artikeln"
        Me.ArtikelnBindingSource.DataSource = Me.VorgangBindingSource
        '
        'ButtonLade
        '
        Me.ButtonLade.Location = New System.Drawing.Point(13, 13)
        Me.ButtonLade.Name = "ButtonLade"
        Me.ButtonLade.Size = New System.Drawing.Size(108, 39)
        Me.ButtonLade.TabIndex = 2
        Me.ButtonLade.Text = "Lade Daten"
        Me.ButtonLade.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.VorgangBindingSource, "Datum", True))
        Me.TextBox2.Location = New System.Drawing.Point(13, 95)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(167, 20)
        Me.TextBox2.TabIndex = 3
        '
        'TextBox3
        '
        Me.TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.VorgangBindingSource, "Typ", True))
        Me.TextBox3.Location = New System.Drawing.Point(13, 69)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(32, 20)
        Me.TextBox3.TabIndex = 4
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(127, 12)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(70, 40)
        Me.ButtonSave.TabIndex = 5
        Me.ButtonSave.Text = "Speichern"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.VorgangBindingSource, "SummeBrutto", True))
        Me.TextBox4.Location = New System.Drawing.Point(12, 121)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(167, 20)
        Me.TextBox4.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1053, 106)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 40)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Artikel Einfügen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Vorgang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1135, 450)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ButtonLade)
        Me.Controls.Add(Me.dgvArtikeln)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Vorgang"
        Me.Text = "Vorgang"
        CType(Me.VorgangBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvArtikeln, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtikelnBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents VorgangBindingSource As BindingSource
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents dgvArtikeln As DataGridView
    Friend WithEvents ArtikelnBindingSource As BindingSource
    Friend WithEvents ButtonLade As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ButtonSave As Button
    Friend WithEvents Id As DataGridViewTextBoxColumn
    Friend WithEvents Nummer As DataGridViewTextBoxColumn
    Friend WithEvents ArtNr As DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Stk As DataGridViewTextBoxColumn
    Friend WithEvents Preis_Brutto As DataGridViewTextBoxColumn
    Friend WithEvents MWST As DataGridViewTextBoxColumn
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Button1 As Button
End Class
