<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PelaajamuutoksetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeskeyttaneetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HuilaavatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TakaisinMukaanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UusiPelaajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeuraavanKierroksenParitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TulostenKirjausToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TilannetaulukkoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PelaajamuutoksetToolStripMenuItem, Me.SeuraavanKierroksenParitToolStripMenuItem, Me.TulostenKirjausToolStripMenuItem, Me.TilannetaulukkoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(592, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PelaajamuutoksetToolStripMenuItem
        '
        Me.PelaajamuutoksetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KeskeyttaneetToolStripMenuItem, Me.HuilaavatToolStripMenuItem, Me.TakaisinMukaanToolStripMenuItem, Me.UusiPelaajaToolStripMenuItem})
        Me.PelaajamuutoksetToolStripMenuItem.Name = "PelaajamuutoksetToolStripMenuItem"
        Me.PelaajamuutoksetToolStripMenuItem.Size = New System.Drawing.Size(128, 21)
        Me.PelaajamuutoksetToolStripMenuItem.Text = "Pelaajamuutokset..."
        '
        'KeskeyttaneetToolStripMenuItem
        '
        Me.KeskeyttaneetToolStripMenuItem.Name = "KeskeyttaneetToolStripMenuItem"
        Me.KeskeyttaneetToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.KeskeyttaneetToolStripMenuItem.Text = "Keskeyttäneet"
        '
        'HuilaavatToolStripMenuItem
        '
        Me.HuilaavatToolStripMenuItem.Name = "HuilaavatToolStripMenuItem"
        Me.HuilaavatToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.HuilaavatToolStripMenuItem.Text = "Huilaavat"
        '
        'TakaisinMukaanToolStripMenuItem
        '
        Me.TakaisinMukaanToolStripMenuItem.Name = "TakaisinMukaanToolStripMenuItem"
        Me.TakaisinMukaanToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TakaisinMukaanToolStripMenuItem.Text = "Takaisin mukaan"
        '
        'UusiPelaajaToolStripMenuItem
        '
        Me.UusiPelaajaToolStripMenuItem.Name = "UusiPelaajaToolStripMenuItem"
        Me.UusiPelaajaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.UusiPelaajaToolStripMenuItem.Text = "Uusi pelaaja"
        '
        'SeuraavanKierroksenParitToolStripMenuItem
        '
        Me.SeuraavanKierroksenParitToolStripMenuItem.Name = "SeuraavanKierroksenParitToolStripMenuItem"
        Me.SeuraavanKierroksenParitToolStripMenuItem.Size = New System.Drawing.Size(170, 21)
        Me.SeuraavanKierroksenParitToolStripMenuItem.Text = "Seuraavan kierroksen parit"
        '
        'TulostenKirjausToolStripMenuItem
        '
        Me.TulostenKirjausToolStripMenuItem.Name = "TulostenKirjausToolStripMenuItem"
        Me.TulostenKirjausToolStripMenuItem.Size = New System.Drawing.Size(104, 21)
        Me.TulostenKirjausToolStripMenuItem.Text = "Tulosten kirjaus"
        '
        'TilannetaulukkoToolStripMenuItem
        '
        Me.TilannetaulukkoToolStripMenuItem.Name = "TilannetaulukkoToolStripMenuItem"
        Me.TilannetaulukkoToolStripMenuItem.Size = New System.Drawing.Size(106, 21)
        Me.TilannetaulukkoToolStripMenuItem.Text = "Tilannetaulukko"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(123, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(474, 238)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Palaa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 316)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form3"
        Me.Text = "KIERROSKOHTAISET TOIMENPITEET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents PelaajamuutoksetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KeskeyttaneetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HuilaavatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TakaisinMukaanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UusiPelaajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SeuraavanKierroksenParitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TulostenKirjausToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TilannetaulukkoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
End Class
