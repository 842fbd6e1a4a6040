<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucColorPalette
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelColor = New System.Windows.Forms.Label()
        Me.ButtonFertig = New System.Windows.Forms.Button()
        Me.PictureBoxPalette = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBoxPalette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBoxPalette, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 81.33334!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.66667!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(150, 150)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelColor, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonFertig, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 124)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(144, 23)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'LabelColor
        '
        Me.LabelColor.AutoSize = True
        Me.LabelColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelColor.Location = New System.Drawing.Point(1, 1)
        Me.LabelColor.Margin = New System.Windows.Forms.Padding(1)
        Me.LabelColor.Name = "LabelColor"
        Me.LabelColor.Size = New System.Drawing.Size(70, 21)
        Me.LabelColor.TabIndex = 2
        Me.LabelColor.Text = "FARBE WÄHLEN"
        Me.LabelColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonFertig
        '
        Me.ButtonFertig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonFertig.Enabled = False
        Me.ButtonFertig.Location = New System.Drawing.Point(73, 1)
        Me.ButtonFertig.Margin = New System.Windows.Forms.Padding(1)
        Me.ButtonFertig.Name = "ButtonFertig"
        Me.ButtonFertig.Size = New System.Drawing.Size(70, 21)
        Me.ButtonFertig.TabIndex = 3
        Me.ButtonFertig.Text = "Fertig"
        Me.ButtonFertig.UseVisualStyleBackColor = True
        '
        'PictureBoxPalette
        '
        Me.PictureBoxPalette.BackgroundImage = Global.BrameVik.My.Resources.Resources.palette_material_design
        Me.PictureBoxPalette.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxPalette.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxPalette.Location = New System.Drawing.Point(3, 3)
        Me.PictureBoxPalette.Name = "PictureBoxPalette"
        Me.PictureBoxPalette.Size = New System.Drawing.Size(144, 115)
        Me.PictureBoxPalette.TabIndex = 0
        Me.PictureBoxPalette.TabStop = False
        '
        'ucColorPalette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ucColorPalette"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBoxPalette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBoxPalette As PictureBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents LabelColor As Label
    Friend WithEvents ButtonFertig As Button
End Class
