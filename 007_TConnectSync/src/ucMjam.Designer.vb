<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMjam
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
        Me.CheckBoxMjam = New System.Windows.Forms.CheckBox()
        Me.TextBoxFolderIn = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.LabelLastCheck = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MjamUsername = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MjamPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxTage = New System.Windows.Forms.TextBox()
        Me.LabelTage = New System.Windows.Forms.Label()
        Me.LinkLabelMjamOnline = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MjamStart1 = New TConnectSync.ucMjamStart()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbAktivRestaurantPartner = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBoxMjam
        '
        Me.CheckBoxMjam.AutoSize = True
        Me.CheckBoxMjam.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxMjam.Name = "CheckBoxMjam"
        Me.CheckBoxMjam.Size = New System.Drawing.Size(62, 24)
        Me.CheckBoxMjam.TabIndex = 33
        Me.CheckBoxMjam.Text = "Aktiv"
        Me.CheckBoxMjam.UseVisualStyleBackColor = True
        '
        'TextBoxFolderIn
        '
        Me.TextBoxFolderIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxFolderIn.Location = New System.Drawing.Point(206, 46)
        Me.TextBoxFolderIn.Name = "TextBoxFolderIn"
        Me.TextBoxFolderIn.Size = New System.Drawing.Size(403, 26)
        Me.TextBoxFolderIn.TabIndex = 26
        Me.TextBoxFolderIn.Text = "c:\mjam\in\"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(6, 46)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 34)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Verzeichnis:"
        '
        'ButtonSave
        '
        Me.ButtonSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonSave.Location = New System.Drawing.Point(206, 206)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(403, 34)
        Me.ButtonSave.TabIndex = 30
        Me.ButtonSave.Text = "Speichern"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'LabelLastCheck
        '
        Me.LabelLastCheck.AutoEllipsis = True
        Me.LabelLastCheck.AutoSize = True
        Me.LabelLastCheck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelLastCheck.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelLastCheck.Location = New System.Drawing.Point(6, 6)
        Me.LabelLastCheck.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelLastCheck.Name = "LabelLastCheck"
        Me.LabelLastCheck.Size = New System.Drawing.Size(194, 34)
        Me.LabelLastCheck.TabIndex = 44
        Me.LabelLastCheck.Text = "Letzte File Prüfung um ..."
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.mjam_logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(616, 8)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel1.SetRowSpan(Me.PictureBox1, 2)
        Me.PictureBox1.Size = New System.Drawing.Size(401, 70)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'MjamUsername
        '
        Me.MjamUsername.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MjamUsername.Location = New System.Drawing.Point(206, 86)
        Me.MjamUsername.Name = "MjamUsername"
        Me.MjamUsername.Size = New System.Drawing.Size(403, 26)
        Me.MjamUsername.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(6, 86)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 34)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Benutzername:"
        '
        'MjamPassword
        '
        Me.MjamPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MjamPassword.Location = New System.Drawing.Point(206, 126)
        Me.MjamPassword.Name = "MjamPassword"
        Me.MjamPassword.Size = New System.Drawing.Size(403, 26)
        Me.MjamPassword.TabIndex = 48
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(6, 126)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 34)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Passwort:"
        '
        'TextBoxTage
        '
        Me.TextBoxTage.Location = New System.Drawing.Point(206, 166)
        Me.TextBoxTage.Name = "TextBoxTage"
        Me.TextBoxTage.Size = New System.Drawing.Size(37, 26)
        Me.TextBoxTage.TabIndex = 50
        Me.TextBoxTage.Text = "1"
        '
        'LabelTage
        '
        Me.LabelTage.AutoSize = True
        Me.LabelTage.Location = New System.Drawing.Point(6, 166)
        Me.LabelTage.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelTage.Name = "LabelTage"
        Me.LabelTage.Size = New System.Drawing.Size(140, 20)
        Me.LabelTage.TabIndex = 51
        Me.LabelTage.Text = "Orders seit (Tage):"
        '
        'LinkLabelMjamOnline
        '
        Me.LinkLabelMjamOnline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabelMjamOnline.Location = New System.Drawing.Point(616, 83)
        Me.LinkLabelMjamOnline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabelMjamOnline.Name = "LinkLabelMjamOnline"
        Me.LinkLabelMjamOnline.Size = New System.Drawing.Size(401, 40)
        Me.LinkLabelMjamOnline.TabIndex = 52
        Me.LinkLabelMjamOnline.TabStop = True
        Me.LinkLabelMjamOnline.Text = "Mjam ONLINE (9cookies)"
        Me.LinkLabelMjamOnline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MjamStart1, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabelMjamOnline, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelLastCheck, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxTage, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonSave, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.MjamPassword, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.MjamUsername, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxFolderIn, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTage, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel1, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 600)
        Me.TableLayoutPanel1.TabIndex = 53
        '
        'MjamStart1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.MjamStart1, 3)
        Me.MjamStart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MjamStart1.InstanzNr = Nothing
        Me.MjamStart1.Location = New System.Drawing.Point(3, 243)
        Me.MjamStart1.Margin = New System.Windows.Forms.Padding(0)
        Me.MjamStart1.Name = "MjamStart1"
        Me.MjamStart1.Size = New System.Drawing.Size(1018, 354)
        Me.MjamStart1.TabIndex = 45
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel1.Location = New System.Drawing.Point(615, 123)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(403, 40)
        Me.LinkLabel1.TabIndex = 53
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Restaurant Partner (neu)"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBoxMjam)
        Me.FlowLayoutPanel1.Controls.Add(Me.cbAktivRestaurantPartner)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(206, 6)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(403, 34)
        Me.FlowLayoutPanel1.TabIndex = 55
        '
        'cbAktivRestaurantPartner
        '
        Me.cbAktivRestaurantPartner.AutoSize = True
        Me.cbAktivRestaurantPartner.Location = New System.Drawing.Point(71, 3)
        Me.cbAktivRestaurantPartner.Name = "cbAktivRestaurantPartner"
        Me.cbAktivRestaurantPartner.Size = New System.Drawing.Size(275, 24)
        Me.cbAktivRestaurantPartner.TabIndex = 54
        Me.cbAktivRestaurantPartner.Text = "Umstellung auf Restaurant Partner"
        Me.cbAktivRestaurantPartner.UseVisualStyleBackColor = True
        '
        'ucMjam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ucMjam"
        Me.Size = New System.Drawing.Size(1024, 600)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBoxMjam As CheckBox
    Friend WithEvents TextBoxFolderIn As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonSave As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LabelLastCheck As Label
    Friend WithEvents MjamStart1 As ucMjamStart
    Friend WithEvents MjamPassword As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents MjamUsername As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxTage As TextBox
    Friend WithEvents LabelTage As Label
    Friend WithEvents LinkLabelMjamOnline As LinkLabel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents cbAktivRestaurantPartner As CheckBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
End Class
