<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelForm))
        Me.dgvArtikel = New System.Windows.Forms.DataGridView()
        Me.ArtNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtKatNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KategorieName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BezeichnungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisNettoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisBruttoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MWSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProduktAktivDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ProduktAktivOnlineDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PictureDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModifikationenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonLade = New System.Windows.Forms.Button()
        CType(Me.dgvArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtikelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvArtikel
        '
        Me.dgvArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvArtikel.AutoGenerateColumns = False
        Me.dgvArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ArtNrDataGridViewTextBoxColumn, Me.ArtKatNrDataGridViewTextBoxColumn, Me.KategorieName, Me.BezeichnungDataGridViewTextBoxColumn, Me.PreisNettoDataGridViewTextBoxColumn, Me.PreisBruttoDataGridViewTextBoxColumn, Me.MWSTDataGridViewTextBoxColumn, Me.GewichtDataGridViewTextBoxColumn, Me.ProduktAktivDataGridViewCheckBoxColumn, Me.ProduktAktivOnlineDataGridViewCheckBoxColumn, Me.PictureDataGridViewTextBoxColumn, Me.ModifikationenDataGridViewTextBoxColumn})
        Me.dgvArtikel.DataSource = Me.ArtikelBindingSource
        Me.dgvArtikel.Location = New System.Drawing.Point(10, 39)
        Me.dgvArtikel.Name = "dgvArtikel"
        Me.dgvArtikel.RowTemplate.Height = 25
        Me.dgvArtikel.Size = New System.Drawing.Size(1006, 393)
        Me.dgvArtikel.TabIndex = 0
        '
        'ArtNrDataGridViewTextBoxColumn
        '
        Me.ArtNrDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ArtNrDataGridViewTextBoxColumn.DataPropertyName = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.HeaderText = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.Name = "ArtNrDataGridViewTextBoxColumn"
        Me.ArtNrDataGridViewTextBoxColumn.Width = 56
        '
        'ArtKatNrDataGridViewTextBoxColumn
        '
        Me.ArtKatNrDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ArtKatNrDataGridViewTextBoxColumn.DataPropertyName = "ArtKatNr"
        Me.ArtKatNrDataGridViewTextBoxColumn.HeaderText = "ArtKatNr"
        Me.ArtKatNrDataGridViewTextBoxColumn.Name = "ArtKatNrDataGridViewTextBoxColumn"
        Me.ArtKatNrDataGridViewTextBoxColumn.Width = 72
        '
        'KategorieName
        '
        Me.KategorieName.DataPropertyName = "KategorieName"
        Me.KategorieName.HeaderText = "KategorieName"
        Me.KategorieName.Name = "KategorieName"
        Me.KategorieName.ReadOnly = True
        '
        'BezeichnungDataGridViewTextBoxColumn
        '
        Me.BezeichnungDataGridViewTextBoxColumn.DataPropertyName = "Bezeichnung"
        Me.BezeichnungDataGridViewTextBoxColumn.HeaderText = "Bezeichnung"
        Me.BezeichnungDataGridViewTextBoxColumn.Name = "BezeichnungDataGridViewTextBoxColumn"
        '
        'PreisNettoDataGridViewTextBoxColumn
        '
        Me.PreisNettoDataGridViewTextBoxColumn.DataPropertyName = "PreisNetto"
        Me.PreisNettoDataGridViewTextBoxColumn.HeaderText = "PreisNetto"
        Me.PreisNettoDataGridViewTextBoxColumn.Name = "PreisNettoDataGridViewTextBoxColumn"
        '
        'PreisBruttoDataGridViewTextBoxColumn
        '
        Me.PreisBruttoDataGridViewTextBoxColumn.DataPropertyName = "PreisBrutto"
        Me.PreisBruttoDataGridViewTextBoxColumn.HeaderText = "PreisBrutto"
        Me.PreisBruttoDataGridViewTextBoxColumn.Name = "PreisBruttoDataGridViewTextBoxColumn"
        '
        'MWSTDataGridViewTextBoxColumn
        '
        Me.MWSTDataGridViewTextBoxColumn.DataPropertyName = "MWST"
        Me.MWSTDataGridViewTextBoxColumn.HeaderText = "MWST"
        Me.MWSTDataGridViewTextBoxColumn.Name = "MWSTDataGridViewTextBoxColumn"
        '
        'GewichtDataGridViewTextBoxColumn
        '
        Me.GewichtDataGridViewTextBoxColumn.DataPropertyName = "Gewicht"
        Me.GewichtDataGridViewTextBoxColumn.HeaderText = "Gewicht"
        Me.GewichtDataGridViewTextBoxColumn.Name = "GewichtDataGridViewTextBoxColumn"
        '
        'ProduktAktivDataGridViewCheckBoxColumn
        '
        Me.ProduktAktivDataGridViewCheckBoxColumn.DataPropertyName = "ProduktAktiv"
        Me.ProduktAktivDataGridViewCheckBoxColumn.HeaderText = "ProduktAktiv"
        Me.ProduktAktivDataGridViewCheckBoxColumn.Name = "ProduktAktivDataGridViewCheckBoxColumn"
        '
        'ProduktAktivOnlineDataGridViewCheckBoxColumn
        '
        Me.ProduktAktivOnlineDataGridViewCheckBoxColumn.DataPropertyName = "ProduktAktivOnline"
        Me.ProduktAktivOnlineDataGridViewCheckBoxColumn.HeaderText = "ProduktAktivOnline"
        Me.ProduktAktivOnlineDataGridViewCheckBoxColumn.Name = "ProduktAktivOnlineDataGridViewCheckBoxColumn"
        '
        'PictureDataGridViewTextBoxColumn
        '
        Me.PictureDataGridViewTextBoxColumn.DataPropertyName = "Picture"
        Me.PictureDataGridViewTextBoxColumn.HeaderText = "Picture"
        Me.PictureDataGridViewTextBoxColumn.Name = "PictureDataGridViewTextBoxColumn"
        '
        'ModifikationenDataGridViewTextBoxColumn
        '
        Me.ModifikationenDataGridViewTextBoxColumn.DataPropertyName = "Modifikationen"
        Me.ModifikationenDataGridViewTextBoxColumn.HeaderText = "Modifikationen"
        Me.ModifikationenDataGridViewTextBoxColumn.Name = "ModifikationenDataGridViewTextBoxColumn"
        '
        'ArtikelBindingSource
        '
        Me.ArtikelBindingSource.DataSource = GetType(IntraSell_EF.Artikel)
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(120, 2)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(64, 31)
        Me.ButtonSave.TabIndex = 1
        Me.ButtonSave.Text = "Speichern"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonLade
        '
        Me.ButtonLade.Location = New System.Drawing.Point(12, 2)
        Me.ButtonLade.Name = "ButtonLade"
        Me.ButtonLade.Size = New System.Drawing.Size(102, 31)
        Me.ButtonLade.TabIndex = 2
        Me.ButtonLade.Text = "Lade Daten"
        Me.ButtonLade.UseVisualStyleBackColor = True
        '
        'ArtikelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1027, 443)
        Me.Controls.Add(Me.ButtonLade)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.dgvArtikel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ArtikelForm"
        Me.Text = "Artikeln"
        CType(Me.dgvArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtikelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvArtikel As DataGridView
    Friend WithEvents ArtikelBindingSource As BindingSource
    Friend WithEvents KategorieDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ArtNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ArtKatNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KategorieName As DataGridViewTextBoxColumn
    Friend WithEvents BezeichnungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreisNettoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreisBruttoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MWSTDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ProduktAktivDataGridViewCheckBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents ProduktAktivOnlineDataGridViewCheckBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents PictureDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ModifikationenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ButtonSave As Button
    Friend WithEvents ButtonLade As Button
End Class
