<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormQuaderno
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormQuaderno))
        Me.PanelImmagine = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelFoglio = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonAllineaCentro = New System.Windows.Forms.Button()
        Me.ButtonAllineaSinistra = New System.Windows.Forms.Button()
        Me.ButtonColoreCaratteri = New System.Windows.Forms.Button()
        Me.ButtonColoreSpazioScrittura = New System.Windows.Forms.Button()
        Me.CheckBoxSelezionaArea = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrackBarDimensioneFont = New System.Windows.Forms.TrackBar()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaConNomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelImmagine.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBarDimensioneFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelImmagine
        '
        Me.PanelImmagine.BackColor = System.Drawing.Color.White
        Me.PanelImmagine.Controls.Add(Me.TableLayoutPanel2)
        Me.PanelImmagine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelImmagine.Location = New System.Drawing.Point(23, 23)
        Me.PanelImmagine.Name = "PanelImmagine"
        Me.PanelImmagine.Size = New System.Drawing.Size(776, 633)
        Me.PanelImmagine.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PanelFoglio, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(776, 633)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'PanelFoglio
        '
        Me.PanelFoglio.BackColor = System.Drawing.Color.Transparent
        Me.PanelFoglio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFoglio.Location = New System.Drawing.Point(33, 33)
        Me.PanelFoglio.Name = "PanelFoglio"
        Me.PanelFoglio.Size = New System.Drawing.Size(710, 567)
        Me.PanelFoglio.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelImmagine, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 3, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1002, 679)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonAllineaCentro)
        Me.Panel1.Controls.Add(Me.ButtonAllineaSinistra)
        Me.Panel1.Controls.Add(Me.ButtonColoreCaratteri)
        Me.Panel1.Controls.Add(Me.ButtonColoreSpazioScrittura)
        Me.Panel1.Controls.Add(Me.CheckBoxSelezionaArea)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TrackBarDimensioneFont)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel1.Location = New System.Drawing.Point(825, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(174, 633)
        Me.Panel1.TabIndex = 1
        '
        'ButtonAllineaCentro
        '
        Me.ButtonAllineaCentro.BackColor = System.Drawing.Color.FloralWhite
        Me.ButtonAllineaCentro.BackgroundImage = CType(resources.GetObject("ButtonAllineaCentro.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAllineaCentro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAllineaCentro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ButtonAllineaCentro.FlatAppearance.BorderSize = 2
        Me.ButtonAllineaCentro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ButtonAllineaCentro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ButtonAllineaCentro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAllineaCentro.Location = New System.Drawing.Point(48, 435)
        Me.ButtonAllineaCentro.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAllineaCentro.Name = "ButtonAllineaCentro"
        Me.ButtonAllineaCentro.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonAllineaCentro.Size = New System.Drawing.Size(80, 70)
        Me.ButtonAllineaCentro.TabIndex = 23
        Me.ButtonAllineaCentro.UseVisualStyleBackColor = False
        '
        'ButtonAllineaSinistra
        '
        Me.ButtonAllineaSinistra.BackColor = System.Drawing.Color.FloralWhite
        Me.ButtonAllineaSinistra.BackgroundImage = CType(resources.GetObject("ButtonAllineaSinistra.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAllineaSinistra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAllineaSinistra.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ButtonAllineaSinistra.FlatAppearance.BorderSize = 2
        Me.ButtonAllineaSinistra.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ButtonAllineaSinistra.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ButtonAllineaSinistra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAllineaSinistra.Location = New System.Drawing.Point(48, 355)
        Me.ButtonAllineaSinistra.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAllineaSinistra.Name = "ButtonAllineaSinistra"
        Me.ButtonAllineaSinistra.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonAllineaSinistra.Size = New System.Drawing.Size(80, 70)
        Me.ButtonAllineaSinistra.TabIndex = 22
        Me.ButtonAllineaSinistra.UseVisualStyleBackColor = False
        '
        'ButtonColoreCaratteri
        '
        Me.ButtonColoreCaratteri.BackColor = System.Drawing.Color.FloralWhite
        Me.ButtonColoreCaratteri.BackgroundImage = CType(resources.GetObject("ButtonColoreCaratteri.BackgroundImage"), System.Drawing.Image)
        Me.ButtonColoreCaratteri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonColoreCaratteri.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ButtonColoreCaratteri.FlatAppearance.BorderSize = 2
        Me.ButtonColoreCaratteri.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ButtonColoreCaratteri.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ButtonColoreCaratteri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColoreCaratteri.Location = New System.Drawing.Point(48, 275)
        Me.ButtonColoreCaratteri.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonColoreCaratteri.Name = "ButtonColoreCaratteri"
        Me.ButtonColoreCaratteri.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonColoreCaratteri.Size = New System.Drawing.Size(80, 70)
        Me.ButtonColoreCaratteri.TabIndex = 21
        Me.ButtonColoreCaratteri.UseVisualStyleBackColor = False
        '
        'ButtonColoreSpazioScrittura
        '
        Me.ButtonColoreSpazioScrittura.FlatAppearance.BorderColor = System.Drawing.Color.MidnightBlue
        Me.ButtonColoreSpazioScrittura.FlatAppearance.BorderSize = 2
        Me.ButtonColoreSpazioScrittura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColoreSpazioScrittura.Location = New System.Drawing.Point(48, 163)
        Me.ButtonColoreSpazioScrittura.Name = "ButtonColoreSpazioScrittura"
        Me.ButtonColoreSpazioScrittura.Size = New System.Drawing.Size(80, 70)
        Me.ButtonColoreSpazioScrittura.TabIndex = 3
        Me.ButtonColoreSpazioScrittura.Text = "Colore riga"
        Me.ButtonColoreSpazioScrittura.UseVisualStyleBackColor = True
        '
        'CheckBoxSelezionaArea
        '
        Me.CheckBoxSelezionaArea.AutoSize = True
        Me.CheckBoxSelezionaArea.Location = New System.Drawing.Point(29, 119)
        Me.CheckBoxSelezionaArea.Name = "CheckBoxSelezionaArea"
        Me.CheckBoxSelezionaArea.Size = New System.Drawing.Size(99, 38)
        Me.CheckBoxSelezionaArea.TabIndex = 2
        Me.CheckBoxSelezionaArea.Text = "Evidenzia" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga"
        Me.CheckBoxSelezionaArea.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Dimensione font"
        '
        'TrackBarDimensioneFont
        '
        Me.TrackBarDimensioneFont.Location = New System.Drawing.Point(19, 24)
        Me.TrackBarDimensioneFont.Maximum = 5
        Me.TrackBarDimensioneFont.Minimum = 1
        Me.TrackBarDimensioneFont.Name = "TrackBarDimensioneFont"
        Me.TrackBarDimensioneFont.Size = New System.Drawing.Size(140, 69)
        Me.TrackBarDimensioneFont.TabIndex = 0
        Me.TrackBarDimensioneFont.Value = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1002, 33)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripMenuItem, Me.ToolStripSeparator1, Me.ApriToolStripMenuItem, Me.SalvaToolStripMenuItem, Me.SalvaConNomeToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(54, 29)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NuovoToolStripMenuItem
        '
        Me.NuovoToolStripMenuItem.Name = "NuovoToolStripMenuItem"
        Me.NuovoToolStripMenuItem.Size = New System.Drawing.Size(240, 34)
        Me.NuovoToolStripMenuItem.Text = "Nuovo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(237, 6)
        '
        'ApriToolStripMenuItem
        '
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        Me.ApriToolStripMenuItem.Size = New System.Drawing.Size(240, 34)
        Me.ApriToolStripMenuItem.Text = "Apri"
        '
        'SalvaToolStripMenuItem
        '
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        Me.SalvaToolStripMenuItem.Size = New System.Drawing.Size(240, 34)
        Me.SalvaToolStripMenuItem.Text = "Salva"
        '
        'SalvaConNomeToolStripMenuItem
        '
        Me.SalvaConNomeToolStripMenuItem.Name = "SalvaConNomeToolStripMenuItem"
        Me.SalvaConNomeToolStripMenuItem.Size = New System.Drawing.Size(240, 34)
        Me.SalvaConNomeToolStripMenuItem.Text = "Salva con nome"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(128, 29)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(161, 34)
        Me.AboutToolStripMenuItem.Text = "about"
        '
        'FormQuaderno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1002, 712)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormQuaderno"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quaderno a quadretti"
        Me.PanelImmagine.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TrackBarDimensioneFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelImmagine As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents PanelFoglio As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TrackBarDimensioneFont As TrackBar
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonColoreSpazioScrittura As Button
    Friend WithEvents CheckBoxSelezionaArea As CheckBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NuovoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ApriToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalvaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalvaConNomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ButtonAllineaCentro As Button
    Friend WithEvents ButtonAllineaSinistra As Button
    Friend WithEvents ButtonColoreCaratteri As Button

End Class
