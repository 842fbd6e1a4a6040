<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vorgangliste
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
        Me.dgvVorgaenge = New System.Windows.Forms.DataGridView()
        Me.BindingSourceVorgaenge = New System.Windows.Forms.BindingSource(Me.components)
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummeBrutto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kunde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvVorgaenge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceVorgaenge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvVorgaenge
        '
        Me.dgvVorgaenge.AutoGenerateColumns = False
        Me.dgvVorgaenge.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVorgaenge.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Datum, Me.Typ, Me.Column1, Me.SummeBrutto, Me.Kunde})
        Me.dgvVorgaenge.DataSource = Me.BindingSourceVorgaenge
        Me.dgvVorgaenge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVorgaenge.Location = New System.Drawing.Point(0, 0)
        Me.dgvVorgaenge.Name = "dgvVorgaenge"
        Me.dgvVorgaenge.Size = New System.Drawing.Size(800, 450)
        Me.dgvVorgaenge.TabIndex = 0
        '
        'BindingSourceVorgaenge
        '
        Me.BindingSourceVorgaenge.DataSource = GetType(IntraSell_EF.Vorgang)
        '
        'Datum
        '
        Me.Datum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.Width = 63
        '
        'Typ
        '
        Me.Typ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Typ.DataPropertyName = "Typ"
        Me.Typ.HeaderText = "Typ"
        Me.Typ.Name = "Typ"
        Me.Typ.Width = 50
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column1.DataPropertyName = "Nummer"
        Me.Column1.HeaderText = "Nummer"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 71
        '
        'SummeBrutto
        '
        Me.SummeBrutto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SummeBrutto.DataPropertyName = "SummeBrutto"
        Me.SummeBrutto.HeaderText = "SummeBrutto"
        Me.SummeBrutto.Name = "SummeBrutto"
        Me.SummeBrutto.Width = 95
        '
        'Kunde
        '
        Me.Kunde.DataPropertyName = "Kunde"
        Me.Kunde.HeaderText = "Kunde"
        Me.Kunde.Name = "Kunde"
        Me.Kunde.Width = 200
        '
        'Vorgangliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.dgvVorgaenge)
        Me.Name = "Vorgangliste"
        Me.Text = "Vorgangliste"
        CType(Me.dgvVorgaenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceVorgaenge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvVorgaenge As DataGridView
    Friend WithEvents BindingSourceVorgaenge As BindingSource
    Friend WithEvents Datum As DataGridViewTextBoxColumn
    Friend WithEvents Typ As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents SummeBrutto As DataGridViewTextBoxColumn
    Friend WithEvents Kunde As DataGridViewTextBoxColumn
End Class
