<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStart
    Inherits BrameVik.AbstractForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStart))
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.TabControlPlugins = New System.Windows.Forms.TabControl()
        Me.TabPageLieferservice = New System.Windows.Forms.TabPage()
        Me.UcLieferservice1 = New TConnectSync.ucLieferservice()
        Me.TabPageLieferservicePOSAPI = New System.Windows.Forms.TabPage()
        Me.UcLieferservice_POSAPI1 = New TConnectSync.ucLieferservice_POSAPI()
        Me.TabPageMjam = New System.Windows.Forms.TabPage()
        Me.UcMjam1 = New TConnectSync.ucMjam()
        Me.TabPageAppSmart = New System.Windows.Forms.TabPage()
        Me.UcAppSmart1 = New TConnectSync.ucAppSmart()
        Me.TabPageHungryLama = New System.Windows.Forms.TabPage()
        Me.UcHungryLama1 = New TConnectSync.ucHungryLama()
        Me.TabPageES = New System.Windows.Forms.TabPage()
        Me.UcEssenservice1 = New TConnectSync.ucEssenservice()
        Me.TabPageVIP = New System.Windows.Forms.TabPage()
        Me.UcVIP1 = New TConnectSync.ucVIP()
        Me.TabPageMaged = New System.Windows.Forms.TabPage()
        Me.UcMaged1 = New TConnectSync.ucMaged()
        Me.TabPageSettings = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBoxIntraSell = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonZweiteMjamInstanz = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonBeenden = New System.Windows.Forms.Button()
        Me.TimerRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.LabelLastUIUpdate = New System.Windows.Forms.Label()
        Me.TimerFileImport = New System.Windows.Forms.Timer(Me.components)
        Me.TabControlPlugins.SuspendLayout()
        Me.TabPageLieferservice.SuspendLayout()
        Me.TabPageLieferservicePOSAPI.SuspendLayout()
        Me.TabPageMjam.SuspendLayout()
        Me.TabPageAppSmart.SuspendLayout()
        Me.TabPageHungryLama.SuspendLayout()
        Me.TabPageES.SuspendLayout()
        Me.TabPageVIP.SuspendLayout()
        Me.TabPageMaged.SuspendLayout()
        Me.TabPageSettings.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(1191, 659)
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Location = New System.Drawing.Point(3, 3)
        Me.txtLog.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(1250, 648)
        Me.txtLog.TabIndex = 9
        '
        'TabControlPlugins
        '
        Me.TabControlPlugins.Controls.Add(Me.TabPageLieferservice)
        Me.TabControlPlugins.Controls.Add(Me.TabPageLieferservicePOSAPI)
        Me.TabControlPlugins.Controls.Add(Me.TabPageMjam)
        Me.TabControlPlugins.Controls.Add(Me.TabPageAppSmart)
        Me.TabControlPlugins.Controls.Add(Me.TabPageHungryLama)
        Me.TabControlPlugins.Controls.Add(Me.TabPageES)
        Me.TabControlPlugins.Controls.Add(Me.TabPageVIP)
        Me.TabControlPlugins.Controls.Add(Me.TabPageMaged)
        Me.TabControlPlugins.Controls.Add(Me.TabPageSettings)
        Me.TabControlPlugins.Controls.Add(Me.TabPage1)
        Me.TabControlPlugins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPlugins.ImageList = Me.ImageList1
        Me.TabControlPlugins.ItemSize = New System.Drawing.Size(200, 60)
        Me.TabControlPlugins.Location = New System.Drawing.Point(0, 39)
        Me.TabControlPlugins.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabControlPlugins.Name = "TabControlPlugins"
        Me.TabControlPlugins.SelectedIndex = 0
        Me.TabControlPlugins.Size = New System.Drawing.Size(1264, 722)
        Me.TabControlPlugins.TabIndex = 3
        '
        'TabPageLieferservice
        '
        Me.TabPageLieferservice.Controls.Add(Me.UcLieferservice1)
        Me.TabPageLieferservice.ImageIndex = 0
        Me.TabPageLieferservice.Location = New System.Drawing.Point(4, 64)
        Me.TabPageLieferservice.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageLieferservice.Name = "TabPageLieferservice"
        Me.TabPageLieferservice.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageLieferservice.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageLieferservice.TabIndex = 1
        Me.TabPageLieferservice.UseVisualStyleBackColor = True
        '
        'UcLieferservice1
        '
        Me.UcLieferservice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcLieferservice1.Location = New System.Drawing.Point(4, 5)
        Me.UcLieferservice1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcLieferservice1.Name = "UcLieferservice1"
        Me.UcLieferservice1.Size = New System.Drawing.Size(992, 644)
        Me.UcLieferservice1.TabIndex = 0
        '
        'TabPageLieferservicePOSAPI
        '
        Me.TabPageLieferservicePOSAPI.Controls.Add(Me.UcLieferservice_POSAPI1)
        Me.TabPageLieferservicePOSAPI.ImageIndex = 0
        Me.TabPageLieferservicePOSAPI.Location = New System.Drawing.Point(4, 64)
        Me.TabPageLieferservicePOSAPI.Name = "TabPageLieferservicePOSAPI"
        Me.TabPageLieferservicePOSAPI.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLieferservicePOSAPI.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageLieferservicePOSAPI.TabIndex = 8
        Me.TabPageLieferservicePOSAPI.ToolTipText = "Lieferservice POSAPI"
        Me.TabPageLieferservicePOSAPI.UseVisualStyleBackColor = True
        '
        'UcLieferservice_POSAPI1
        '
        Me.UcLieferservice_POSAPI1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcLieferservice_POSAPI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcLieferservice_POSAPI1.Location = New System.Drawing.Point(3, 3)
        Me.UcLieferservice_POSAPI1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcLieferservice_POSAPI1.Name = "UcLieferservice_POSAPI1"
        Me.UcLieferservice_POSAPI1.Size = New System.Drawing.Size(1250, 648)
        Me.UcLieferservice_POSAPI1.TabIndex = 0
        '
        'TabPageMjam
        '
        Me.TabPageMjam.Controls.Add(Me.UcMjam1)
        Me.TabPageMjam.ImageIndex = 1
        Me.TabPageMjam.Location = New System.Drawing.Point(4, 64)
        Me.TabPageMjam.Name = "TabPageMjam"
        Me.TabPageMjam.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMjam.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageMjam.TabIndex = 3
        Me.TabPageMjam.UseVisualStyleBackColor = True
        '
        'UcMjam1
        '
        Me.UcMjam1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcMjam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcMjam1.InstanzNr = Nothing
        Me.UcMjam1.Location = New System.Drawing.Point(3, 3)
        Me.UcMjam1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcMjam1.Name = "UcMjam1"
        Me.UcMjam1.Size = New System.Drawing.Size(1250, 648)
        Me.UcMjam1.TabIndex = 0
        '
        'TabPageAppSmart
        '
        Me.TabPageAppSmart.Controls.Add(Me.UcAppSmart1)
        Me.TabPageAppSmart.ImageIndex = 7
        Me.TabPageAppSmart.Location = New System.Drawing.Point(4, 64)
        Me.TabPageAppSmart.Name = "TabPageAppSmart"
        Me.TabPageAppSmart.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAppSmart.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageAppSmart.TabIndex = 9
        Me.TabPageAppSmart.UseVisualStyleBackColor = True
        '
        'UcAppSmart1
        '
        Me.UcAppSmart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcAppSmart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAppSmart1.Location = New System.Drawing.Point(3, 3)
        Me.UcAppSmart1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcAppSmart1.Name = "UcAppSmart1"
        Me.UcAppSmart1.Size = New System.Drawing.Size(1250, 648)
        Me.UcAppSmart1.TabIndex = 0
        '
        'TabPageHungryLama
        '
        Me.TabPageHungryLama.Controls.Add(Me.UcHungryLama1)
        Me.TabPageHungryLama.ImageKey = "hungry lama 1.png"
        Me.TabPageHungryLama.Location = New System.Drawing.Point(4, 64)
        Me.TabPageHungryLama.Name = "TabPageHungryLama"
        Me.TabPageHungryLama.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHungryLama.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageHungryLama.TabIndex = 10
        Me.TabPageHungryLama.UseVisualStyleBackColor = True
        '
        'UcHungryLama1
        '
        Me.UcHungryLama1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcHungryLama1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcHungryLama1.Location = New System.Drawing.Point(3, 3)
        Me.UcHungryLama1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcHungryLama1.Name = "UcHungryLama1"
        Me.UcHungryLama1.Size = New System.Drawing.Size(1250, 648)
        Me.UcHungryLama1.TabIndex = 0
        '
        'TabPageES
        '
        Me.TabPageES.Controls.Add(Me.UcEssenservice1)
        Me.TabPageES.ImageIndex = 3
        Me.TabPageES.Location = New System.Drawing.Point(4, 64)
        Me.TabPageES.Name = "TabPageES"
        Me.TabPageES.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageES.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageES.TabIndex = 5
        Me.TabPageES.UseVisualStyleBackColor = True
        '
        'UcEssenservice1
        '
        Me.UcEssenservice1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcEssenservice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcEssenservice1.Location = New System.Drawing.Point(3, 3)
        Me.UcEssenservice1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcEssenservice1.Name = "UcEssenservice1"
        Me.UcEssenservice1.Size = New System.Drawing.Size(1250, 648)
        Me.UcEssenservice1.TabIndex = 0
        '
        'TabPageVIP
        '
        Me.TabPageVIP.Controls.Add(Me.UcVIP1)
        Me.TabPageVIP.ImageIndex = 6
        Me.TabPageVIP.Location = New System.Drawing.Point(4, 64)
        Me.TabPageVIP.Name = "TabPageVIP"
        Me.TabPageVIP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageVIP.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageVIP.TabIndex = 6
        Me.TabPageVIP.UseVisualStyleBackColor = True
        '
        'UcVIP1
        '
        Me.UcVIP1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcVIP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcVIP1.Location = New System.Drawing.Point(3, 3)
        Me.UcVIP1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcVIP1.Name = "UcVIP1"
        Me.UcVIP1.Size = New System.Drawing.Size(1250, 648)
        Me.UcVIP1.TabIndex = 0
        '
        'TabPageMaged
        '
        Me.TabPageMaged.Controls.Add(Me.UcMaged1)
        Me.TabPageMaged.ImageIndex = 5
        Me.TabPageMaged.Location = New System.Drawing.Point(4, 64)
        Me.TabPageMaged.Name = "TabPageMaged"
        Me.TabPageMaged.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMaged.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageMaged.TabIndex = 7
        Me.TabPageMaged.UseVisualStyleBackColor = True
        '
        'UcMaged1
        '
        Me.UcMaged1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcMaged1.Enabled = False
        Me.UcMaged1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcMaged1.Location = New System.Drawing.Point(3, 3)
        Me.UcMaged1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcMaged1.Name = "UcMaged1"
        Me.UcMaged1.Size = New System.Drawing.Size(1250, 648)
        Me.UcMaged1.TabIndex = 0
        '
        'TabPageSettings
        '
        Me.TabPageSettings.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPageSettings.Location = New System.Drawing.Point(4, 64)
        Me.TabPageSettings.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageSettings.Name = "TabPageSettings"
        Me.TabPageSettings.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageSettings.Size = New System.Drawing.Size(1256, 654)
        Me.TabPageSettings.TabIndex = 2
        Me.TabPageSettings.Text = "Settings"
        Me.TabPageSettings.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxIntraSell, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonZweiteMjamInstanz, 1, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(997, 280)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(203, 115)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(392, 50)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "PopUp konfigurieren"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBoxIntraSell
        '
        Me.TextBoxIntraSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxIntraSell.Location = New System.Drawing.Point(204, 5)
        Me.TextBoxIntraSell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxIntraSell.Name = "TextBoxIntraSell"
        Me.TextBoxIntraSell.Size = New System.Drawing.Size(390, 26)
        Me.TextBoxIntraSell.TabIndex = 3
        Me.TextBoxIntraSell.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(4, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 56)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "IntraSell Server: "
        Me.Label2.Visible = False
        '
        'ButtonZweiteMjamInstanz
        '
        Me.ButtonZweiteMjamInstanz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonZweiteMjamInstanz.Location = New System.Drawing.Point(203, 171)
        Me.ButtonZweiteMjamInstanz.Name = "ButtonZweiteMjamInstanz"
        Me.ButtonZweiteMjamInstanz.Size = New System.Drawing.Size(392, 50)
        Me.ButtonZweiteMjamInstanz.TabIndex = 6
        Me.ButtonZweiteMjamInstanz.Text = "Zweite Mjam Instanz aktivieren"
        Me.ButtonZweiteMjamInstanz.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtLog)
        Me.TabPage1.Location = New System.Drawing.Point(4, 64)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1256, 654)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Log"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Lieferservice.png")
        Me.ImageList1.Images.SetKeyName(1, "mjam_logo.png")
        Me.ImageList1.Images.SetKeyName(2, "logo.png")
        Me.ImageList1.Images.SetKeyName(3, "essenservice-logo-min.png")
        Me.ImageList1.Images.SetKeyName(4, "VIP.png")
        Me.ImageList1.Images.SetKeyName(5, "Maged.png")
        Me.ImageList1.Images.SetKeyName(6, "logo.png")
        Me.ImageList1.Images.SetKeyName(7, "app-smart.png")
        Me.ImageList1.Images.SetKeyName(8, "hungry lama 1.png")
        '
        'ButtonBeenden
        '
        Me.ButtonBeenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBeenden.ForeColor = System.Drawing.Color.Red
        Me.ButtonBeenden.Location = New System.Drawing.Point(970, 692)
        Me.ButtonBeenden.Name = "ButtonBeenden"
        Me.ButtonBeenden.Size = New System.Drawing.Size(215, 63)
        Me.ButtonBeenden.TabIndex = 1
        Me.ButtonBeenden.Text = "Alle Schnittstellen beenden"
        Me.ButtonBeenden.UseVisualStyleBackColor = True
        '
        'TimerRefresh
        '
        Me.TimerRefresh.Enabled = True
        Me.TimerRefresh.Interval = 5000
        '
        'LabelLastUIUpdate
        '
        Me.LabelLastUIUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelLastUIUpdate.Location = New System.Drawing.Point(975, 5)
        Me.LabelLastUIUpdate.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelLastUIUpdate.Name = "LabelLastUIUpdate"
        Me.LabelLastUIUpdate.Size = New System.Drawing.Size(285, 20)
        Me.LabelLastUIUpdate.TabIndex = 30
        Me.LabelLastUIUpdate.Text = "UI Update um ..."
        Me.LabelLastUIUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimerFileImport
        '
        Me.TimerFileImport.Enabled = True
        Me.TimerFileImport.Interval = 3000
        '
        'FormStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonBeenden)
        Me.Controls.Add(Me.LabelLastUIUpdate)
        Me.Controls.Add(Me.TabControlPlugins)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormStart"
        Me.Text = "IntraSell.net Schnittstellen für TConnect, Mjam. Vers. 6.07.2021"
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.Controls.SetChildIndex(Me.TabControlPlugins, 0)
        Me.Controls.SetChildIndex(Me.LabelLastUIUpdate, 0)
        Me.Controls.SetChildIndex(Me.ButtonBeenden, 0)
        Me.TabControlPlugins.ResumeLayout(False)
        Me.TabPageLieferservice.ResumeLayout(False)
        Me.TabPageLieferservicePOSAPI.ResumeLayout(False)
        Me.TabPageMjam.ResumeLayout(False)
        Me.TabPageAppSmart.ResumeLayout(False)
        Me.TabPageHungryLama.ResumeLayout(False)
        Me.TabPageES.ResumeLayout(False)
        Me.TabPageVIP.ResumeLayout(False)
        Me.TabPageMaged.ResumeLayout(False)
        Me.TabPageSettings.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents TabControlPlugins As System.Windows.Forms.TabControl
    Friend WithEvents TabPageLieferservice As TabPage
    Friend WithEvents TabPageSettings As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxIntraSell As TextBox
    Friend WithEvents TimerRefresh As Timer
    Friend WithEvents LabelLastUIUpdate As Label
    Friend WithEvents TabPageMjam As TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ButtonBeenden As Button
    Friend WithEvents TabPageES As TabPage
    Friend WithEvents UcEssenservice1 As ucEssenservice
    Friend WithEvents TabPageVIP As TabPage
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ButtonZweiteMjamInstanz As Button
    Friend WithEvents TabPageMaged As TabPage
    Friend WithEvents UcMaged1 As ucMaged
    Friend WithEvents TabPageLieferservicePOSAPI As TabPage
    Public WithEvents UcMjam1 As ucMjam
    Public WithEvents UcLieferservice1 As ucLieferservice
    Public WithEvents UcLieferservice_POSAPI1 As ucLieferservice_POSAPI
    Public WithEvents UcVIP1 As ucVIP
    Friend WithEvents TimerFileImport As Timer
    Friend WithEvents TabPageAppSmart As TabPage
    Public WithEvents UcAppSmart1 As ucAppSmart
    Friend WithEvents TabPageHungryLama As TabPage
    Friend WithEvents UcHungryLama1 As ucHungryLama
End Class
