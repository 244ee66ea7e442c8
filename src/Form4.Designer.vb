<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.KorjauksetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnausotsikonKorjaus = New System.Windows.Forms.ToolStripMenuItem()
        Me.PelaajatietojenKorjausToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParienMääräminenUudestaanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViimeisenKierroksenParienMitätöintiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LisataanKilpailuunUusiKierrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LopputuloksetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VertailulistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KilpailunLopputuloksetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiedostojenVarmuuskopioinnitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VientiMuistitikulleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HakuMuistitikultaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KorjauksetToolStripMenuItem, Me.LopputuloksetToolStripMenuItem, Me.TiedostojenVarmuuskopioinnitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(592, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'KorjauksetToolStripMenuItem
        '
        Me.KorjauksetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TurnausotsikonKorjaus, Me.PelaajatietojenKorjausToolStripMenuItem, Me.AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem, Me.ParienMääräminenUudestaanToolStripMenuItem, Me.ViimeisenKierroksenParienMitätöintiToolStripMenuItem, Me.LisataanKilpailuunUusiKierrosToolStripMenuItem})
        Me.KorjauksetToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KorjauksetToolStripMenuItem.Name = "KorjauksetToolStripMenuItem"
        Me.KorjauksetToolStripMenuItem.Size = New System.Drawing.Size(88, 21)
        Me.KorjauksetToolStripMenuItem.Text = "Korjaukset..."
        '
        'TurnausotsikonKorjaus
        '
        Me.TurnausotsikonKorjaus.Name = "TurnausotsikonKorjaus"
        Me.TurnausotsikonKorjaus.Size = New System.Drawing.Size(310, 22)
        Me.TurnausotsikonKorjaus.Text = "Turnausotsikon korjaus"
        '
        'PelaajatietojenKorjausToolStripMenuItem
        '
        Me.PelaajatietojenKorjausToolStripMenuItem.Name = "PelaajatietojenKorjausToolStripMenuItem"
        Me.PelaajatietojenKorjausToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.PelaajatietojenKorjausToolStripMenuItem.Text = "Pelaajatietojen korjaus..."
        '
        'AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem
        '
        Me.AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.Name = "AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem"
        Me.AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.Text = "Aikaisemman kierroksen tietojen korjaus..."
        '
        'ParienMääräminenUudestaanToolStripMenuItem
        '
        Me.ParienMääräminenUudestaanToolStripMenuItem.Name = "ParienMääräminenUudestaanToolStripMenuItem"
        Me.ParienMääräminenUudestaanToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.ParienMääräminenUudestaanToolStripMenuItem.Text = "Parien määräminen uudestaan"
        '
        'ViimeisenKierroksenParienMitätöintiToolStripMenuItem
        '
        Me.ViimeisenKierroksenParienMitätöintiToolStripMenuItem.Name = "ViimeisenKierroksenParienMitätöintiToolStripMenuItem"
        Me.ViimeisenKierroksenParienMitätöintiToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.ViimeisenKierroksenParienMitätöintiToolStripMenuItem.Text = "Viimeisen kierroksen parien mitätöinti"
        '
        'LisataanKilpailuunUusiKierrosToolStripMenuItem
        '
        Me.LisataanKilpailuunUusiKierrosToolStripMenuItem.Name = "LisataanKilpailuunUusiKierrosToolStripMenuItem"
        Me.LisataanKilpailuunUusiKierrosToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.LisataanKilpailuunUusiKierrosToolStripMenuItem.Text = "Lisätään kilpailuun uusi kierros"
        '
        'LopputuloksetToolStripMenuItem
        '
        Me.LopputuloksetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VertailulistaToolStripMenuItem, Me.KilpailunLopputuloksetToolStripMenuItem})
        Me.LopputuloksetToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LopputuloksetToolStripMenuItem.Name = "LopputuloksetToolStripMenuItem"
        Me.LopputuloksetToolStripMenuItem.Size = New System.Drawing.Size(108, 21)
        Me.LopputuloksetToolStripMenuItem.Text = "Lopputulokset..."
        '
        'VertailulistaToolStripMenuItem
        '
        Me.VertailulistaToolStripMenuItem.Name = "VertailulistaToolStripMenuItem"
        Me.VertailulistaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.VertailulistaToolStripMenuItem.Text = "Vertailulista..."
        '
        'KilpailunLopputuloksetToolStripMenuItem
        '
        Me.KilpailunLopputuloksetToolStripMenuItem.Name = "KilpailunLopputuloksetToolStripMenuItem"
        Me.KilpailunLopputuloksetToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.KilpailunLopputuloksetToolStripMenuItem.Text = "Kilpailun lopputulokset"
        '
        'TiedostojenVarmuuskopioinnitToolStripMenuItem
        '
        Me.TiedostojenVarmuuskopioinnitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VientiMuistitikulleToolStripMenuItem, Me.HakuMuistitikultaToolStripMenuItem})
        Me.TiedostojenVarmuuskopioinnitToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TiedostojenVarmuuskopioinnitToolStripMenuItem.Name = "TiedostojenVarmuuskopioinnitToolStripMenuItem"
        Me.TiedostojenVarmuuskopioinnitToolStripMenuItem.Size = New System.Drawing.Size(207, 21)
        Me.TiedostojenVarmuuskopioinnitToolStripMenuItem.Text = "Tiedostojen varmuuskopioinnit..."
        '
        'VientiMuistitikulleToolStripMenuItem
        '
        Me.VientiMuistitikulleToolStripMenuItem.Name = "VientiMuistitikulleToolStripMenuItem"
        Me.VientiMuistitikulleToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.VientiMuistitikulleToolStripMenuItem.Text = "Vienti muistikulle..."
        '
        'HakuMuistitikultaToolStripMenuItem
        '
        Me.HakuMuistitikultaToolStripMenuItem.Name = "HakuMuistitikultaToolStripMenuItem"
        Me.HakuMuistitikultaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.HakuMuistitikultaToolStripMenuItem.Text = "Haku muistitikulta..."
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(474, 238)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Palaa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(123, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 316)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Form4"
        Me.Text = "MUUT TOIMET JA LOPPUTULOKSET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents KorjauksetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PelaajatietojenKorjausToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LopputuloksetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TiedostojenVarmuuskopioinnitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VientiMuistitikulleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HakuMuistitikultaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button1 As Button
    Friend WithEvents VertailulistaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KilpailunLopputuloksetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ParienMääräminenUudestaanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents TurnausotsikonKorjaus As ToolStripMenuItem
    Friend WithEvents ViimeisenKierroksenParienMitätöintiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LisataanKilpailuunUusiKierrosToolStripMenuItem As ToolStripMenuItem
End Class
