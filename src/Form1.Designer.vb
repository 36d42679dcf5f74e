<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CapturerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OuvrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeProToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CléDeLicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnregistreurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasserEnModeEnregistreurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MajAutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechercherDesMajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 52)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(798, 386)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Coral
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.EditionToolStripMenuItem, Me.EnregistreurToolStripMenuItem, Me.MajAutoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.BackColor = System.Drawing.SystemColors.Highlight
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CapturerToolStripMenuItem1, Me.ExporterToolStripMenuItem, Me.OuvrirToolStripMenuItem})
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.FichierToolStripMenuItem.Text = "fichier"
        '
        'CapturerToolStripMenuItem1
        '
        Me.CapturerToolStripMenuItem1.Name = "CapturerToolStripMenuItem1"
        Me.CapturerToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.CapturerToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.CapturerToolStripMenuItem1.Text = "capturer"
        '
        'ExporterToolStripMenuItem
        '
        Me.ExporterToolStripMenuItem.Name = "ExporterToolStripMenuItem"
        Me.ExporterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ExporterToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExporterToolStripMenuItem.Text = "exporter"
        '
        'OuvrirToolStripMenuItem
        '
        Me.OuvrirToolStripMenuItem.Name = "OuvrirToolStripMenuItem"
        Me.OuvrirToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OuvrirToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OuvrirToolStripMenuItem.Text = "ouvrir"
        '
        'EditionToolStripMenuItem
        '
        Me.EditionToolStripMenuItem.BackColor = System.Drawing.Color.CornflowerBlue
        Me.EditionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModeProToolStripMenuItem})
        Me.EditionToolStripMenuItem.Name = "EditionToolStripMenuItem"
        Me.EditionToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.EditionToolStripMenuItem.Text = "edition"
        '
        'ModeProToolStripMenuItem
        '
        Me.ModeProToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CléDeLicenseToolStripMenuItem})
        Me.ModeProToolStripMenuItem.Name = "ModeProToolStripMenuItem"
        Me.ModeProToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ModeProToolStripMenuItem.Text = "mode pro"
        '
        'CléDeLicenseToolStripMenuItem
        '
        Me.CléDeLicenseToolStripMenuItem.Name = "CléDeLicenseToolStripMenuItem"
        Me.CléDeLicenseToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CléDeLicenseToolStripMenuItem.Text = "clé de license"
        '
        'EnregistreurToolStripMenuItem
        '
        Me.EnregistreurToolStripMenuItem.BackColor = System.Drawing.Color.Cyan
        Me.EnregistreurToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasserEnModeEnregistreurToolStripMenuItem})
        Me.EnregistreurToolStripMenuItem.Name = "EnregistreurToolStripMenuItem"
        Me.EnregistreurToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.EnregistreurToolStripMenuItem.Text = "enregistreur"
        '
        'PasserEnModeEnregistreurToolStripMenuItem
        '
        Me.PasserEnModeEnregistreurToolStripMenuItem.Name = "PasserEnModeEnregistreurToolStripMenuItem"
        Me.PasserEnModeEnregistreurToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.PasserEnModeEnregistreurToolStripMenuItem.Text = "passer en mode enregistreur"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Coral
        Me.CheckBox1.Location = New System.Drawing.Point(658, 7)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "mode pro"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(729, 425)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "version 17.44"
        '
        'MajAutoToolStripMenuItem
        '
        Me.MajAutoToolStripMenuItem.BackColor = System.Drawing.Color.MediumTurquoise
        Me.MajAutoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RechercherDesMajToolStripMenuItem})
        Me.MajAutoToolStripMenuItem.Name = "MajAutoToolStripMenuItem"
        Me.MajAutoToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.MajAutoToolStripMenuItem.Text = "maj auto"
        '
        'RechercherDesMajToolStripMenuItem
        '
        Me.RechercherDesMajToolStripMenuItem.Name = "RechercherDesMajToolStripMenuItem"
        Me.RechercherDesMajToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.RechercherDesMajToolStripMenuItem.Text = "rechercher des maj"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "capture"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FichierToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CapturerToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ExporterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents OuvrirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModeProToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CléDeLicenseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents EnregistreurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasserEnModeEnregistreurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MajAutoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents RechercherDesMajToolStripMenuItem As ToolStripMenuItem
End Class
