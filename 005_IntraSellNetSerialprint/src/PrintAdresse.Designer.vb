<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintAdresse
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.UcAdresse1 = New IntraSell_Net_Serialprint.ucAdresse()
        Me.UcAdresse2 = New IntraSell_Net_Serialprint.ucAdresse()
        Me.UcAdresse3 = New IntraSell_Net_Serialprint.ucAdresse()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.UcAdresse1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcAdresse2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.UcAdresse3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(790, 1120)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'UcAdresse1
        '
        Me.UcAdresse1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcAdresse1.IDNR = 0
        Me.UcAdresse1.Location = New System.Drawing.Point(3, 3)
        Me.UcAdresse1.Name = "UcAdresse1"
        Me.UcAdresse1.Size = New System.Drawing.Size(784, 367)
        Me.UcAdresse1.TabIndex = 0
        '
        'UcAdresse2
        '
        Me.UcAdresse2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcAdresse2.IDNR = 0
        Me.UcAdresse2.Location = New System.Drawing.Point(3, 376)
        Me.UcAdresse2.Name = "UcAdresse2"
        Me.UcAdresse2.Size = New System.Drawing.Size(784, 367)
        Me.UcAdresse2.TabIndex = 1
        '
        'UcAdresse3
        '
        Me.UcAdresse3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcAdresse3.IDNR = 0
        Me.UcAdresse3.Location = New System.Drawing.Point(3, 749)
        Me.UcAdresse3.Name = "UcAdresse3"
        Me.UcAdresse3.Size = New System.Drawing.Size(784, 368)
        Me.UcAdresse3.TabIndex = 2
        '
        'PrintAdresse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(790, 1120)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintAdresse"
        Me.Text = "Print"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcAdresse3 As IntraSell_Net_Serialprint.ucAdresse
    Friend WithEvents UcAdresse2 As IntraSell_Net_Serialprint.ucAdresse
    Friend WithEvents UcAdresse1 As IntraSell_Net_Serialprint.ucAdresse
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
