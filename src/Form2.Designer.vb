<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PerustiedotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IlmoittautuminenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PelaajatiedotKopioidaanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelolistaltaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KysellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PelaajatietojenSelausToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Selopaivitys = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnauksenUusiAloitusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiedostojenLuontiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametritToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RyhmäkootToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(537, 352)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 27)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Palaa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PerustiedotToolStripMenuItem, Me.IlmoittautuminenToolStripMenuItem, Me.TiedostojenLuontiToolStripMenuItem, Me.ParametritToolStripMenuItem, Me.RyhmäkootToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(691, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PerustiedotToolStripMenuItem
        '
        Me.PerustiedotToolStripMenuItem.Name = "PerustiedotToolStripMenuItem"
        Me.PerustiedotToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.PerustiedotToolStripMenuItem.Text = "Perustiedot..."
        '
        'IlmoittautuminenToolStripMenuItem
        '
        Me.IlmoittautuminenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PelaajatiedotKopioidaanToolStripMenuItem, Me.SelolistaltaToolStripMenuItem, Me.KysellenToolStripMenuItem, Me.PelaajatietojenSelausToolStripMenuItem, Me.Selopaivitys, Me.TurnauksenUusiAloitusToolStripMenuItem})
        Me.IlmoittautuminenToolStripMenuItem.Name = "IlmoittautuminenToolStripMenuItem"
        Me.IlmoittautuminenToolStripMenuItem.Size = New System.Drawing.Size(126, 20)
        Me.IlmoittautuminenToolStripMenuItem.Text = "Ilmoittautuminen..."
        '
        'PelaajatiedotKopioidaanToolStripMenuItem
        '
        Me.PelaajatiedotKopioidaanToolStripMenuItem.Name = "PelaajatiedotKopioidaanToolStripMenuItem"
        Me.PelaajatiedotKopioidaanToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.PelaajatiedotKopioidaanToolStripMenuItem.Text = "Pelaajatiedot kopioidaan..."
        '
        'SelolistaltaToolStripMenuItem
        '
        Me.SelolistaltaToolStripMenuItem.Name = "SelolistaltaToolStripMenuItem"
        Me.SelolistaltaToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SelolistaltaToolStripMenuItem.Text = "Selolistalta..."
        '
        'KysellenToolStripMenuItem
        '
        Me.KysellenToolStripMenuItem.Name = "KysellenToolStripMenuItem"
        Me.KysellenToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.KysellenToolStripMenuItem.Text = "Kysellen..."
        '
        'PelaajatietojenSelausToolStripMenuItem
        '
        Me.PelaajatietojenSelausToolStripMenuItem.Name = "PelaajatietojenSelausToolStripMenuItem"
        Me.PelaajatietojenSelausToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.PelaajatietojenSelausToolStripMenuItem.Text = "Pelaajatietojen selaus..."
        '
        'Selopaivitys
        '
        Me.Selopaivitys.Name = "Selopaivitys"
        Me.Selopaivitys.Size = New System.Drawing.Size(218, 22)
        Me.Selopaivitys.Text = "Uusien Selojen päivitys"
        '
        'TurnauksenUusiAloitusToolStripMenuItem
        '
        Me.TurnauksenUusiAloitusToolStripMenuItem.Name = "TurnauksenUusiAloitusToolStripMenuItem"
        Me.TurnauksenUusiAloitusToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TurnauksenUusiAloitusToolStripMenuItem.Text = "Turnauksen uusi aloitus"
        '
        'TiedostojenLuontiToolStripMenuItem
        '
        Me.TiedostojenLuontiToolStripMenuItem.Name = "TiedostojenLuontiToolStripMenuItem"
        Me.TiedostojenLuontiToolStripMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.TiedostojenLuontiToolStripMenuItem.Text = "Tiedostojen luonti"
        '
        'ParametritToolStripMenuItem
        '
        Me.ParametritToolStripMenuItem.Name = "ParametritToolStripMenuItem"
        Me.ParametritToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.ParametritToolStripMenuItem.Text = "Parametrit..."
        '
        'RyhmäkootToolStripMenuItem
        '
        Me.RyhmäkootToolStripMenuItem.Name = "RyhmäkootToolStripMenuItem"
        Me.RyhmäkootToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.RyhmäkootToolStripMenuItem.Text = "Ryhmäkoot..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(421, 390)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(463, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Label2"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 479)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Form2"
        Me.Text = "TURNAUKSEN PERUSTOIMET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents PerustiedotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IlmoittautuminenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelolistaltaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KysellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PelaajatietojenSelausToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TiedostojenLuontiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ParametritToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents PelaajatiedotKopioidaanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RyhmäkootToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TurnauksenUusiAloitusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Selopaivitys As ToolStripMenuItem
End Class
